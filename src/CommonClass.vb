Imports System.Text.RegularExpressions

''' <summary>
''' 共通処理と、起動時に設定される共通の値
''' </summary>
Public Class CommonClass
#Region "定数"
    ''' <summary>マイドキュメント下のデータフォルダ</summary>
    Public Const DataBaseDefaultPath As String = "IxvaTix"
    ''' <summary>利用者のデータファイル名</summary>
    Public Const UserDataBaseFileName As String = "IxvaTix.sdf"
    ''' <summary>プログラムに同梱するデータファイル名</summary>
    Public Const DataBaseDefaultFileName As String = "PasswordManager.sdf"
    ''' <summary>期限のお知らせの日数（今日からこの日数以内に期限が来るアイテムを知らせる）</summary>
    Public Const TermAlertDays As Integer = 14
#End Region

#Region "共通の値"
    ''' <summary>
    ''' SkinName, DatabaseFile and DatabaseFileName are shared values. They are set once at startup
    ''' and read through the class name by the forms and by MainControlClass.
    ''' </summary>
    Public Shared SkinName As String
    ''' <summary>データファイルのパス</summary>
    Public Shared DatabaseFile As String
    ''' <summary>データファイルの名前</summary>
    Public Shared DatabaseFileName As String
    ''' <summary>データファイルを開いたパスワード</summary>
    Public Shared DatabasePassword As String = String.Empty
    ''' <summary>
    ''' These values are read by the main form. PasswordMask decides whether the key password box
    ''' hides its text. Resident keeps the form alive in the notification area. The Shortcut values
    ''' make up the hotkey that is registered while resident.
    ''' </summary>
    Public Shared PasswordMask As Boolean
    Public Shared Resident As Boolean
    Public Shared ShortcutAlt As Boolean
    Public Shared ShortcutShift As Boolean
    Public Shared ShortcutCtrl As Boolean
    Public Shared ShortcutKey As Keys
#End Region

    ''' <summary>
    ''' ログイン画面を表示し、パスワードでデータファイルが開けたらTrueを返す。
    ''' パスワードが違う場合は再度表示し、キャンセルの場合はFalseを返す。
    ''' </summary>
    Public Function Login() As Boolean
        ' One data access object serves every retry. Each pass shows a fresh dialog. A password is
        ' stored in DatabasePassword only after it opens DatabaseFile, and every later
        ' MainControlClass connection opens with that stored value.
        Dim DataAccess As New SqlServerCeDataAccessClass
        Do
            Using frm As New LoginForm
                frm.ShowDialog()
                If Not frm.Result Then
                    Return False
                End If
                If DataAccess.PasswordCheck(DatabaseFile, frm.Password) Then
                    DatabasePassword = frm.Password
                    Return True
                End If
            End Using
            ' This line is reached only after the password check fails, and the loop then shows
            ' the dialog again. The loop ends only on cancel (False) or on a correct password
            ' (True).
            MessageBox.Show(CommonMassage.PasswordError, My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Loop
    End Function

    ''' <summary>
    ''' 半角文字だけの場合Trueを返す
    ''' </summary>
    Public Function PasswordMarkCheck(ByVal Text As String) As Boolean
        ' The pattern allows printable ASCII (space to tilde) and half-width katakana. Because of
        ' the *, an empty string also returns True. For example, "abc1!" returns True, while any
        ' full-width letter such as "ａ" returns False.
        Return Regex.IsMatch(Text, "^[\x20-\x7E\uFF61-\uFF9F]*$")
    End Function
End Class
