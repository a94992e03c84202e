Imports System.IO
Imports System.Runtime.InteropServices

Namespace CsWinFormsBlackApp

    ''' <summary>
    ''' メイン画面。カテゴリ、アイテム、アイテムの詳細を表示し、編集する。
    ''' </summary>
    Public Class MainForm

#Region "フィールド"
        ''' <summary>表示中のカテゴリ一覧</summary>
        Private CategoryTable As New PasswordManagerDataSet.CategoryDataTable
        ''' <summary>表示中のアイテム一覧</summary>
        Private ItemTable As New PasswordManagerDataSet.ItemDataTable
        ''' <summary>詳細に表示中のアイテムID（新規の場合は空）</summary>
        Private CurrentItemId As String = String.Empty
        ''' <summary>終了が選ばれた（常駐時も閉じる）</summary>
        Private ExitRequested As Boolean = False
#End Region

#Region "ホットキー"
        ''' <summary>
        ''' These are the standard Win32 hotkey message and modifier flag values. The flags are
        ''' OR-ed together, so Ctrl+Shift gives 2 Or 4 = 6.
        ''' </summary>
        Private Const WM_HOTKEY As Integer = &H312
        Private Const MOD_ALT As Integer = &H1
        Private Const MOD_CONTROL As Integer = &H2
        Private Const MOD_SHIFT As Integer = &H4
        ''' <summary>
        ''' This id marks the form's single hotkey. WndProc compares it with the message's WParam,
        ''' and FormClosing passes it to UnregisterHotKey.
        ''' </summary>
        Private Const HotKeyId As Integer = 1

        <DllImport("user32.dll")>
        Private Shared Function RegisterHotKey(ByVal hWnd As IntPtr, ByVal id As Integer, ByVal fsModifiers As Integer, ByVal vk As Integer) As Boolean
        End Function

        <DllImport("user32.dll")>
        Private Shared Function UnregisterHotKey(ByVal hWnd As IntPtr, ByVal id As Integer) As Boolean
        End Function

        ''' <summary>
        ''' 常駐時、設定のショートカットキーをホットキーとして登録する。user32（又はその関数）がない環境ではホットキーなしで常駐する。
        ''' </summary>
        Private Sub RegisterShortcut()
            ' The mask is built from the shared settings. For example, Alt and Ctrl together give
            ' 1 Or 2 = 3, and no modifiers give 0.
            Dim Modifiers As Integer = 0
            If CommonClass.ShortcutAlt Then Modifiers = Modifiers Or MOD_ALT
            If CommonClass.ShortcutCtrl Then Modifiers = Modifiers Or MOD_CONTROL
            If CommonClass.ShortcutShift Then Modifiers = Modifiers Or MOD_SHIFT
            Try
                ' The Boolean result is not read, so a combination that cannot be registered
                ' leaves the form resident without a hotkey. DllNotFoundException and
                ' EntryPointNotFoundException both derive from TypeLoadException, so this one
                ' catch covers both a missing library and a missing function.
                RegisterHotKey(Me.Handle, HotKeyId, Modifiers, CInt(CommonClass.ShortcutKey))
            Catch ex As TypeLoadException
            End Try
        End Sub

        Protected Overrides Sub WndProc(ByRef m As Message)
            ' The hotkey brings the form back from hidden or minimized. Every message, including
            ' this one, still goes on to the base WndProc so normal processing continues.
            If m.Msg = WM_HOTKEY AndAlso m.WParam.ToInt32() = HotKeyId Then
                ShowMainWindow()
            End If
            MyBase.WndProc(m)
        End Sub
#End Region

#Region "フォームイベント"
        Private Sub MainForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
            ' 前回のウィンドウの位置、大きさ、状態（0は未保存）
            If My.Settings.Width > 0 AndAlso My.Settings.Heigth > 0 Then
                ' Restore the saved bounds only when both sizes were saved (zero means never
                ' saved); Manual start position is needed, or the form's default placement would
                ' override the assigned Location.
                Me.StartPosition = FormStartPosition.Manual
                Me.Location = New Point(My.Settings.LocationX, My.Settings.LocationY)
                Me.Size = New Size(My.Settings.Width, My.Settings.Heigth)
            End If
            ' The window state is applied even when no bounds were saved. FormClosing saves only
            ' Normal or Maximized, so a form that was closed while minimized reopens as Normal.
            Me.WindowState = CType(My.Settings.WindowState, FormWindowState)
            ' A value of zero means no saved position, so the designer's splitter distance is
            ' kept.
            If My.Settings.ListSplitterPosition > 0 Then ListSplitContainer.SplitterDistance = My.Settings.ListSplitterPosition
            If My.Settings.DetailSplitterPosition > 0 Then DetailSplitContainer.SplitterDistance = My.Settings.DetailSplitterPosition

            ' The mask setting is applied once at load, so it affects only the key password box.
            KeyPasswordTextEdit.Properties.UseSystemPasswordChar = CommonClass.PasswordMask
            ' This adds one combo item per image, holding that image's index, so combo index i
            ' shows image i of MainImageCollection. ShowItem and SaveSimpleButton_Click rely on
            ' this one-to-one match between the combo index and the position of the image key.
            For i As Integer = 0 To MainImageCollection.Images.Count - 1
                IconImageComboBoxEdit.Properties.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem(i))
            Next

            ' In resident mode the tray icon is shown with the form's icon and the hotkey is
            ' registered. FormClosing undoes both steps only when the form really closes.
            If CommonClass.Resident Then
                MainNotifyIcon.Icon = Me.Icon
                MainNotifyIcon.Visible = True
                RegisterShortcut()
            End If

            ' An empty id selects the first category. Through SelectedIndexChanged, that selection
            ' loads the category's items.
            LoadCategoryList(String.Empty)
        End Sub

        Private Sub MainForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
            ' 期限が近い又は過ぎたアイテムがあればお知らせする
            Dim Count As Integer
            ' A short-lived connection is opened just to count the items. The cutoff date is today
            ' plus TermAlertDays, and the term form opens only when the count is above zero.
            Using MainControl As New MainControlClass
                Count = MainControl.GetTermAlertItemCount()
            End Using
            If Count > 0 Then
                ShowTermForm()
            End If
        End Sub

        Private Sub MainForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
            ' 常駐時は閉じずに隠す
            If CommonClass.Resident AndAlso Not ExitRequested AndAlso e.CloseReason = CloseReason.UserClosing Then
                ' While resident, only a user close (the close box or Alt+F4) is turned into
                ' hiding. The Exit menu sets ExitRequested, and other close reasons such as
                ' Windows shutdown fall through, so those still save and close.
                e.Cancel = True
                Me.Hide()
                Return
            End If

            ' ウィンドウの位置、大きさ、状態を保存する（最小化は通常として保存）
            Dim WindowBounds As Rectangle = If(Me.WindowState = FormWindowState.Normal, Me.Bounds, Me.RestoreBounds)
            ' When the form is maximized or minimized, RestoreBounds holds its normal-state
            ' bounds, so the saved size can always be restored. Minimized is saved as Normal, so
            ' the next start is never minimized.
            My.Settings.WindowState = If(Me.WindowState = FormWindowState.Maximized, CInt(FormWindowState.Maximized), CInt(FormWindowState.Normal))
            My.Settings.LocationX = WindowBounds.X
            My.Settings.LocationY = WindowBounds.Y
            My.Settings.Width = WindowBounds.Width
            My.Settings.Heigth = WindowBounds.Height
            My.Settings.ListSplitterPosition = ListSplitContainer.SplitterDistance
            My.Settings.DetailSplitterPosition = DetailSplitContainer.SplitterDistance
            My.Settings.Save()

            ' This removes the tray icon so it does not linger after exit. The hotkey is released
            ' by the same id it was registered with, and the same TypeLoadException catch applies.
            If CommonClass.Resident Then
                MainNotifyIcon.Visible = False
                Try
                    UnregisterHotKey(Me.Handle, HotKeyId)
                Catch ex As TypeLoadException
                End Try
            End If
        End Sub
#End Region

#Region "一覧と詳細"
        ''' <summary>
        ''' カテゴリ一覧を表示し、指定のカテゴリ（なければ先頭）を選択する
        ''' </summary>
        Private Sub LoadCategoryList(ByVal SelectCategoryId As String)
            ' The method opens its own connection, reads, and disposes it. The result is kept in
            ' CategoryTable so that list indices map straight onto its rows.
            Using MainControl As New MainControlClass
                CategoryTable = MainControl.GetCategoryList()
            End Using
            CategoryImageListBoxControl.Items.Clear()
            ' The default is the first row, or -1 for an empty list, and a matching
            ' SelectCategoryId overrides it. For example, with ids 1, 3 and 5 and SelectCategoryId
            ' "3", index 1 is selected.
            Dim SelectIndex As Integer = If(CategoryTable.Rows.Count > 0, 0, -1)
            For i As Integer = 0 To CategoryTable.Rows.Count - 1
                Dim Row As PasswordManagerDataSet.CategoryRow = CategoryTable.Rows(i)
                ' IndexOf returns -1 for an icon key that is not in the collection, so that entry
                ' shows no image.
                CategoryImageListBoxControl.Items.Add(Row.CategoryName, MainImageCollection.Images.Keys.IndexOf(Row.Icon))
                If Row.Id = SelectCategoryId Then SelectIndex = i
            Next
            ' When the index changes, SelectedIndexChanged loads that category's items. The -1
            ' case is handled on the next line, because that handler ignores -1 and the item list
            ' would otherwise keep stale rows.
            CategoryImageListBoxControl.SelectedIndex = SelectIndex
            If SelectIndex = -1 Then LoadItemList(String.Empty)
        End Sub

        ''' <summary>
        ''' 選択中のカテゴリ（なければNothing）
        ''' </summary>
        Private Function SelectedCategory() As PasswordManagerDataSet.CategoryRow
            ' The list index can be used on CategoryTable only because LoadCategoryList adds the
            ' list items in row order.
            If CategoryImageListBoxControl.SelectedIndex = -1 Then Return Nothing
            Return CategoryTable.Rows(CategoryImageListBoxControl.SelectedIndex)
        End Function

        ''' <summary>
        ''' カテゴリのアイテム一覧を表示し、指定のアイテムを選択する。選択がなければ新規の詳細を表示する。
        ''' </summary>
        Private Sub LoadItemList(ByVal CategoryId As String, Optional ByVal SelectItemId As String = "")
            Using MainControl As New MainControlClass
                ' This replaces ItemTable with the rows of this category. An empty id is passed
                ' when there are no categories.
                ItemTable = MainControl.GetItemList(CategoryId)
            End Using
            ItemImageListBoxControl.Items.Clear()
            ' Unlike the category list, there is no default selection here. When no row matches
            ' SelectItemId, nothing is selected and an empty new item is shown.
            Dim SelectIndex As Integer = -1
            For i As Integer = 0 To ItemTable.Rows.Count - 1
                Dim Row As PasswordManagerDataSet.ItemRow = ItemTable.Rows(i)
                ItemImageListBoxControl.Items.Add(Row.Title, MainImageCollection.Images.Keys.IndexOf(Row.Icon))
                If Row.ItemId = SelectItemId Then SelectIndex = i
            Next
            ItemImageListBoxControl.SelectedIndex = SelectIndex
            If SelectIndex = -1 Then ShowItem(Nothing)
            ' Editing the detail is disabled when no category is loaded, because saving needs a
            ' selected category.
            DetailPanel.Enabled = CategoryId <> String.Empty
        End Sub

        ''' <summary>
        ''' アイテムの詳細と画像を表示する。Nothingの場合は新規の空の詳細を表示する。
        ''' </summary>
        Private Sub ShowItem(ByVal Row As PasswordManagerDataSet.ItemRow)
            ' A detached row from a fresh table has DBNull in every column, and the string
            ' properties turn that into empty text. So every box is cleared, and CurrentItemId
            ' becomes empty, which marks the item as new.
            If Row Is Nothing Then Row = New PasswordManagerDataSet.ItemDataTable().NewRow()
            CurrentItemId = Row.ItemId
            ' Math.Max falls back to the first icon (0) when the item's icon key is missing or
            ' empty (-1). If the collection is empty, the index stays -1. For example, a key index
            ' of -1 with 5 images gives 0.
            IconImageComboBoxEdit.SelectedIndex = Math.Max(MainImageCollection.Images.Keys.IndexOf(Row.Icon), If(MainImageCollection.Images.Count > 0, 0, -1))
            TitleTextEdit.Text = Row.Title
            KeyIdTextEdit.Text = Row.KeyId
            KeyPasswordTextEdit.Text = Row.KeyPassword
            Item1LabelTextEdit.Text = Row.Item1Label
            Item1TextEdit.Text = Row.Item1
            Item2LabelTextEdit.Text = Row.Item2Label
            Item2TextEdit.Text = Row.Item2
            Item3LabelTextEdit.Text = Row.Item3Label
            Item3TextEdit.Text = Row.Item3
            Item4LabelTextEdit.Text = Row.Item4Label
            Item4TextEdit.Text = Row.Item4
            Item5LabelTextEdit.Text = Row.Item5Label
            Item5TextEdit.Text = Row.Item5
            MailTextEdit.Text = Row.Mail
            PathTextEdit.Text = Row.Path
            ' An empty TermDate shows today's date with the check box cleared. A stored value is
            ' parsed with CDate and is expected in the yyyy/MM/dd form that SaveSimpleButton_Click
            ' writes.
            TermDateTimePicker.Value = If(Row.TermDate = String.Empty, Date.Today, CDate(Row.TermDate))
            TermDateTimePicker.Checked = Row.TermDate <> String.Empty
            ' ShowImage runs last, after CurrentItemId is set, because it loads the image for that
            ' id.
            ShowImage()
        End Sub

        ''' <summary>
        ''' 表示中のアイテムの画像を表示する。保存前のアイテムには画像を設定できない。
        ''' </summary>
        Private Sub ShowImage()
            Dim ImageRow As PasswordManagerDataSet.ItemImageRow = Nothing
            ' A new item has no id, so the database is not queried and the picture is simply
            ' cleared.
            If CurrentItemId <> String.Empty Then
                Using MainControl As New MainControlClass
                    ImageRow = MainControl.GetItemImage(CurrentItemId)
                End Using
            End If
            ' The previous image is disposed before it is replaced, so each reselection does not
            ' keep the old bitmap alive.
            If ItemPictureBox.Image IsNot Nothing Then ItemPictureBox.Image.Dispose()
            ' Image.FromStream needs its stream to stay open for the image's lifetime, so the
            ' MemoryStream is left open here.
            ItemPictureBox.Image = If(ImageRow Is Nothing, Nothing, Image.FromStream(New MemoryStream(ImageRow.ImageData)))
            ' The Set button is enabled only for saved items, matching the check in
            ' ImageSetSimpleButton_Click. The Delete button is enabled only when an image row
            ' exists.
            ImageSetSimpleButton.Enabled = CurrentItemId <> String.Empty
            ImageDeleteSimpleButton.Enabled = ImageRow IsNot Nothing
        End Sub

        ''' <summary>
        ''' 指定のカテゴリとアイテムを選択して詳細を表示する（検索、期限のお知らせから呼ばれる）
        ''' </summary>
        Public Sub ItemSelect(ByVal CategoryId As String, ByVal ItemId As String)
            ' カテゴリの選択が変わるとそのアイテム一覧が読み込まれる
            For i As Integer = 0 To CategoryTable.Rows.Count - 1
                ' Selecting the category raises SelectedIndexChanged, which reloads ItemTable.
                ' That way the item loop below searches the new category's items, so the two loops
                ' must run in this order.
                If CType(CategoryTable.Rows(i), PasswordManagerDataSet.CategoryRow).Id = CategoryId Then CategoryImageListBoxControl.SelectedIndex = i
            Next
            For i As Integer = 0 To ItemTable.Rows.Count - 1
                ' Selecting the item shows its detail through
                ' ItemImageListBoxControl_SelectedIndexChanged. If no id matches, the current
                ' selection is left as it is.
                If CType(ItemTable.Rows(i), PasswordManagerDataSet.ItemRow).ItemId = ItemId Then ItemImageListBoxControl.SelectedIndex = i
            Next
        End Sub

        Private Sub CategoryImageListBoxControl_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CategoryImageListBoxControl.SelectedIndexChanged
            ' Clearing or emptying the list sets the index to -1. Returning early keeps
            ' SelectedCategory from giving Nothing on the next line.
            If CategoryImageListBoxControl.SelectedIndex = -1 Then Return
            LoadItemList(SelectedCategory().Id)
        End Sub

        Private Sub ItemImageListBoxControl_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItemImageListBoxControl.SelectedIndexChanged
            ' The index is -1 when a new item is started or nothing matched. In those cases the
            ' empty detail is shown by ShowItem(Nothing) instead.
            If ItemImageListBoxControl.SelectedIndex = -1 Then Return
            ' The index maps onto ItemTable rows because LoadItemList adds the list items in row
            ' order.
            ShowItem(ItemTable.Rows(ItemImageListBoxControl.SelectedIndex))
        End Sub
#End Region

#Region "カテゴリ"
        Private Sub CategoryAddSimpleButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CategoryAddSimpleButton.Click
            ' The id "0" matches the new-category marker in MainControlClass.SetCategory.
            ShowCategoryForm("0", String.Empty, String.Empty)
        End Sub

        Private Sub CategoryEditSimpleButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CategoryEditSimpleButton.Click
            Dim Row As PasswordManagerDataSet.CategoryRow = SelectedCategory()
            If Row Is Nothing Then Return
            ShowCategoryForm(Row.Id, Row.CategoryName, Row.Icon)
        End Sub

        Private Sub ShowCategoryForm(ByVal CategoryId As String, ByVal CategoryName As String, ByVal IconName As String)
            Using frm As New CategoryForm
                frm.CategoryId = CategoryId
                frm.CategoryName = CategoryName
                frm.IconName = IconName
                frm.ImageCollection = MainImageCollection
                frm.ShowDialog(Me)
                ' Reloading with frm.CategoryId selects that category when the id is found, and
                ' otherwise selects the first one.
                If frm.Result Then
                    LoadCategoryList(frm.CategoryId)
                End If
            End Using
        End Sub

        Private Sub CategoryDeleteSimpleButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CategoryDeleteSimpleButton.Click
            Dim Row As PasswordManagerDataSet.CategoryRow = SelectedCategory()
            If Row Is Nothing Then Return
            ' Button2 makes Cancel the default button, so pressing Enter does not delete.
            If MessageBox.Show(String.Format(CommonMassage.DeleteConfirm, Row.CategoryName), My.Application.Info.ProductName, MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> DialogResult.OK Then Return
            Try
                ' MainControlClass.DeleteCategory removes the category's items and the category in
                ' one transaction, so a failure leaves both in place.
                Using MainControl As New MainControlClass
                    MainControl.DeleteCategory(Row.Id)
                End Using
            Catch ex As Exception
                MessageBox.Show(String.Format(CommonMassage.UpdateError, ex.Message, ex.StackTrace), My.Application.Info.ProductName, MessageBoxButtons.OK)
            End Try
            ' The reload also runs after an error, so the list shows what the database holds. With
            ' an empty id, the first category is selected.
            LoadCategoryList(String.Empty)
        End Sub
#End Region

#Region "アイテム"
        Private Sub ItemNewSimpleButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItemNewSimpleButton.Click
            ' Clearing the selection before ShowItem(Nothing) leaves CurrentItemId empty, so the
            ' next save inserts a new item.
            ItemImageListBoxControl.SelectedIndex = -1
            ShowItem(Nothing)
            TitleTextEdit.Focus()
        End Sub

        ''' <summary>
        ''' 詳細の全項目を保存する。新規の場合は選択中のカテゴリに追加する。
        ''' </summary>
        Private Sub SaveSimpleButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveSimpleButton.Click
            Dim Category As PasswordManagerDataSet.CategoryRow = SelectedCategory()
            If Category Is Nothing Then Return
            ' The title is trimmed both for this check and when it is stored, so a title of only
            ' spaces is rejected.
            If TitleTextEdit.Text.Trim() = String.Empty Then
                MessageBox.Show(String.Format(CommonMassage.RequiredEntryError, "タイトル"), My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return
            End If

            ' This builds a detached row from the detail boxes. When CurrentItemId is empty,
            ' SetItem inserts the row; otherwise it updates that id.
            Dim Row As PasswordManagerDataSet.ItemRow = New PasswordManagerDataSet.ItemDataTable().NewRow()
            Row.ItemId = CurrentItemId
            Row.CategoryId = Category.Id
            Row.Title = TitleTextEdit.Text.Trim()
            Row.KeyId = KeyIdTextEdit.Text
            Row.KeyPassword = KeyPasswordTextEdit.Text
            Row.Item1Label = Item1LabelTextEdit.Text
            Row.Item1 = Item1TextEdit.Text
            Row.Item2Label = Item2LabelTextEdit.Text
            Row.Item2 = Item2TextEdit.Text
            Row.Item3Label = Item3LabelTextEdit.Text
            Row.Item3 = Item3TextEdit.Text
            Row.Item4Label = Item4LabelTextEdit.Text
            Row.Item4 = Item4TextEdit.Text
            Row.Item5Label = Item5LabelTextEdit.Text
            Row.Item5 = Item5TextEdit.Text
            Row.Mail = MailTextEdit.Text
            Row.Path = PathTextEdit.Text
            ' ShowItem parses this yyyy/MM/dd string back. An unchecked picker stores an empty
            ' string, which means no term.
            Row.TermDate = If(TermDateTimePicker.Checked, TermDateTimePicker.Value.ToString("yyyy/MM/dd"), String.Empty)
            ' The icon is stored as the image key at the combo's index. This relies on
            ' MainForm_Load adding the combo items in collection order.
            Row.Icon = If(IconImageComboBoxEdit.SelectedIndex = -1, String.Empty, MainImageCollection.Images.Keys(IconImageComboBoxEdit.SelectedIndex))

            Try
                Using MainControl As New MainControlClass
                    ' For an insert, SetItem returns the new id. Keeping it here makes a second
                    ' save of the same item update that item instead of inserting again.
                    CurrentItemId = MainControl.SetItem(Row)
                End Using
            Catch ex As Exception
                MessageBox.Show(String.Format(CommonMassage.UpdateError, ex.Message, ex.StackTrace), My.Application.Info.ProductName, MessageBoxButtons.OK)
                ' After a failure the lists are not reloaded, so the values the user entered stay
                ' in the boxes for another try.
                Return
            End Try
            ' The reload selects the saved item, which shows it again through
            ' SelectedIndexChanged.
            LoadItemList(Category.Id, CurrentItemId)
        End Sub

        Private Sub ItemDeleteSimpleButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItemDeleteSimpleButton.Click
            ' A new, unsaved item has no row to delete.
            If CurrentItemId = String.Empty Then Return
            If MessageBox.Show(String.Format(CommonMassage.DeleteConfirm, TitleTextEdit.Text), My.Application.Info.ProductName, MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> DialogResult.OK Then Return
            Try
                Using MainControl As New MainControlClass
                    MainControl.DeleteItem(CurrentItemId)
                End Using
            Catch ex As Exception
                MessageBox.Show(String.Format(CommonMassage.UpdateError, ex.Message, ex.StackTrace), My.Application.Info.ProductName, MessageBoxButtons.OK)
            End Try
            ' Reloading without an item id selects nothing, so an empty new item is shown.
            LoadItemList(SelectedCategory().Id)
        End Sub

        Private Sub PasswordCreateSimpleButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasswordCreateSimpleButton.Click
            Using frm As New PasswordCreaterForm
                frm.ShowDialog(Me)
                If frm.Result Then
                    ' The generated password is only placed in the box. It is written to the
                    ' database when the item is saved.
                    KeyPasswordTextEdit.Text = frm.Password
                End If
            End Using
        End Sub
#End Region

#Region "画像"
        Private Sub ImageSetSimpleButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImageSetSimpleButton.Click
            ' OrElse skips the file dialog for an unsaved item, because an image row needs an item
            ' id.
            If CurrentItemId = String.Empty OrElse ImageOpenFileDialog.ShowDialog(Me) <> DialogResult.OK Then Return
            SetImage(ImageOpenFileDialog.FileName)
        End Sub

        ''' <summary>
        ''' ファイルの画像を表示中のアイテムに設定する（ある場合は置き換える）
        ''' </summary>
        Private Sub SetImage(ByVal FileName As String)
            Dim Row As PasswordManagerDataSet.ItemImageRow = New PasswordManagerDataSet.ItemImageDataTable().NewRow()
            Row.ItemId = CurrentItemId
            ' Only the file name is stored, without its folder, and the whole file is read into
            ' memory as bytes.
            Row.ImageName = Path.GetFileName(FileName)
            Row.ImageData = File.ReadAllBytes(FileName)
            Try
                Using MainControl As New MainControlClass
                    MainControl.SetItemImage(Row)
                End Using
            Catch ex As Exception
                MessageBox.Show(String.Format(CommonMassage.UpdateError, ex.Message, ex.StackTrace), My.Application.Info.ProductName, MessageBoxButtons.OK)
            End Try
            ' The picture is refreshed even after an error, so it shows what is actually stored.
            ShowImage()
        End Sub

        Private Sub ImageDeleteSimpleButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImageDeleteSimpleButton.Click
            If CurrentItemId = String.Empty Then Return
            Using MainControl As New MainControlClass
                ' The image is deleted without a confirmation. ShowImage then clears the picture
                ' and resets the button states.
                MainControl.DeleteItemImage(CurrentItemId)
            End Using
            ShowImage()
        End Sub
#End Region

#Region "検索、期限のお知らせ"
        Private Sub SearchButtonEdit_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles SearchButtonEdit.ButtonClick
            ShowSearchForm()
        End Sub

        Private Sub SearchButtonEdit_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles SearchButtonEdit.KeyDown
            If e.KeyData = Keys.Enter Then
                ' SuppressKeyPress keeps the Enter key from reaching the edit control after the
                ' search form has been opened.
                e.SuppressKeyPress = True
                ShowSearchForm()
            End If
        End Sub

        Private Sub ShowSearchForm()
            Using frm As New SearchForm
                ' The search text is handed over exactly as typed, without trimming.
                frm.SearchKey = SearchButtonEdit.Text
                frm.ImageCollection = MainImageCollection
                frm.ShowDialog(Me)
            End Using
        End Sub

        Private Sub TermToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TermToolStripMenuItem.Click
            ShowTermForm()
        End Sub

        Private Sub ShowTermForm()
            Using frm As New TermForm
                ' The same image collection is passed so the dialog can show the same icons as the
                ' main lists.
                frm.ImageCollection = MainImageCollection
                frm.ShowDialog(Me)
            End Using
        End Sub
#End Region

#Region "メニュー、常駐"
        Private Sub PasswordChangeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasswordChangeToolStripMenuItem.Click
            Using frm As New SetPasswordForm
                frm.ShowDialog(Me)
                ' On cancel, the database password stays unchanged.
                If Not frm.Result Then Return
                Try
                    Using MainControl As New MainControlClass
                        ' MainControlClass.PasswordChange closes the connection before rewriting
                        ' the file and then updates CommonClass.DatabasePassword. Every
                        ' MainControlClass created afterwards opens with the new password.
                        MainControl.PasswordChange(frm.Password)
                    End Using
                Catch ex As Exception
                    MessageBox.Show(String.Format(CommonMassage.UpdateError, ex.Message, ex.StackTrace), My.Application.Info.ProductName, MessageBoxButtons.OK)
                End Try
            End Using
        End Sub

        Private Sub VersionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VersionToolStripMenuItem.Click
            Using frm As New VerForm
                frm.ShowDialog(Me)
            End Using
        End Sub

        Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click, NotifyExitToolStripMenuItem.Click
            ' The flag is set before Close so that FormClosing saves and exits instead of hiding.
            ' Both the main menu and the tray menu use this handler.
            ExitRequested = True
            Me.Close()
        End Sub

        Private Sub ShowToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowToolStripMenuItem.Click, MainNotifyIcon.DoubleClick
            ShowMainWindow()
        End Sub

        ''' <summary>
        ''' 隠れている又は最小化されているウィンドウを表示する
        ''' </summary>
        Private Sub ShowMainWindow()
            ' Show undoes Hide, and a minimized form is restored to Normal. Activate then brings
            ' the form to the front, whether it was reached from the hotkey, the tray menu or a
            ' double click.
            Me.Show()
            If Me.WindowState = FormWindowState.Minimized Then Me.WindowState = FormWindowState.Normal
            Me.Activate()
        End Sub
#End Region

    End Class

End Namespace
