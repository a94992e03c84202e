Imports IxvaTix.CsWinFormsBlackApp

''' <summary>
''' The main window's jobs, driven through its own handlers and MainControlClass.
''' </summary>
Public Class MainFormTests

    ''' <summary>
    ''' Runs MainForm_Load by reflection so the lists and image collection fill from the current
    ''' data file without the window being shown. The caller owns and disposes the returned form.
    ''' </summary>
    Private Shared Function LoadedMainForm() As MainForm
        Dim frm As New MainForm
        Invoke(frm, "MainForm_Load", Nothing, EventArgs.Empty)
        Return frm
    End Function

    <Fact>
    Public Sub BrowseShowsCategoriesItemsAndMaskedDetails()
        NewDataFile()
        Dim bank = AddCategory("Bank", "Bank")
        AddCategory("Web", "Web")
        ' The term date goes in as a "yyyy/MM/dd" string. The picker is expected to show it
        ' checked and dated 5 April 2026.
        Dim id = AddItem(bank, "Savings", "2026/04/05")
        AddImage(id, "card.png", File.ReadAllBytes(SavedPng()))
        Using frm = LoadedMainForm()
            Assert.Equal(2, frm.CategoryImageListBoxControl.Items.Count)
            Assert.Equal("Bank", frm.CategoryImageListBoxControl.Items(0).ToString())
            ' A category entry refers to its icon by the position of the key "Bank" in
            ' MainImageCollection, not by name.
            Assert.Equal(frm.MainImageCollection.Images.Keys.IndexOf("Bank"), frm.CategoryImageListBoxControl.Items(0).ImageIndex)
            ' Selecting the first item fills the detail fields. NewDataFile left
            ' CommonClass.PasswordMask True, and the password box is expected to hide its text.
            frm.ItemImageListBoxControl.SelectedIndex = 0
            Assert.Equal("Savings", frm.TitleTextEdit.Text)
            Assert.True(frm.TermDateTimePicker.Checked)
            Assert.Equal(#4/5/2026#, frm.TermDateTimePicker.Value.Date)
            Assert.NotNull(frm.ItemPictureBox.Image)
            Assert.True(frm.KeyPasswordTextEdit.UseSystemPasswordChar)
        End Using
    End Sub

    ''' <summary>
    ''' Writes a blank 4 by 3 PNG under a GUID-based temp name, so each call yields a distinct file
    ''' name that the image test uses to tell two uploads apart.
    ''' </summary>
    Private Shared Function SavedPng() As String
        Dim file = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".png")
        Using bmp As New Bitmap(4, 3)
            bmp.Save(file, Imaging.ImageFormat.Png)
        End Using
        Return file
    End Function

    <Fact>
    Public Sub CategoryFormAddsWithNextIdAndEdits()
        NewDataFile()
        AddCategory("First")
        Using main As New MainForm, frm As New CategoryForm
            ' CategoryId "0" marks a new category. With "First" already stored as ID 1, OK is
            ' expected to assign the next ID, "2".
            frm.CategoryId = "0"
            ' The ImageCollection setter hands this very collection object to the combo box as its
            ' SmallImages.
            frm.ImageCollection = main.MainImageCollection
            Assert.Same(main.MainImageCollection, frm.CategoryImageComboBoxEdit.Properties.SmallImages)
            Invoke(frm, "CategoryForm_Load", Nothing, EventArgs.Empty)
            frm.CategoryNameTextEdit.Text = " Second "
            frm.CategoryImageComboBoxEdit.SelectedIndex = 2
            Invoke(frm, "OkSimpleButton_Click", Nothing, EventArgs.Empty)
            Assert.True(frm.Result)
            Assert.Equal("2", frm.CategoryId)
        End Using
        Using main As New MainForm, frm As New CategoryForm
            frm.CategoryId = "2"
            frm.CategoryName = "Second"
            frm.IconName = "Card"
            frm.ImageCollection = main.MainImageCollection
            Invoke(frm, "CategoryForm_Load", Nothing, EventArgs.Empty)
            ' Load selects the combo entry whose key matches IconName, so "Card" comes back as
            ' index 2 of the shared collection.
            Assert.Equal(2, frm.CategoryImageComboBoxEdit.SelectedIndex)
            frm.CategoryNameTextEdit.Text = "Renamed"
            ' The choice is stored by icon key. In this collection index 4 is "Web", so row 2 is
            ' expected to hold 'Web' with the new name, and the table still has two rows.
            frm.CategoryImageComboBoxEdit.SelectedIndex = 4
            Invoke(frm, "OkSimpleButton_Click", Nothing, EventArgs.Empty)
        End Using
        Assert.Equal(1, Count("SELECT COUNT(*) FROM CATEGORY WHERE ID = 2 AND CATEGORY_NAME = 'Renamed' AND ICON = 'Web'"))
        Assert.Equal(2, Count("SELECT COUNT(*) FROM CATEGORY"))
    End Sub

    <Fact>
    Public Sub CategoryDeleteTakesOnlyItsItemsAndImages()
        NewDataFile()
        Dim gone = AddCategory("Gone")
        Dim kept = AddCategory("Kept")
        AddImage(AddItem(gone, "a"), "a.png", {1})
        AddImage(AddItem(kept, "b"), "b.png", {2})
        ' DeleteCategory is expected to remove the category row, its item and that item's image,
        ' while the other category's item (ID 2) and its image stay.
        Using control As New MainControlClass
            control.DeleteCategory(gone)
        End Using
        Assert.Equal(0, Count("SELECT COUNT(*) FROM CATEGORY WHERE ID = " & gone))
        Assert.Equal(1, Count("SELECT COUNT(*) FROM ITEM"))
        Assert.Equal(1, Count("SELECT COUNT(*) FROM ITEM_IMAGE WHERE ITEM_ID = 2"))
    End Sub

    <Fact>
    Public Sub EntrySavesNewThenUpdatesAndDeletesWithImage()
        NewDataFile()
        Dim category = AddCategory("Mail")
        AddItem(category, "Existing")
        Using frm = LoadedMainForm()
            ' The New button clears the entry. The first save inserts it as ITEM_ID 2, after the
            ' existing item 1, with the icon taken from combo index 3 ('Mail') and an unchecked
            ' date stored as NULL.
            Invoke(frm, "ItemNewSimpleButton_Click", Nothing, EventArgs.Empty)
            frm.TitleTextEdit.Text = "New"
            frm.Item5LabelTextEdit.Text = "PIN"
            frm.Item5TextEdit.Text = "1234"
            frm.IconImageComboBoxEdit.SelectedIndex = 3
            Invoke(frm, "SaveSimpleButton_Click", Nothing, EventArgs.Empty)
            Assert.Equal(1, Count("SELECT COUNT(*) FROM ITEM WHERE ITEM_ID = 2 AND TITLE = 'New' AND ITEM5 = '1234' AND ICON = 'Mail' AND TERM_DATE IS NULL"))
            ' A second save from the same form updates item 2 in place. The total stays at 2 rows,
            ' and the label set before the first save is kept.
            frm.KeyIdTextEdit.Text = "me"
            frm.TermDateTimePicker.Value = #12/31/2030#
            frm.TermDateTimePicker.Checked = True
            Invoke(frm, "SaveSimpleButton_Click", Nothing, EventArgs.Empty)
            Assert.Equal(2, Count("SELECT COUNT(*) FROM ITEM"))
            Assert.Equal(1, Count("SELECT COUNT(*) FROM ITEM WHERE ITEM_ID = 2 AND KEY_ID = 'me' AND ITEM5_LABEL = 'PIN' AND TERM_DATE IS NOT NULL"))
        End Using
        ' An image row is added outside the form so that DeleteItem can be seen to remove the
        ' item's ITEM_IMAGE row along with the item.
        AddImage("2", "x.png", {1})
        Using control As New MainControlClass
            control.DeleteItem("2")
        End Using
        Assert.Equal(0, Count("SELECT COUNT(*) FROM ITEM WHERE ITEM_ID = 2"))
        Assert.Equal(0, Count("SELECT COUNT(*) FROM ITEM_IMAGE"))
    End Sub

    <Fact>
    Public Sub ImageAttachesReplacesAndRemoves()
        NewDataFile()
        AddItem(AddCategory("Web"), "Site")
        Using frm = LoadedMainForm()
            frm.ItemImageListBoxControl.SelectedIndex = 0
            ' SetImage takes a file path. The second call replaces the item's single image row
            ' rather than adding one, so only the newest file name is stored.
            Invoke(frm, "SetImage", SavedPng())
            Assert.NotNull(frm.ItemPictureBox.Image)
            Dim second = SavedPng()
            Invoke(frm, "SetImage", second)
            Assert.Equal(1, Count("SELECT COUNT(*) FROM ITEM_IMAGE WHERE ITEM_ID = 1 AND IMAGE_NAME = '" & Path.GetFileName(second) & "'"))
            Assert.Equal(1, Count("SELECT COUNT(*) FROM ITEM_IMAGE"))
            ' Deleting the image clears both the picture box and the stored row.
            Invoke(frm, "ImageDeleteSimpleButton_Click", Nothing, EventArgs.Empty)
            Assert.Null(frm.ItemPictureBox.Image)
            Assert.Equal(0, Count("SELECT COUNT(*) FROM ITEM_IMAGE"))
        End Using
    End Sub

    <Fact>
    Public Sub PasswordCreaterMakesPasswordOfCheckedKinds()
        Using frm As New PasswordCreaterForm
            frm.WordCountSpinEdit.Value = 12
            ' Create, then OK, with the form's default kind check boxes: the result is expected to
            ' be 12 characters of upper-case letters and digits only.
            Invoke(frm, "CreateSimpleButton_Click", Nothing, EventArgs.Empty)
            Invoke(frm, "OkSimpleButton_Click", Nothing, EventArgs.Empty)
            Assert.True(frm.Result)
            Assert.Matches("^[A-Z0-9]{12}$", frm.Password)
        End Using
    End Sub

    <Fact>
    Public Sub LayoutComesFromSettingsAndIsSavedOnClose()
        NewDataFile()
        ' Settings.Default is one shared instance per process, so these values outlive this test.
        ' Heigth is used as the settings name stands.
        Global.IxvaTix.Settings.Default.Width = 900
        Global.IxvaTix.Settings.Default.Heigth = 600
        Global.IxvaTix.Settings.Default.LocationX = 30
        Global.IxvaTix.Settings.Default.LocationY = 40
        Global.IxvaTix.Settings.Default.ListSplitterPosition = 150
        Global.IxvaTix.Settings.Default.DetailSplitterPosition = 170
        Global.IxvaTix.Settings.Default.WindowState = 0
        Using frm = LoadedMainForm()
            Assert.Equal(New Point(30, 40), frm.Location)
            Assert.Equal(150, frm.ListSplitContainer.SplitterDistance)
            Assert.Equal(170, frm.DetailSplitContainer.SplitterDistance)
            frm.ListSplitContainer.SplitterDistance = 180
            frm.Location = New Point(5, 6)
            ' For a user close, the handler is expected to leave Cancel False and to write the
            ' current splitter distance and location back to Settings.
            Dim closing As New FormClosingEventArgs(CloseReason.UserClosing, False)
            Invoke(frm, "MainForm_FormClosing", Nothing, closing)
            Assert.False(closing.Cancel)
        End Using
        Assert.Equal({180, 5, 6}, {Global.IxvaTix.Settings.Default.ListSplitterPosition, Global.IxvaTix.Settings.Default.LocationX, Global.IxvaTix.Settings.Default.LocationY})
    End Sub

End Class
