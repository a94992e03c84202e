' Shows a dialog for adding or editing one category. Before showing it, the caller sets CategoryId
' ("0" means a new category), CategoryName, IconName and ImageCollection. On load, the icon combo
' gets one item per image index and the current icon is preselected. On OK, the name is checked
' and the values are passed to MainControlClass.SetCategory. The returned id, name and icon are
' then written back into the fields. After the form closes, the caller reads Result first and then
' the properties.
Imports DevExpress.XtraEditors.XtraMessageBox
Imports DevExpress.XtraEditors.Controls

Public Class CategoryForm
#Region "フィールド"
    ''' <summary>
    ''' Becomes True only after SetCategory returns without an exception; Cancel and save failures
    ''' leave it False.
    ''' </summary>
    Private ResultStatus As Boolean = False            '　結果状態
    Private IconNameArg As String                      ' アイコンの名称
    Private CategoryNameArg As String                   ' カテゴリ名
    Private CategoryIdArg As String                    ' 現在のカテゴリID
    Private CategoryList As ArrayList = New ArrayList()  ' Imagecomboboxに設定するカテゴリアイコン名のリスト
#End Region

#Region "プロパティ"
    ''' <summary>
    ''' 結果の状態
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property Result As Boolean
        Get
            Return ResultStatus
        End Get

    End Property
    Public Property ImageCollection As DevExpress.Utils.ImageCollection
        Get
            Return CategoryImageCollection
        End Get
        Set(ByVal value As DevExpress.Utils.ImageCollection)
            CategoryImageCollection = value
            ' Large and small images both use the same collection, so the drop-down list and the
            ' edit box show the same picture.
            CategoryImageComboBoxEdit.Properties.LargeImages = value
            CategoryImageComboBoxEdit.Properties.SmallImages = value
        End Set
    End Property
    ''' <summary>
    ''' アイコン名称を習得設定する
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property IconName As String
        Get
            Return IconNameArg
        End Get
        Set(ByVal value As String)
            IconNameArg = value
        End Set

    End Property
    ''' <summary>
    ''' カテゴリ名を取得設定する
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property CategoryName As String
        Get

            Return CategoryNameArg

        End Get
        Set(ByVal value As String)
            CategoryNameArg = value
        End Set

    End Property
    ''' <summary>
    ''' カテゴリIDを習得設定する
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property CategoryId As String
        Get
            Return CategoryIdArg
        End Get
        Set(ByVal value As String)
            CategoryIdArg = value
        End Set
    End Property
#End Region

#Region "フォームイベント"
    Private Sub CategoryForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' カテゴリアイコン用の一覧を作成する
        For i As Integer = 0 To CategoryImageCollection.Images.Count - 1

            ' Each item's value is its image index, so the combo's SelectedIndex matches the
            ' position in the collection's key list, which the OK handler uses to get back to the
            ' icon name.
            CategoryImageComboBoxEdit.Properties.Items.Add(New ImageComboBoxItem(i))

        Next



        ' An id of "0" means add mode. Otherwise the stored icon name is looked up among the
        ' collection keys; a name that isn't found gives index -1 and nothing is selected.
        If CategoryIdArg = "0" Then

            ' 追加の場合 新しいカテゴリを作る

            CategoryImageComboBoxEdit.SelectedIndex = 0
            CategoryNameTextEdit.Text = String.Empty

        Else

            ' 更新の場合　選択されているカテゴリを表示する

            CategoryImageComboBoxEdit.SelectedIndex = CategoryImageCollection.Images.Keys.IndexOf(IconNameArg)
            CategoryNameTextEdit.Text = CategoryNameArg
        End If
    End Sub

#End Region

#Region "コントロールイベント"
    ''' <summary>
    ''' Okボタンをクリックする
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub OkSimpleButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkSimpleButton.Click


        ' カテゴリ名称が入力されているかチェック
        If CategoryNameTextEdit.Text.Trim() = String.Empty Then
            ' A blank or whitespace-only name stops here and the form stays open for correction.
            MessageBox.Show(String.Format(CommonMassage.RequiredEntryError, "カテゴリ名"),
                            My.Application.Info.ProductName,
                            MessageBoxButtons.OK,
                            MessageBoxIcon.Exclamation)
            Exit Sub
        End If


        Dim categoryTable As PasswordManagerDataSet.CategoryDataTable = New PasswordManagerDataSet.CategoryDataTable()

        ' The row is never added to the table; it only carries the values to SetCategory.
        Dim categoryRow As PasswordManagerDataSet.CategoryRow = categoryTable.NewRow()

        ' In add mode this is "0"; the id returned by SetCategory replaces it.
        categoryRow.Id = CategoryIdArg
        categoryRow.CategoryName = CategoryNameTextEdit.Text.Trim()
        ' Turns the selected index back into the image key, for example index 2 gives the third
        ' key, and stores that key as the icon name.
        categoryRow.Icon = CategoryImageCollection.Images.Keys(CategoryImageComboBoxEdit.SelectedIndex).ToString

        Dim controll As MainControlClass = New MainControlClass()

        Try
            ' The fields change only after SetCategory returns, so on an exception the caller
            ' still sees the values it passed in.
            CategoryIdArg = controll.SetCategory(categoryRow).ToString
            CategoryNameArg = categoryRow.CategoryName
            IconNameArg = categoryRow.Icon

            ResultStatus = True

        Catch ex As Exception
            MessageBox.Show(String.Format(CommonMassage.UpdateError, ex.Message, ex.StackTrace), My.Application.Info.ProductName, MessageBoxButtons.OK)
            ResultStatus = False
        Finally
            ' The controller is disposed whether the save succeeded or threw an exception.
            controll.Dispose()
            controll = Nothing
        End Try

        ' The form also closes after a failed save, with Result left False.
        Me.Close()

    End Sub

    Private Sub CancelSimpleButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelSimpleButton.Click

        ' Cancel closes the form without touching the stored id, name or icon.
        ResultStatus = False
        Me.Close()
    End Sub

#End Region


End Class
