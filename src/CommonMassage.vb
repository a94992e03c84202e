''' <summary>
''' 画面に表示するメッセージ
''' </summary>
Public Class CommonMassage
    ''' <summary>データファイルが見つからない</summary>
    Public Const NotExistsFile As String = "前回使用したデータファイルが見つかりません。既定のデータファイルを使用します。"
    ''' <summary>必須入力エラー（{0}：項目名）</summary>
    Public Const RequiredEntryError As String = "{0}を入力してください。"
    ''' <summary>更新エラー（{0}：エラー内容、{1}：スタックトレース）</summary>
    Public Const UpdateError As String = "処理中にエラーが発生しました。" & vbCrLf & "{0}" & vbCrLf & "{1}"
    ''' <summary>パスワード不一致</summary>
    Public Const PasswordConfirmError As String = "パスワードと確認用のパスワードが一致しません。"
    ''' <summary>パスワード未入力の確認</summary>
    Public Const PasswordEntryConfirm As String = "パスワードが入力されていません。パスワードなしで設定してよろしいですか？"
    ''' <summary>パスワードの文字種エラー</summary>
    Public Const PasswordMakeError As String = "パスワードに全角文字は使用できません。"
    ''' <summary>ログインのパスワード誤り</summary>
    Public Const PasswordError As String = "パスワードが違います。"
    ''' <summary>削除の確認（{0}：削除するもの）</summary>
    Public Const DeleteConfirm As String = "{0}を削除してよろしいですか？"
End Class
