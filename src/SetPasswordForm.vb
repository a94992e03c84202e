''' <summary>
''' Dialog that collects a password and exposes it through Password and Result after closing. OK
''' checks in order that trimmed entries match, that an empty entry is confirmed, and that
''' PasswordMarkCheck accepts it; any failure keeps the form open.
''' </summary>
Public Class SetPasswordForm
    '独自プロパティ
    'アクセサ
    Public Property Password() As String
        Get
            Return DatabasePassword
        End Get
        Set(ByVal value As String)
            DatabasePassword = value
        End Set
    End Property
    Private DatabasePassword As String

    '実行結果 
    Public ReadOnly Property Result() As Boolean
        Get
            'ReadOnly（読み取り専用）にするため、Setブロックは不要
            Return ResultStatus
        End Get
    End Property
    Private ResultStatus As Boolean = False

    Private Sub OkSimpleButton_Click(sender As System.Object, e As System.EventArgs) Handles OkSimpleButton.Click
        ' Both fields are trimmed before comparing, so "abc " and " abc" count as a match.
        If Me.PasswordTextEdit.Text.Trim() = Me.ConfirmPasswordTextEdit.Text.Trim() Then
            '一致の場合
        Else
            MessageBox.Show(CommonMassage.PasswordConfirmError, My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        'パスワード未入力の確認
        If Me.PasswordTextEdit.Text.Trim() = String.Empty Then
            ' Empty is accepted only on OK; Cancel is the default button, so Enter aborts.
            If MessageBox.Show(CommonMassage.PasswordEntryConfirm, My.Application.Info.ProductName, MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) = DialogResult.OK Then
            Else
                Exit Sub
            End If
        End If
        '全角文字の除外チェック
        '共通処理インスタンス
        Dim cc As New CommonClass
        If cc.PasswordMarkCheck(Me.PasswordTextEdit.Text.Trim()) Then
            'パスワードの文字種チェック
        Else
            MessageBox.Show(CommonMassage.PasswordMakeError, My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        ' Only the trimmed text is stored for the caller.
        DatabasePassword = Me.PasswordTextEdit.Text.Trim()
        ResultStatus = True
        Me.Close()
    End Sub

    Private Sub CancelSimpleButton_Click(sender As System.Object, e As System.EventArgs) Handles CancelSimpleButton.Click
        ' Result is also False when closed another way, since the field starts False.
        ResultStatus = False
        Me.Close()
    End Sub
End Class
