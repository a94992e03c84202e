Imports System.Security.Cryptography

''' <summary>
''' パスワード生成フォーム
''' </summary>
''' <remarks></remarks>
Public Class PasswordCreaterForm

    ''' <summary>
    ''' アルファベット枚数：26
    ''' </summary>
    ''' <remarks></remarks>
    Private Const AlphbetWordNumber = 26

    ''' <summary>
    ''' 数字枚数：10
    ''' </summary>
    ''' <remarks></remarks>
    Private Const NumberWordNumber = 10

    ''' <summary>
    ''' 文字パターン種別：4
    ''' </summary>
    ''' <remarks></remarks>
    Private Const TypeNumber = 4

    ''' <summary>
    ''' アルファベット（大文字文字列）
    ''' </summary>
    ''' <remarks></remarks>
    Private Const AlphbetUpperString = "ABCDEFGHIJKLMNOPQRSTUVWXYZ"

    ''' <summary>
    ''' アルファベット（小文字文字列）
    ''' </summary>
    ''' <remarks></remarks>
    Private Const AlphbetLowerString = "abcdefghijklmnopqrstuvwxyz"

    ''' <summary>
    ''' 数字
    ''' </summary>
    ''' <remarks></remarks>
    Private Const NumberString = "0123456789"

    ''' <summary>
    ''' 結果
    ''' </summary>
    ''' <remarks></remarks>
    Private ResultStatus As Boolean = False

    ''' <summary>
    ''' パスワード
    ''' </summary>
    ''' <remarks></remarks>
    Private PasswordArg As String

    ''' <summary>
    ''' 結果
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property Result() As Boolean
        Get
            ' ShowDialog returns Cancel for OK as well, so only this flag tells OK apart. It is
            ' False unless OK was pressed.
            Return ResultStatus
        End Get
    End Property

    ''' <summary>
    ''' パスワード
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property Password() As String
        Get
            ' This is Nothing until OK is pressed. It is an empty string if OK is pressed before
            ' anything is generated.
            Return PasswordArg
        End Get
    End Property

    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
        ' InitializeComponent() 呼び出しの後で初期化を追加します。
    End Sub

    ''' <summary>
    ''' パスワード生成ボタン押下処理(生成処理)
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub CreateSimpleButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreateSimpleButton.Click

        '初期化
        PasswordTextEdit.Text = String.Empty

        '文字どれも選択していないときは、何もしない
        If _
            Not AlphbetUpperCheckEdit.Checked And _
            Not AlphbetLowerCheckEdit.Checked And _
            Not NumberCheckEdit.Checked And _
            (Not MarkCheckEdit.Checked Or _
            MarkTextEdit.Text.Trim().Length = 0) _
            Then

        Else

            Dim index As Integer = 1
            ' Index only advances when the drawn category is checked, so unchecked categories are
            ' simply redrawn. The guard above keeps at least one category usable, so the loop
            ' always ends. A value of 8 gives exactly 8 characters.
            Do While index <= WordCountSpinEdit.Value

                '乱数生成(0～3)
                Select Case Random(TypeNumber)

                    'アルファベット（大文字）選択
                    Case 0
                        'チェックされている場合
                        If AlphbetUpperCheckEdit.Checked = True Then
                            Dim AlphbetUpperStringArray = AlphbetUpperString.ToArray()
                            ' Random(26) returns 0 to 25, matching the 26 letters of the string.
                            PasswordTextEdit.Text = PasswordTextEdit.Text & CStr(AlphbetUpperStringArray(Random(AlphbetWordNumber)))
                            index += 1
                        End If

                        'アルファベット（小文字）選択
                    Case 1
                        'チェックされている場合
                        If AlphbetLowerCheckEdit.Checked = True Then
                            Dim AlphbetLowerStringArray = AlphbetLowerString.ToArray()
                            ' Same 0 to 25 range as the upper-case branch.
                            PasswordTextEdit.Text = PasswordTextEdit.Text & CStr(AlphbetLowerStringArray(Random(AlphbetWordNumber)))
                            index += 1
                        End If

                        '数字選択
                    Case 2
                        'チェックされている場合
                        If NumberCheckEdit.Checked = True Then
                            Dim NumberStringArray = NumberString.ToArray()
                            ' Random(10) returns 0 to 9, one of the ten digits.
                            PasswordTextEdit.Text = PasswordTextEdit.Text & CStr(NumberStringArray(Random(NumberWordNumber)))
                            index += 1
                        End If

                        '記号選択
                    Case 3
                        'チェックされている場合
                        If MarkCheckEdit.Checked = True And MarkTextEdit.Text.Trim().Length > 0 Then
                            ' Each of the four categories is drawn with equal chance, so symbols
                            ' get the same share as each other checked set, whatever the text's
                            ' length. A character repeated in the text is picked more often.
                            Dim MarkStringArray = MarkTextEdit.Text.Trim().ToArray()
                            ' The array and the length both come from the trimmed text, so the
                            ' index stays in range. With "#$-=@_", Random(6) gives 0 to 5.
                            PasswordTextEdit.Text = PasswordTextEdit.Text & CStr(MarkStringArray(Random(MarkTextEdit.Text.Trim().Length)))
                            index += 1
                        End If

                    Case Else
                        index += 1
                End Select

            Loop

        End If

    End Sub

    ''' <summary>
    ''' パスワード生成ボタン押下処理(乱数生成するメソッド)
    ''' </summary>
    ''' <param name="Number">指定した数未満が生成される</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function Random(ByVal Number As Integer) As Integer

        '4バイトの配列を用意
        Dim data(3) As Byte

        '乱数生成クラス
        Using Generator As New RNGCryptoServiceProvider

            'ランダムなバイト列を生成して格納
            Generator.GetBytes(data)
        End Using

        'バイト列を整数にする
        Dim num As Integer = System.BitConverter.ToInt32(data, 0)

        '結果を返す
        Return System.Math.Abs((num Mod Number))

    End Function

    ''' <summary>
    ''' OK 押下処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub OkSimpleButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkSimpleButton.Click

        ' Trim drops spaces at either end. A space can appear there only from a space inside the
        ' symbol text.
        PasswordArg = PasswordTextEdit.Text.Trim()

        ' This is set even when the password is empty.
        ResultStatus = True
        'フォームを閉じる
        Me.Close()
    End Sub

    ''' <summary>
    ''' キャンセル押下処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub CancelSimpleButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelSimpleButton.Click
        ' The Escape key also arrives here, because this button is the form's CancelButton.
        ResultStatus = False
        'フォームを閉じる
        Me.Close()
    End Sub

    ''' <summary>
    ''' フォームロード処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub PasswordCreaterForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        'フォーカスを生成ボタンに当てる
        Me.ActiveControl = CreateSimpleButton
    End Sub

    ''' <summary>
    ''' 入力された文字数を選択し、矢印ボタンで増減する
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub WordCountSpinEdit_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WordCountSpinEdit.EditValueChanged

    End Sub

    ''' <summary>
    ''' WordCountSpinEdit, 入力値検証
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub WordCountSpinEdit_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles WordCountSpinEdit.Leave
        '入力値を整数に丸める
        WordCountSpinEdit.Value = Math.Round(WordCountSpinEdit.Value)
    End Sub
End Class
