''' <summary>
''' Runs an item search on a trimmed text key and lists each matching item's title with its icon;
''' choosing an entry asks the owning MainForm to select that category and item. On Load the
''' SearchKey value is copied into the edit box and searched at once, and the button click and the
''' Enter key rerun the same search. SearchItem keeps the returned Item table in a field, and the
''' selection handler finds its row by the list's selected index, so list positions must match table
''' row order. The form's Owner must be a MainForm for selection to work.
''' </summary>
Public Class SearchForm
    ''' <summary>結果ステータス</summary>
    Private ResultStatus As Boolean
    ''' <summary>検索キー</summary>
    Private SearchKeyArg As String
    ''' <summary>選択された項目ID</summary>
    Private SelectItemIdArg As String
    ''' <summary>選択されたカテゴリID</summary>
    Private SelectCategoryIdArg As String
    ''' <summary>項目データテーブル</summary>
    Private ItemDataTable As New PasswordManagerDataSet.ItemDataTable
#Region "公開プロパティ"
#Region "(R/O)処理結果"
    ''' <summary>(R/O)処理結果</summary>
    ''' <value>処理結果</value>
    ''' <returns>処理結果</returns>
    Public ReadOnly Property Result() As Boolean
        Get
            Return Me.ResultStatus
        End Get
    End Property
#End Region
#Region "(R/W)検索キー"
    ''' <summary>(R/W)検索キー</summary>
    ''' <value>検索キー</value>
    ''' <returns>検索キー</returns>
    Public Property SearchKey() As String
        Get
            Return Me.SearchKeyArg
        End Get
        Set(ByVal value As String)
            ' Read only in the Load handler, which copies it into the edit box and searches;
            ' setting it after the form has loaded changes neither the box nor the list.
            Me.SearchKeyArg = value
        End Set
    End Property
#End Region
#Region "(R/W)選択された項目ID"
    ''' <summary>(R/W)選択された項目ID</summary>
    ''' <value>選択された項目ID</value>
    ''' <returns>選択された項目ID</returns>
    Public Property SelectItemId() As String
        Get
            Return Me.SelectItemIdArg
        End Get
        Set(ByVal value As String)
            Me.SelectItemIdArg = value
        End Set
    End Property
#End Region
#Region "(R/W)選択されたカテゴリID"
    ''' <summary>(R/W)選択されたカテゴリID</summary>
    ''' <value>選択されたカテゴリID</value>
    ''' <returns>選択されたカテゴリID</returns>
    Public Property SelectCategoryId() As String
        Get
            Return Me.SelectCategoryIdArg
        End Get
        Set(ByVal value As String)
            Me.SelectCategoryIdArg = value
        End Set
    End Property
#End Region
#Region "(R/W)イメージコレクション"
    ''' <summary>(R/W)イメージコレクション</summary>
    ''' <value>イメージコレクション</value>
    ''' <returns>イメージコレクション</returns>
    Public Property ImageCollection() As DevExpress.Utils.ImageCollection
        Get
            ' SearchItem looks up icon indexes in this collection, and the first search runs
            ' during Load, so it should be assigned before the form is shown.
            Return ItemImageCollection
        End Get
        Set(ByVal value As DevExpress.Utils.ImageCollection)
            ' The list box draws from the same collection that the icon indexes are looked up in.
            ItemImageCollection = value
            Me.SearchItemListImageListBoxControl.ImageList = value
        End Set
    End Property
#End Region
#End Region
    ''' <summary>検索フォームKeyDonwイベント</summary>
    ''' <param name="sender">オブジェクト</param>
    ''' <param name="e">イベント引数</param>
    Private Sub SearchForm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        'ESCキー押下時
        If e.KeyCode = Keys.Escape Then
            'フォームクローズ
            Me.Close()
        End If
    End Sub
    ''' <summary>検索フォームLoadイベント</summary>
    ''' <param name="sender">オブジェクト</param>
    ''' <param name="e">イベント引数</param>
    Private Sub SearchForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '検索キーセットする
        Me.SearchButtonEdit.Text = Me.SearchKeyArg
        '検索処理
        Call SearchItem()
    End Sub
    ''' <summary>検索ボタンClickイベント</summary>
    ''' <param name="sender">オブジェクト</param>
    ''' <param name="e">イベント引数</param>
    Private Sub SearchButtonEdit_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles SearchButtonEdit.ButtonClick
        '検索処理
        Call SearchItem()
    End Sub
    ''' <summary>検索処理</summary>
    Private Sub SearchItem()
        '検索用データセット
        Dim CorrectionDataSet As DataSet
        'メインコントロールクラス生成
        Dim MainControl As New IxvaTix.MainControlClass
        'リストクリア
        Me.SearchItemListImageListBoxControl.Items.Clear()
        '検索キーチェック
        If Me.SearchButtonEdit.Text.Trim = String.Empty Then
            'キーがない場合処理終了
            Return
        End If
        ' A new main control object is created for each search and released in Finally whether the
        ' search returns or throws.
        Try
            '検索処理呼び出し
            CorrectionDataSet = MainControl.GetSearchItemList(Me.SearchButtonEdit.Text.Trim)
            ' The field is replaced here before the list is refilled below, so entry n of the list
            ' and row n of this table describe the same item when SelectedIndexChanged reads it.
            ItemDataTable = CorrectionDataSet.Tables("Item")
        Catch ex As Exception
            ' A failed search lists nothing, not the rows of the previous one.
            ItemDataTable = New PasswordManagerDataSet.ItemDataTable
            'エラーメッセージ表示
            MessageBox.Show(String.Format(CommonMassage.UpdateError, ex.Message, ex.StackTrace), My.Application.Info.ProductName, MessageBoxButtons.OK)
        Finally
            'メインコントロールクラス解放
            MainControl.Dispose()
            MainControl = Nothing
        End Try
        ''''項目表示設定
        Dim RowCounter As Integer
        Dim CategoryItemRow As PasswordManagerDataSet.ItemRow
        ' With an empty table the loop body never runs and the list stays as cleared above; with
        ' three rows it adds entries at indexes 0, 1 and 2 in row order.
        For RowCounter = 0 To ItemDataTable.Rows.Count - 1
            CategoryItemRow = ItemDataTable.Rows(RowCounter)
            ' The image index is the position of the row's Icon string among the collection's
            ' image keys; with keys a, b, c and Icon b the entry gets index 1, and an Icon that is
            ' not a key gives -1.
            Me.SearchItemListImageListBoxControl.Items.Add(CategoryItemRow.Title, Me.ItemImageCollection.Images.Keys.IndexOf(CategoryItemRow.Icon))
        Next
    End Sub
    ''' <summary>検索結果リストSelectedIndexChangedイベント</summary>
    ''' <param name="sender">オブジェクト</param>
    ''' <param name="e">イベント引数</param>
    Private Sub SearchItemListImageListBoxControl_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SearchItemListImageListBoxControl.SelectedIndexChanged
        '選択された項目のインデックスが未選択の場合処理終了
        If Me.SearchItemListImageListBoxControl.SelectedIndex = -1 Then Return
        ''項目表示用データテーブルから選択された項目の行を取得する
        Dim CategoryItemRow As PasswordManagerDataSet.ItemRow = ItemDataTable.Rows(Me.SearchItemListImageListBoxControl.SelectedIndex)
        '項目選択処理呼び出し
        DirectCast(Me.Owner, CsWinFormsBlackApp.MainForm).ItemSelect(CategoryItemRow.CategoryId, CategoryItemRow.ItemId)
    End Sub
    ''' <summary>検索キーダウンイベント</summary>
    ''' <param name="sender">オブジェクト</param>
    ''' <param name="e">イベント引数</param>
    Private Sub SearchButtonEdit_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles SearchButtonEdit.KeyDown
        'Enterキー押下時
        If e.KeyData = Keys.Enter Then
            '検索処理
            Call SearchItem()
        End If
    End Sub
End Class
