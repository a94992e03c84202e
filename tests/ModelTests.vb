''' <summary>
''' Every statement of PasswordManagerModel and CommonModel on the bundled schema, grouped by table.
''' </summary>
Public Class ModelTests
    Implements IDisposable

    ''' <summary>
    ''' One open connection per test. The constructor opens a fresh data file with an empty password
    ''' and Dispose closes it. xUnit builds a new instance for each test, so no test sees another's
    ''' rows.
    ''' </summary>
    Private ReadOnly Dao As New SqlServerCeDataAccessClass
    Private ReadOnly Model As PasswordManagerModel
    Private ReadOnly Common As CommonModel

    Public Sub New()
        NewDataFile()
        Dao.OpenConnection(CommonClass.DatabaseFile, "")
        Model = New PasswordManagerModel(Dao)
        Common = New CommonModel(Dao)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Dao.CloseConnection()
    End Sub

    ''' <summary>
    ''' Builds a detached row from a throwaway table. Rows are handed to the model's statements
    ''' without ever being added to a table.
    ''' </summary>
    Private Shared Function Category(ByVal id As String, ByVal name As String, ByVal icon As String) As PasswordManagerDataSet.CategoryRow
        Dim row As PasswordManagerDataSet.CategoryRow = New PasswordManagerDataSet.CategoryDataTable().NewRow()
        row.Id = id
        row.CategoryName = name
        row.Icon = icon
        Return row
    End Function

    ''' <summary>
    ''' Built on TestData.NewItem, so each row carries icon "Web" unless changed. The explicit ID is
    ''' inserted as given, as the max-ID check after inserting 3 and 5 shows.
    ''' </summary>
    Private Shared Function Item(ByVal id As String, ByVal categoryId As String, ByVal title As String) As PasswordManagerDataSet.ItemRow
        Dim row = NewItem(categoryId, title)
        row.ItemId = id
        Return row
    End Function

    Private Shared Function Image(ByVal itemId As String, ByVal name As String, ByVal data As Byte()) As PasswordManagerDataSet.ItemImageRow
        Dim row As PasswordManagerDataSet.ItemImageRow = New PasswordManagerDataSet.ItemImageDataTable().NewRow()
        row.ItemId = itemId
        row.ImageName = name
        row.ImageData = data
        Return row
    End Function

    <Fact>
    Public Sub CategoryStatements()
        ' An empty table gives a max ID of 0 rather than Nothing or an error.
        Assert.Equal(0, Model.SelectCategoryMaxId())
        Model.InsertCategory(Category("5", "b", "Key"))
        Model.InsertCategory(Category("7", "a", "Web"))
        Assert.Equal(7, Model.SelectCategoryMaxId())
        ' With no argument the rows come back ordered by CategoryName: "a" (ID 7) before "b" (ID
        ' 5).
        Dim all = Model.SelectCategory()
        Assert.Equal({"a", "b"}, {all.Rows(0)("CategoryName"), all.Rows(1)("CategoryName")})
        Model.UpdateCategory(Category("5", "c", "Mail"))
        Dim one = Model.SelectCategory("5")
        Assert.Equal({"5", "c", "Mail"}, {one.Id, one.CategoryName, one.Icon})
        ' A single-row select returns Nothing for an unknown ID instead of throwing.
        Assert.Null(Model.SelectCategory("9"))
        Model.DeleteCategory("7")
        Assert.Equal(1, Model.SelectCategory().Rows.Count)
        Model.DeleteAllCategory()
        Assert.Equal(0, Model.SelectCategory().Rows.Count)
    End Sub

    <Fact>
    Public Sub ItemStatements()
        Assert.Equal(0, Model.SelectItemMaxId())
        Dim full = Item("3", "1", "Full")
        full.KeyId = "id"
        full.KeyPassword = "pw"
        full.Item1Label = "l1" : full.Item1 = "v1" : full.Item2Label = "l2" : full.Item2 = "v2"
        full.Item3Label = "l3" : full.Item3 = "v3" : full.Item4Label = "l4" : full.Item4 = "v4"
        full.Item5Label = "l5" : full.Item5 = "v5"
        full.Mail = "m@example.com"
        full.Path = "C:\path"
        ' TermDate goes in as a string and comes back in a form CDate reads as 2 January 2026.
        full.TermDate = "2026/01/02"
        Model.InsertItem(full)
        Model.InsertItem(Item("5", "2", "Bare"))
        Assert.Equal(5, Model.SelectItemMaxId())

        Dim got = Model.SelectItem("3")
        Assert.Equal({"3", "1", "Full", "id", "pw", "l1", "v1", "l2", "v2", "l3", "v3", "l4", "v4", "l5", "v5", "m@example.com", "C:\path", "Web"},
                     {got.ItemId, got.CategoryId, got.Title, got.KeyId, got.KeyPassword, got.Item1Label, got.Item1, got.Item2Label, got.Item2,
                      got.Item3Label, got.Item3, got.Item4Label, got.Item4, got.Item5Label, got.Item5, got.Mail, got.Path, got.Icon})
        Assert.Equal(#1/2/2026#, CDate(got.TermDate))
        Dim bare = Model.SelectItem("5")
        ' Columns left unset on insert are read back as empty strings, not DBNull.
        Assert.Equal({"", "", ""}, {bare.KeyId, bare.Mail, bare.TermDate})
        Assert.Equal(2, Model.SelectItem().Rows.Count)
        Assert.Equal("Web", Model.SelectItem().Rows(0)("Icon"))
        ' SelectItemList filters by category ID, so of the two items only "Full" in category 1 is
        ' listed.
        Assert.Equal("Full", Common.SelectItemList("1").Rows(0)("Title"))
        Assert.Equal(1, Common.SelectItemList("1").Rows.Count)

        got.Title = "Changed"
        ' An empty TermDate on update clears the stored date, which is read back as "". Untouched
        ' columns such as KeyId keep their values.
        got.TermDate = ""
        Model.UpdateItem(got)
        Assert.Equal({"Changed", "", "id"}, {Model.SelectItem("3").Title, Model.SelectItem("3").TermDate, Model.SelectItem("3").KeyId})
        Model.DeleteItem("5")
        Assert.Null(Model.SelectItem("5"))
        Model.DeleteAllItem()
        Assert.Equal(0, Model.SelectItem().Rows.Count)
    End Sub

    <Fact>
    Public Sub ItemImageStatements()
        Assert.Null(Model.SelectItemImage("1"))
        Model.InsertItemImage(Image("1", "a.png", {1, 2}))
        Model.InsertItemImage(Image("2", "c.png", {9}))
        ' UpdateItemImage keys on ItemId: item 1's name and bytes are replaced, and item 2's row
        ' is left alone.
        Model.UpdateItemImage(Image("1", "b.png", {3}))
        Dim got = Model.SelectItemImage("1")
        Assert.Equal("b.png", got.ImageName)
        Assert.Equal(New Byte() {3}, got.ImageData)
        Model.DeleteItemImage("1")
        Assert.Null(Model.SelectItemImage("1"))
        Assert.NotNull(Model.SelectItemImage("2"))
        Model.DeleteAllItemImage()
        Assert.Null(Model.SelectItemImage("2"))
    End Sub

    <Fact>
    Public Sub SearchJoinsFieldsPastNulls()
        Model.InsertItem(Item("1", "1", "Alpha"))
        Dim inValue = Item("2", "1", "Beta")
        inValue.Item3 = "a needle here"
        Model.InsertItem(inValue)
        Dim inMail = Item("3", "2", "Gamma")
        inMail.Mail = "needle@example.com"
        Model.InsertItem(inMail)
        Dim inPassword = Item("4", "2", "Delta")
        inPassword.KeyPassword = "needle"
        Model.InsertItem(inPassword)

        ' A substring of the title is enough: "lph" finds Alpha.
        Assert.Equal("Alpha", Common.SelectSearchItemList("lph").Rows(0)("Title"))
        Dim found = Common.SelectSearchItemList("needle")
        ' Beta matches through Item3 and Gamma through Mail, even though their other fields are
        ' NULL. Delta, whose only match is KeyPassword, is not returned.
        Assert.Equal({"Beta", "Gamma"}, {found.Rows(0)("Title"), found.Rows(1)("Title")})
        Assert.Equal(2, found.Rows.Count)
        Assert.Equal(0, Common.SelectSearchItemList("nothing").Rows.Count)
    End Sub

    <Fact>
    Public Sub TermFilterTakesDueAndPastOnly()
        Dim limit As Date = #3/10/2026#
        ' Dates on or before the limit count. 1 and 10 March are in; 11 March and an empty date
        ' are out, in both the list and the count.
        For Each entry In {({"1", "past", "2026/03/01"}), ({"2", "due", "2026/03/10"}), ({"3", "later", "2026/03/11"}), ({"4", "none", ""})}
            Dim row = Item(entry(0), "1", entry(1))
            row.TermDate = entry(2)
            Model.InsertItem(row)
        Next
        Dim due = Common.SelectTermItemList(limit)
        Assert.Equal({"past", "due"}, {due.Rows(0)("Title"), due.Rows(1)("Title")})
        Assert.Equal(2, due.Rows.Count)
        Assert.Equal(2, Common.SelectTermItemCount(limit))
    End Sub

    <Fact>
    Public Sub CategoryKeyDeleteTakesItsItemsAndImagesOnly()
        Model.InsertItem(Item("1", "1", "mine"))
        Model.InsertItem(Item("2", "2", "other"))
        Model.InsertItemImage(Image("1", "a.png", {1}))
        Model.InsertItemImage(Image("2", "b.png", {2}))
        ' Removes category 1's items and their images, leaving category 2's item and image.
        Common.DeleteItemCategoryKey("1")
        Assert.Null(Model.SelectItem("1"))
        Assert.Null(Model.SelectItemImage("1"))
        Assert.NotNull(Model.SelectItem("2"))
        Assert.NotNull(Model.SelectItemImage("2"))
    End Sub

    <Fact>
    Public Sub TransactionRollsBackAndCommits()
        ' An insert rolled back on the test's connection leaves no row, and Count confirms this
        ' from a separate connection.
        Dao.BeginTransaction()
        Model.InsertCategory(Category("1", "gone", "Key"))
        Dao.RollBackTransaction()
        Assert.Equal(0, Count("SELECT COUNT(*) FROM CATEGORY"))
        ' A second data-access object on the same file commits its own insert, which both it and a
        ' later Count connection see.
        Dim other As New SqlServerCeDataAccessClass
        other.OpenConnection(CommonClass.DatabaseFile, "")
        other.BeginTransaction()
        Call New PasswordManagerModel(other).InsertCategory(Category("2", "kept", "Key"))
        other.CommitTransaction()
        Assert.Equal(1, other.GetDataTable("SELECT COUNT(*) FROM CATEGORY").Rows(0)(0))
        other.CloseConnection()
        Assert.Equal(1, Count("SELECT COUNT(*) FROM CATEGORY"))
    End Sub

End Class
