Imports IxvaTix.CsWinFormsBlackApp

''' <summary>
''' Search, expiry notices and the jump to an entry, through SearchForm, TermForm and MainForm.ItemSelect.
''' </summary>
Public Class SearchTermTests

    <Fact>
    Public Sub SearchListsMatchesAndJumpsToEntry()
        NewDataFile()
        Dim web = AddCategory("Web")
        Dim mail = AddCategory("Mail")
        AddItem(web, "Forum")
        AddItem(mail, "Inbox", mail:="me@found.example")
        Using main As New MainForm, frm As New SearchForm
            Invoke(main, "MainForm_Load", Nothing, EventArgs.Empty)
            ' The search form is owned by the loaded main form. Selecting a result is expected to
            ' move the main window to that entry's category and item.
            frm.Owner = main
            frm.ImageCollection = main.MainImageCollection
            ' "found" occurs only in Inbox's mail address, so there is a single result.
            frm.SearchKey = "found"
            Invoke(frm, "SearchForm_Load", Nothing, EventArgs.Empty)
            Assert.Equal(1, frm.SearchItemListImageListBoxControl.Items.Count)
            frm.SearchItemListImageListBoxControl.SelectedIndex = 0
            Assert.Equal("Mail", main.CategoryImageListBoxControl.Items(main.CategoryImageListBoxControl.SelectedIndex).ToString())
            Assert.Equal("Inbox", main.TitleTextEdit.Text)
            ' A blank key is expected to empty the list rather than match every entry.
            frm.SearchButtonEdit.Text = "  "
            Invoke(frm, "SearchButtonEdit_ButtonClick", Nothing, Nothing)
            Assert.Equal(0, frm.SearchItemListImageListBoxControl.Items.Count)
        End Using
        Using control As New MainControlClass
            ' Through MainControlClass the search comes back as a DataSet table named "Item". "o"
            ' matches both Forum and Inbox.
            Assert.Equal(2, control.GetSearchItemList("o").Tables("Item").Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub TermNoticeListsDueAndPastUpToItsLastDay()
        NewDataFile()
        Dim category = AddCategory("Cards")
        ' The notice covers dates up to TermAlertDays after today, inclusive. Past and Due are
        ' listed; Later, one day beyond, and the undated item are not.
        Dim lastDay = Date.Today.AddDays(CommonClass.TermAlertDays)
        AddItem(category, "Past", Date.Today.AddDays(-3).ToString("yyyy/MM/dd"))
        AddItem(category, "Due", lastDay.ToString("yyyy/MM/dd"))
        AddItem(category, "Later", lastDay.AddDays(1).ToString("yyyy/MM/dd"))
        AddItem(category, "None")
        Using main As New MainForm, frm As New TermForm
            Invoke(main, "MainForm_Load", Nothing, EventArgs.Empty)
            frm.Owner = main
            frm.ImageCollection = main.MainImageCollection
            Invoke(frm, "TermForm_Load", Nothing, EventArgs.Empty)
            Assert.Equal(2, frm.ItemListImageListBoxControl.Items.Count)
            ' Entries read "yyyy/MM/dd - Title" in date order, so Due comes second after Past.
            Assert.Equal(lastDay.ToString("yyyy/MM/dd") & " - Due", frm.ItemListImageListBoxControl.Items(1).ToString())
            frm.ItemListImageListBoxControl.SelectedIndex = 0
            Assert.Equal("Past", main.TitleTextEdit.Text)
        End Using
        Using control As New MainControlClass
            Assert.Equal(2, control.GetTermAlertItemCount())
        End Using
    End Sub

    <Fact>
    Public Sub ItemSelectSwitchesToTheEntrysCategory()
        NewDataFile()
        Dim first = AddCategory("A first")
        Dim second = AddCategory("B second")
        AddItem(first, "One")
        AddItem(second, "Two")
        Dim target = AddItem(second, "Three")
        Using main As New MainForm
            Invoke(main, "MainForm_Load", Nothing, EventArgs.Empty)
            Assert.Equal("One", main.ItemImageListBoxControl.Items(0).ToString())
            ' ItemSelect takes category and item IDs as strings. Load shows the first category by
            ' name, "A first", so this must switch to index 1 and select "Three", the second of
            ' that category's two items.
            main.ItemSelect(second, target)
            Assert.Equal(1, main.CategoryImageListBoxControl.SelectedIndex)
            Assert.Equal(2, main.ItemImageListBoxControl.Items.Count)
            Assert.Equal("Three", main.ItemImageListBoxControl.Items(main.ItemImageListBoxControl.SelectedIndex).ToString())
            Assert.Equal("Three", main.TitleTextEdit.Text)
        End Using
    End Sub

End Class
