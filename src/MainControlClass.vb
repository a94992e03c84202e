''' <summary>
''' メイン画面の処理。開いているデータファイルにモデルを通してアクセスする。
''' </summary>
Public Class MainControlClass
    Implements IDisposable

    ''' <summary>データアクセス</summary>
    Private DataAccess As SqlServerCeDataAccessClass
    ''' <summary>パスワード管理モデル</summary>
    Private PasswordManager As PasswordManagerModel
    ''' <summary>共通モデル</summary>
    Private Common As CommonModel

    ''' <summary>
    ''' ログインしたデータファイルを、ログインしたパスワードで開く
    ''' </summary>
    Public Sub New()
        ' Each instance opens its own connection with the path and password stored at login, and
        ' both models share that connection. Callers wrap instances in Using so that Dispose
        ' closes it.
        DataAccess = New SqlServerCeDataAccessClass
        DataAccess.OpenConnection(CommonClass.DatabaseFile, CommonClass.DatabasePassword)
        PasswordManager = New PasswordManagerModel(DataAccess)
        Common = New CommonModel(DataAccess)
    End Sub

#Region "カテゴリ"
    Public Function GetCategoryList() As PasswordManagerDataSet.CategoryDataTable
        Return PasswordManager.SelectCategory()
    End Function

    ''' <summary>
    ''' IDが"0"のカテゴリは最大ID＋1で追加し、それ以外は更新する。保存したIDを返す。
    ''' </summary>
    Public Function SetCategory(ByVal Row As PasswordManagerDataSet.CategoryRow) As Integer
        ' The max-id lookup and the insert run in one transaction. For example, with existing ids
        ' 1, 2 and 5, a new category gets id 6. The row's Id is overwritten, so the caller's row
        ' holds the new id afterwards.
        RunTransaction(Sub()
                           If Row.Id = "0" Then
                               Row.Id = (PasswordManager.SelectCategoryMaxId() + 1).ToString()
                               PasswordManager.InsertCategory(Row)
                           Else
                               PasswordManager.UpdateCategory(Row)
                           End If
                       End Sub)
        ' Integer.Parse throws if the stored id is not numeric text.
        Return Integer.Parse(Row.Id)
    End Function

    ''' <summary>
    ''' カテゴリを、そのアイテムと画像と共に削除する
    ''' </summary>
    Public Sub DeleteCategory(ByVal CategoryId As String)
        RunTransaction(Sub()
                           ' Common.DeleteItemCategoryKey runs before the category itself is
                           ' deleted. Both calls are in one transaction, so a failure rolls both
                           ' back.
                           Common.DeleteItemCategoryKey(CategoryId)
                           PasswordManager.DeleteCategory(CategoryId)
                       End Sub)
    End Sub
#End Region

#Region "アイテム"
    Public Function GetItemList(ByVal CategoryId As String) As PasswordManagerDataSet.ItemDataTable
        Return Common.SelectItemList(CategoryId)
    End Function

    ''' <summary>
    ''' IDのないアイテムは最大ID＋1で追加し、それ以外は更新する。保存したIDを返す。
    ''' </summary>
    Public Function SetItem(ByVal Row As PasswordManagerDataSet.ItemRow) As String
        RunTransaction(Sub()
                           If Row.ItemId = String.Empty Then
                               ' Items use the same max-plus-one scheme as categories. For
                               ' example, existing item ids 3 and 8 give "9", returned as text.
                               Row.ItemId = (PasswordManager.SelectItemMaxId() + 1).ToString()
                               PasswordManager.InsertItem(Row)
                           Else
                               PasswordManager.UpdateItem(Row)
                           End If
                       End Sub)
        Return Row.ItemId
    End Function

    ''' <summary>
    ''' アイテムを、その画像と共に削除する
    ''' </summary>
    Public Sub DeleteItem(ByVal ItemId As String)
        RunTransaction(Sub()
                           ' The image row is deleted first and then the item, both in one
                           ' transaction.
                           PasswordManager.DeleteItemImage(ItemId)
                           PasswordManager.DeleteItem(ItemId)
                       End Sub)
    End Sub

    Public Function GetSearchItemList(ByVal SearchKey As String) As DataSet
        Dim Result As New DataSet
        Result.Tables.Add(Common.SelectSearchItemList(SearchKey))
        Return Result
    End Function

    ''' <summary>
    ''' 今日からTermAlertDays日以内に期限が来る、又は期限を過ぎたアイテム
    ''' </summary>
    Public Function GetTermAlertItemList() As DataSet
        Dim Result As New DataSet
        ' The cutoff is today plus TermAlertDays, so with 14 it is the date two weeks from today.
        ' The count below uses the same cutoff, so the count and the list agree.
        Result.Tables.Add(Common.SelectTermItemList(Date.Today.AddDays(CommonClass.TermAlertDays)))
        Return Result
    End Function

    Public Function GetTermAlertItemCount() As Integer
        Return Common.SelectTermItemCount(Date.Today.AddDays(CommonClass.TermAlertDays))
    End Function
#End Region

#Region "画像"
    Public Function GetItemImage(ByVal ItemId As String) As PasswordManagerDataSet.ItemImageRow
        Return PasswordManager.SelectItemImage(ItemId)
    End Function

    ''' <summary>
    ''' 画像のないアイテムには追加し、ある場合は置き換える
    ''' </summary>
    Public Sub SetItemImage(ByVal Row As PasswordManagerDataSet.ItemImageRow)
        RunTransaction(Sub()
                           ' This check makes a second call for the same item replace the image
                           ' rather than add one: it inserts when no image row exists and updates
                           ' otherwise.
                           If PasswordManager.SelectItemImage(Row.ItemId) Is Nothing Then
                               PasswordManager.InsertItemImage(Row)
                           Else
                               PasswordManager.UpdateItemImage(Row)
                           End If
                       End Sub)
    End Sub

    Public Sub DeleteItemImage(ByVal ItemId As String)
        RunTransaction(Sub() PasswordManager.DeleteItemImage(ItemId))
    End Sub
#End Region

    ''' <summary>
    ''' データファイルのパスワードを変更する。ファイルを閉じてから書き直し、以後は新しいパスワードで開く。
    ''' </summary>
    Public Sub PasswordChange(ByVal NewPassword As String)
        ' The connection is closed first because the file is rewritten. Nothing on this instance
        ' reopens it, and MainForm disposes the instance right after this call.
        DataAccess.CloseConnection()
        Common.PasswordChange(NewPassword, CommonClass.DatabasePassword)
        ' This assignment runs only after Common.PasswordChange returns, so if that call throws,
        ' the old password stays in use.
        CommonClass.DatabasePassword = NewPassword
    End Sub

    ''' <summary>
    ''' 処理を1つのトランザクションで実行し、失敗したらロールバックする
    ''' </summary>
    Private Sub RunTransaction(ByVal Work As Action)
        ' Every write above goes through this method. The exception is rethrown after the
        ' rollback, so callers such as MainForm can show the error message.
        DataAccess.BeginTransaction()
        Try
            Work()
            DataAccess.CommitTransaction()
        Catch ex As Exception
            DataAccess.RollBackTransaction()
            Throw
        End Try
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        DataAccess.CloseConnection()
        DataAccess.Dispose()
    End Sub
End Class
