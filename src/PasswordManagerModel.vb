' Maps three SQL Server Compact tables, ITEM, CATEGORY and ITEM_IMAGE, to and from typed
' PasswordManagerDataSet rows and tables. Each method builds its SQL text in a StringBuilder,
' binds values as named SqlCeCommand parameters and hands the command to the inherited
' GetDataTable or ExecuteCommand, so the class keeps no state between calls. Reads copy columns by
' name from a plain DataTable into new typed rows, and writes take their values back out of typed
' rows. Single-row lookups return Nothing when no row matches, and the MaxId queries return 0 for
' an empty table. No statement touches more than one table, so removing an item together with its
' image takes two calls.
Imports System.Text
Imports System.Data.SqlServerCe
''' <summary>
''' Every query here relies on the base class for GetDataTable, ExecuteCommand, ParameterStringSet,
''' ParameterDatetimeSet and ValueStringSet.
''' </summary>
Public Class PasswordManagerModel
    Inherits ModelBaseClass

    ''' <summary>
    ''' The data access object is passed straight to the base constructor. Nothing in this class
    ''' stores it or uses it directly.
    ''' </summary>
    Public Sub New(ByVal DataAccessObject As SqlServerCeDataAccessClass)
        MyBase.New(DataAccessObject)
    End Sub

#Region "ITEM_IMAGE"
    ''' <summary>
    ''' Looks up the image row whose ITEM_ID equals the given id. It returns a typed row built by
    ''' hand from the first matching result, or Nothing when there is no match.
    ''' </summary>
    Public Function SelectItemImage(ByVal ItemId As String) As PasswordManagerDataSet.ItemImageRow

        Dim Sql As New StringBuilder
        Dim Command As New SqlCeCommand
        Dim Tbl As New DataTable

        ' Each fragment ends in a space so the joined text reads "SELECT * FROM   ITEM_IMAGE WHERE
        ' ITEM_ID = @ItemId " rather than running keywords together.
        With Sql
            .Append("SELECT * ")
            .Append("FROM   ITEM_IMAGE ")
            .Append("WHERE  ITEM_ID = @ItemId ")
        End With
        ' Only the text and parameters are set on the command. It gets no connection or
        ' transaction here.
        Command.CommandText = Sql.ToString()
        Command.Parameters.Add("@ItemId", SqlDbType.NVarChar).Value() = ParameterStringSet(ItemId, 9)

        ' This is the command overload of GetDataTable. The parameterless list queries below use
        ' the string overload instead.
        Tbl = GetDataTable(Command)

        ' NewRow on a throwaway table gives a detached row. The caller receives a row that belongs
        ' to no table and has RowState Detached.
        Dim Result As PasswordManagerDataSet.ItemImageRow = New PasswordManagerDataSet.ItemImageDataTable().NewRow()

        ' Callers must check for Nothing, because a missing image is not an error here.
        If Tbl.Rows.Count() = 0 Then Return Nothing

        ' Only row 0 is copied. If several rows share an ITEM_ID, the others are ignored.
        Result.ItemId = ValueStringSet(Tbl.Rows(0)("ITEM_ID")).ToString()
        Result.ImageName = ValueStringSet(Tbl.Rows(0)("IMAGE_NAME")).ToString()
        ' ImageData skips the ToString applied to the other two columns, so it keeps whatever type
        ' ValueStringSet returns.
        Result.ImageData = ValueStringSet(Tbl.Rows(0)("IMAGE_DATA"))

        Return Result

    End Function
#End Region

#Region "CATEGORY"
    ''' <summary>
    ''' Returns every category as a new typed table, which makes it the list counterpart of the
    ''' single-id overload below.
    ''' </summary>
    Public Function SelectCategory() As PasswordManagerDataSet.CategoryDataTable
        Dim Sql As New StringBuilder

        Dim Tbl As DataTable

        With Sql
            .Append("SELECT * ")
            .Append("FROM   CATEGORY ")
            ' Rows are ordered by name first, and ID breaks ties. For example, two categories both
            ' named "Web" with IDs 5 and 2 come back as 2 then 5.
            .Append("ORDER BY CATEGORY_NAME, ID ")
        End With
        ' The query has no parameters, so the plain SQL string is passed rather than a command.
        Tbl = GetDataTable(Sql.ToString())

        Dim Result As New PasswordManagerDataSet.CategoryDataTable

        For i As Integer = 0 To Tbl.Rows.Count() - 1

            ' Each row is created from Result and then added with Rows.Add. Rows in the returned
            ' table therefore carry RowState Added, not Unchanged.
            Dim NewRow As PasswordManagerDataSet.CategoryRow = Result.NewRow()

            ' ToString turns a DBNull column into an empty string, so a NULL ICON arrives as ""
            ' rather than raising an error.
            NewRow.Id = Tbl.Rows(i)("ID").ToString()
            NewRow.CategoryName = Tbl.Rows(i)("CATEGORY_NAME").ToString()
            NewRow.Icon = Tbl.Rows(i)("ICON").ToString()

            Result.Rows.Add(NewRow)

        Next

        Return Result

    End Function

    ''' <summary>
    ''' Fetches one category by ID and returns Nothing when none matches. Like SelectItemImage, it
    ''' copies only the first result row into a detached typed row.
    ''' </summary>
    Public Function SelectCategory(ByVal CategoryId As String) As PasswordManagerDataSet.CategoryRow

        Dim Sql As New StringBuilder
        Dim Command As New SqlCeCommand
        Dim Tbl As New DataTable

        With Sql
            .Append("SELECT * ")
            .Append("FROM   CATEGORY ")
            .Append("WHERE  ID = @Id ")
        End With
        Command.CommandText = Sql.ToString()
        Command.Parameters.Add("@Id", SqlDbType.NVarChar).Value() = ParameterStringSet(CategoryId, 9)

        Tbl = GetDataTable(Command)

        Dim Result As PasswordManagerDataSet.CategoryRow = New PasswordManagerDataSet.CategoryDataTable().NewRow()

        ' The empty case returns before any column is read, which keeps Rows(0) from being indexed
        ' on an empty table.
        If Tbl.Rows.Count() = 0 Then Return Nothing

        Result.Id = ValueStringSet(Tbl.Rows(0)("ID")).ToString()
        Result.CategoryName = ValueStringSet(Tbl.Rows(0)("CATEGORY_NAME")).ToString()
        Result.Icon = ValueStringSet(Tbl.Rows(0)("ICON")).ToString()

        Return Result

    End Function

    ''' <summary>
    ''' Inserts one category using the ID already present on the row. Nothing here generates an ID,
    ''' and SelectCategoryMaxId reports the current highest one.
    ''' </summary>
    Public Sub InsertCategory(ByVal Row As PasswordManagerDataSet.CategoryRow)
        Dim Sql As New StringBuilder

        Dim Command As New SqlCeCommand

        With Sql
            ' These fragments carry no trailing spaces. The leading spaces and commas on each
            ' following fragment keep the column and value lists separated.
            .Append("INSERT INTO CATEGORY(")
            .Append("    ID")
            .Append("   ,CATEGORY_NAME")
            .Append("   ,ICON")
            .Append(" ) VALUES (")
            .Append("    @Id")
            .Append("   ,@CategoryName")
            .Append("   ,@Icon")
            .Append(")")
        End With
        Command.CommandText = Sql.ToString()
        ' The string Id is bound as a Decimal parameter, so it must hold a numeric value.
        Command.Parameters.Add("@Id", SqlDbType.Decimal).Value() = ParameterStringSet(Row.Id, 9)
        Command.Parameters.Add("@CategoryName", SqlDbType.NVarChar).Value() = ParameterStringSet(Row.CategoryName, 300)
        Command.Parameters.Add("@Icon", SqlDbType.NVarChar).Value() = ParameterStringSet(Row.Icon, 100)

        ' ExecuteCommand runs the insert. Any result or error handling belongs to the base class.
        ExecuteCommand(Command)

    End Sub

    ''' <summary>
    ''' Stores an image for an item, keyed by the item's ITEM_ID. SelectItemImage, UpdateItemImage
    ''' and DeleteItemImage all locate the row by this same key.
    ''' </summary>
    Public Sub InsertItemImage(ByVal Row As PasswordManagerDataSet.ItemImageRow)
        Dim Sql As New StringBuilder

        Dim Command As New SqlCeCommand

        With Sql
            .Append("INSERT INTO ITEM_IMAGE( ")
            .Append("    ITEM_ID ")
            .Append("   ,IMAGE_NAME ")
            .Append("   ,IMAGE_DATA ")
            .Append(" ) VALUES ( ")
            .Append("    @ItemId ")
            .Append("   ,@ImageName ")
            .Append("   ,@ImageData ")
            .Append(")")
        End With
        Command.CommandText = Sql.ToString()

        Command.Parameters.Add("@ItemId", SqlDbType.Decimal).Value() = ParameterStringSet(Row.ItemId, 9)
        Command.Parameters.Add("@ImageName", SqlDbType.NVarChar).Value() = ParameterStringSet(Row.ImageName, 300)
        ' The image bytes go in unchanged as an Image parameter. They are the only value in this
        ' method that does not pass through ParameterStringSet.
        Command.Parameters.Add("@ImageData", SqlDbType.Image).Value() = Row.ImageData

        ExecuteCommand(Command)

    End Sub


    ''' <summary>
    ''' Rewrites CATEGORY_NAME and ICON for the row whose ID matches. The ID itself is never
    ''' changed, and an ID with no match updates nothing.
    ''' </summary>
    Public Sub UpdateCategory(ByVal Row As PasswordManagerDataSet.CategoryRow)
        Dim Sql As New StringBuilder

        Dim Command As New SqlCeCommand

        With Sql
            .Append("UPDATE CATEGORY    SET ")
            .Append("    CATEGORY_NAME  = @CategoryName ")
            .Append("   ,ICON           = @Icon ")
            .Append("WHERE  ID          = @Id ")
        End With
        Command.CommandText = Sql.ToString()

        Command.Parameters.Add("@CategoryName", SqlDbType.NVarChar).Value() = ParameterStringSet(Row.CategoryName, 300)
        Command.Parameters.Add("@Icon", SqlDbType.NVarChar).Value() = ParameterStringSet(Row.Icon, 100)
        Command.Parameters.Add("@Id", SqlDbType.Decimal).Value() = ParameterStringSet(Row.Id, 9)

        ExecuteCommand(Command)

    End Sub

    ''' <summary>
    ''' Replaces both the name and the data of the image stored for Row.ItemId. Both columns are
    ''' always overwritten, even if only one changed.
    ''' </summary>
    Public Sub UpdateItemImage(ByVal Row As PasswordManagerDataSet.ItemImageRow)
        Dim Sql As New StringBuilder

        Dim Command As New SqlCeCommand

        With Sql
            .Append("UPDATE ITEM_IMAGE  SET ")
            .Append("    IMAGE_NAME = @ImageName ")
            .Append("   ,IMAGE_DATA = @ImageData ")
            .Append("WHERE  ITEM_ID = @ItemId ")
        End With
        Command.CommandText = Sql.ToString()

        Command.Parameters.Add("@ImageName", SqlDbType.NVarChar).Value() = ParameterStringSet(Row.ImageName, 300)
        ' As with the insert, the bytes are bound directly with no helper applied.
        Command.Parameters.Add("@ImageData", SqlDbType.Image).Value() = Row.ImageData
        Command.Parameters.Add("@ItemId", SqlDbType.Decimal).Value() = ParameterStringSet(Row.ItemId, 9)

        ExecuteCommand(Command)

    End Sub

    ''' <summary>
    ''' Removes only the CATEGORY row with this ID. ITEM rows whose CATEGORY_ID refers to it are not
    ''' touched by this statement.
    ''' </summary>
    Public Sub DeleteCategory(ByVal CategoryId As String)
        Dim Sql As New StringBuilder

        Dim Command As New SqlCeCommand

        With Sql
            .Append("DELETE CATEGORY ")
            .Append("WHERE  ID  = @Id ")
        End With
        Command.CommandText = Sql.ToString()
        Command.Parameters.Add("@Id", SqlDbType.Decimal).Value() = ParameterStringSet(CategoryId, 9)

        ExecuteCommand(Command)

    End Sub
#End Region

#Region "ITEM"

    ''' <summary>
    ''' Returns every item as a typed table. The query has no ORDER BY, so the row order is whatever
    ''' the engine returns, and callers must sort if order matters.
    ''' </summary>
    Public Function SelectItem() As PasswordManagerDataSet.ItemDataTable
        Dim Sql As New StringBuilder

        Dim Tbl As DataTable

        With Sql
            .Append("SELECT * ")
            ' This fragment is the last one, so the missing trailing space does no harm. Appending
            ' a WHERE clause later would need one.
            .Append("FROM   ITEM")
        End With
        Tbl = GetDataTable(Sql.ToString())

        Dim Result As New PasswordManagerDataSet.ItemDataTable

        For i As Integer = 0 To Tbl.Rows.Count() - 1

            Dim NewRow As PasswordManagerDataSet.ItemRow = Result.NewRow()

            ' Every column is copied through ToString, so NULL values become "" and numeric IDs
            ' become their text form, for example 12 becomes "12".
            NewRow.ItemId = Tbl.Rows(i)("ITEM_ID").ToString()
            NewRow.CategoryId = Tbl.Rows(i)("CATEGORY_ID").ToString()
            NewRow.Title = Tbl.Rows(i)("TITLE").ToString()
            NewRow.KeyId = Tbl.Rows(i)("KEY_ID").ToString()
            NewRow.KeyPassword = Tbl.Rows(i)("KEY_PASSWORD").ToString()
            NewRow.Item1Label = Tbl.Rows(i)("ITEM1_LABEL").ToString()
            NewRow.Item1 = Tbl.Rows(i)("ITEM1").ToString()
            NewRow.Item2Label = Tbl.Rows(i)("ITEM2_LABEL").ToString()
            NewRow.Item2 = Tbl.Rows(i)("ITEM2").ToString()
            NewRow.Item3Label = Tbl.Rows(i)("ITEM3_LABEL").ToString()
            NewRow.Item3 = Tbl.Rows(i)("ITEM3").ToString()
            NewRow.Item4Label = Tbl.Rows(i)("ITEM4_LABEL").ToString()
            NewRow.Item4 = Tbl.Rows(i)("ITEM4").ToString()
            NewRow.Item5Label = Tbl.Rows(i)("ITEM5_LABEL").ToString()
            NewRow.Item5 = Tbl.Rows(i)("ITEM5").ToString()
            NewRow.Mail = Tbl.Rows(i)("MAIL").ToString()
            NewRow.Path = Tbl.Rows(i)("PATH").ToString()
            ' TERM_DATE is copied as the string form of its value. For a DateTime, that text
            ' follows the current culture's formatting.
            NewRow.TermDate = Tbl.Rows(i)("TERM_DATE").ToString()
            NewRow.Icon = Tbl.Rows(i)("ICON").ToString()

            Result.Rows.Add(NewRow)

        Next

        Return Result

    End Function

    ''' <summary>
    ''' Fetches one item by ITEM_ID and returns Nothing when none matches. It copies the same
    ''' columns as the list overload into a detached typed row.
    ''' </summary>
    Public Function SelectItem(ByVal ItemId As String) As PasswordManagerDataSet.ItemRow

        Dim Sql As New StringBuilder
        Dim Command As New SqlCeCommand
        Dim Tbl As New DataTable

        With Sql
            .Append("SELECT * ")
            .Append("FROM   ITEM ")
            .Append("WHERE  ITEM_ID = @ItemId ")
        End With
        Command.CommandText = Sql.ToString()
        ' The id string is bound as a Decimal, the same way the insert, update and delete methods
        ' bind it.
        Command.Parameters.Add("@ItemId", SqlDbType.Decimal).Value() = ParameterStringSet(ItemId, 9)

        Tbl = GetDataTable(Command)

        Dim Result As PasswordManagerDataSet.ItemRow = New PasswordManagerDataSet.ItemDataTable().NewRow()

        ' This check runs before any Rows(0) access, so an unknown id yields Nothing instead of an
        ' index error.
        If Tbl.Rows.Count() = 0 Then Return Nothing

        Result.ItemId = Tbl.Rows(0)("ITEM_ID").ToString()
        Result.CategoryId = Tbl.Rows(0)("CATEGORY_ID").ToString()
        Result.Title = Tbl.Rows(0)("TITLE").ToString()
        Result.KeyId = Tbl.Rows(0)("KEY_ID").ToString()
        Result.KeyPassword = Tbl.Rows(0)("KEY_PASSWORD").ToString()
        Result.Item1Label = Tbl.Rows(0)("ITEM1_LABEL").ToString()
        Result.Item1 = Tbl.Rows(0)("ITEM1").ToString()
        Result.Item2Label = Tbl.Rows(0)("ITEM2_LABEL").ToString()
        Result.Item2 = Tbl.Rows(0)("ITEM2").ToString()
        Result.Item3Label = Tbl.Rows(0)("ITEM3_LABEL").ToString()
        Result.Item3 = Tbl.Rows(0)("ITEM3").ToString()
        Result.Item4Label = Tbl.Rows(0)("ITEM4_LABEL").ToString()
        Result.Item4 = Tbl.Rows(0)("ITEM4").ToString()
        Result.Item5Label = Tbl.Rows(0)("ITEM5_LABEL").ToString()
        Result.Item5 = Tbl.Rows(0)("ITEM5").ToString()
        Result.Mail = Tbl.Rows(0)("MAIL").ToString()
        Result.Path = Tbl.Rows(0)("PATH").ToString()
        Result.TermDate = Tbl.Rows(0)("TERM_DATE").ToString()
        Result.Icon = Tbl.Rows(0)("ICON").ToString()


        Return Result

    End Function


    ''' <summary>
    ''' Returns the highest ITEM_ID, or 0 when ITEM is empty. For example, with ids 3 and 7 present,
    ''' MAX gives 7, which becomes "7" and then the integer 7.
    ''' </summary>
    Public Function SelectItemMaxId() As Integer
        Dim Tbl As New DataTable
        Dim Result As Integer

        Dim Sql As New StringBuilder()

        With Sql
            ' MAX without GROUP BY returns a single row even over an empty table, with MAXID set
            ' to NULL. The IsDBNull check below maps that case to 0.
            .Append("SELECT MAX(ITEM_ID) AS MAXID ")
            .Append("FROM   ITEM ")
        End With

        Tbl = GetDataTable(Sql.ToString())

        If Tbl.Rows.Count = 0 Then
            Result = 0
        Else

            If IsDBNull(Tbl.Rows(0)("MAXID")) = True Then
                Result = 0
            Else
                ' The value is converted through its string form. The text must therefore parse as
                ' an Integer, so a fractional or out-of-range MAXID would make Integer.Parse
                ' throw.
                Result = Integer.Parse(Tbl.Rows(0)("MAXID").ToString())
            End If
        End If


        Return Result
    End Function

    ''' <summary>
    ''' Works the same way as SelectItemMaxId but over CATEGORY.ID. An empty table gives 0, and IDs
    ''' 1, 4 and 9 give 9.
    ''' </summary>
    Public Function SelectCategoryMaxId() As Integer
        Dim Tbl As New DataTable
        Dim Result As Integer

        Dim Sql As New StringBuilder()

        With Sql
            .Append("SELECT MAX(ID) AS MAXID ")
            .Append("FROM   CATEGORY ")
        End With

        Tbl = GetDataTable(Sql.ToString())

        If Tbl.Rows.Count = 0 Then
            Result = 0
        Else

            If IsDBNull(Tbl.Rows(0)("MAXID")) = True Then
                Result = 0
            Else
                Result = Integer.Parse(Tbl.Rows(0)("MAXID").ToString())
            End If
        End If


        Return Result
    End Function

    ''' <summary>
    ''' Inserts one ITEM row with every column taken from the typed row. The ITEM_ID must already be
    ''' set, because nothing here assigns it.
    ''' </summary>
    Public Sub InsertItem(ByVal Row As PasswordManagerDataSet.ItemRow)
        Dim Sql As New StringBuilder

        Dim Command As New SqlCeCommand

        With Sql
            .Append("INSERT INTO ITEM(")

            .Append("    ITEM_ID")
            .Append("   ,CATEGORY_ID")
            .Append("   ,TITLE")
            .Append("   ,KEY_ID")
            .Append("   ,KEY_PASSWORD")
            .Append("   ,ITEM1_LABEL")
            .Append("   ,ITEM1")
            .Append("   ,ITEM2_LABEL")
            .Append("   ,ITEM2")
            .Append("   ,ITEM3_LABEL")
            .Append("   ,ITEM3")
            .Append("   ,ITEM4_LABEL")
            .Append("   ,ITEM4")
            .Append("   ,ITEM5_LABEL")
            .Append("   ,ITEM5")
            .Append("   ,MAIL")
            .Append("   ,PATH")
            .Append("   ,TERM_DATE")
            .Append("   ,ICON")
            .Append(" ) VALUES (")
            .Append("    @ItemId")
            .Append("   ,@CategoryId")
            .Append("   ,@Title")
            .Append("   ,@KeyId")
            .Append("   ,@KeyPassword")
            .Append("   ,@Item1Label")
            .Append("   ,@Item1")
            .Append("   ,@Item2Label")
            .Append("   ,@Item2")
            .Append("   ,@Item3Label")
            .Append("   ,@Item3")
            .Append("   ,@Item4Label")
            .Append("   ,@Item4")
            .Append("   ,@Item5Label")
            .Append("   ,@Item5")
            .Append("   ,@Mail")
            .Append("   ,@Path")
            .Append("   ,@TermDate")
            ' The placeholder for ICON is named @IconName. It must stay in step with the parameter
            ' name added for Row.Icon below, or the value will not bind.
            .Append("   ,@IconName")
            .Append(")")
        End With
        Command.CommandText = Sql.ToString()

        Command.Parameters.Add("@ItemId", SqlDbType.Decimal).Value() = ParameterStringSet(Row.ItemId, 9)

        ' CategoryId goes in as a Decimal, so the category id string must be numeric.
        Command.Parameters.Add("@CategoryId", SqlDbType.Decimal).Value() = ParameterStringSet(Row.CategoryId, 300)
        Command.Parameters.Add("@Title", SqlDbType.NVarChar).Value() = ParameterStringSet(Row.Title, 300)
        Command.Parameters.Add("@KeyId", SqlDbType.NVarChar).Value() = ParameterStringSet(Row.KeyId, 300)
        Command.Parameters.Add("@KeyPassword", SqlDbType.NVarChar).Value() = ParameterStringSet(Row.KeyPassword, 300)
        Command.Parameters.Add("@Item1Label", SqlDbType.NVarChar).Value() = ParameterStringSet(Row.Item1Label, 300)
        Command.Parameters.Add("@Item1", SqlDbType.NVarChar).Value() = ParameterStringSet(Row.Item1, 300)
        Command.Parameters.Add("@Item2Label", SqlDbType.NVarChar).Value() = ParameterStringSet(Row.Item2Label, 300)
        Command.Parameters.Add("@Item2", SqlDbType.NVarChar).Value() = ParameterStringSet(Row.Item2, 300)
        Command.Parameters.Add("@Item3Label", SqlDbType.NVarChar).Value() = ParameterStringSet(Row.Item3Label, 300)
        Command.Parameters.Add("@Item3", SqlDbType.NVarChar).Value() = ParameterStringSet(Row.Item3, 300)
        Command.Parameters.Add("@Item4Label", SqlDbType.NVarChar).Value() = ParameterStringSet(Row.Item4Label, 300)
        Command.Parameters.Add("@Item4", SqlDbType.NVarChar).Value() = ParameterStringSet(Row.Item4, 300)
        Command.Parameters.Add("@Item5Label", SqlDbType.NVarChar).Value() = ParameterStringSet(Row.Item5Label, 300)
        Command.Parameters.Add("@Item5", SqlDbType.NVarChar).Value() = ParameterStringSet(Row.Item5, 300)
        Command.Parameters.Add("@Mail", SqlDbType.NVarChar).Value() = ParameterStringSet(Row.Mail, 300)
        Command.Parameters.Add("@Path", SqlDbType.NVarChar).Value() = ParameterStringSet(Row.Path, 300)
        ' TermDate is the only DateTime parameter. It goes through ParameterDatetimeSet instead of
        ' the string helper.
        Command.Parameters.Add("@TermDate", SqlDbType.DateTime).Value() = ParameterDatetimeSet(Row.TermDate)
        Command.Parameters.Add("@IconName", SqlDbType.NVarChar).Value() = ParameterStringSet(Row.Icon, 100)

        ExecuteCommand(Command)

    End Sub

    ''' <summary>
    ''' Overwrites every ITEM column except ITEM_ID for the matching row. A row whose fields were
    ''' never filled will write those values over the stored ones.
    ''' </summary>
    Public Sub UpdateItem(ByVal Row As PasswordManagerDataSet.ItemRow)
        Dim Sql As New StringBuilder

        Dim Command As New SqlCeCommand

        With Sql
            .Append("UPDATE ITEM    SET ")
            .Append("    CATEGORY_ID    = @CategoryId ")
            .Append("   ,TITLE          = @Title ")
            .Append("   ,KEY_ID         = @KeyId ")
            .Append("   ,KEY_PASSWORD   = @KeyPassword ")
            .Append("   ,ITEM1_LABEL    = @Item1Label ")
            .Append("   ,ITEM1          = @Item1 ")
            .Append("   ,ITEM2_LABEL    = @Item2Label ")
            .Append("   ,ITEM2          = @Item2 ")
            .Append("   ,ITEM3_LABEL    = @Item3Label ")
            .Append("   ,ITEM3          = @Item3 ")
            .Append("   ,ITEM4_LABEL    = @Item4Label ")
            .Append("   ,ITEM4          = @Item4 ")
            .Append("   ,ITEM5_LABEL    = @Item5Label ")
            .Append("   ,ITEM5          = @Item5 ")
            .Append("   ,MAIL           = @Mail ")
            .Append("   ,PATH           = @Path ")
            .Append("   ,TERM_DATE      = @TermDate ")
            .Append("   ,ICON           = @Icon ")
            .Append("WHERE  ITEM_ID     = @ItemId ")
        End With
        Command.CommandText = Sql.ToString()

        ' ItemId is added first but used last in the WHERE clause. Each placeholder in the text
        ' has a parameter of the same name.
        Command.Parameters.Add("@ItemId", SqlDbType.Decimal).Value() = ParameterStringSet(Row.ItemId, 9)

        Command.Parameters.Add("@CategoryId", SqlDbType.Decimal).Value() = ParameterStringSet(Row.CategoryId, 300)
        Command.Parameters.Add("@Title", SqlDbType.NVarChar).Value() = ParameterStringSet(Row.Title, 300)
        Command.Parameters.Add("@KeyId", SqlDbType.NVarChar).Value() = ParameterStringSet(Row.KeyId, 300)
        Command.Parameters.Add("@KeyPassword", SqlDbType.NVarChar).Value() = ParameterStringSet(Row.KeyPassword, 300)
        Command.Parameters.Add("@Item1Label", SqlDbType.NVarChar).Value() = ParameterStringSet(Row.Item1Label, 300)
        Command.Parameters.Add("@Item1", SqlDbType.NVarChar).Value() = ParameterStringSet(Row.Item1, 300)
        Command.Parameters.Add("@Item2Label", SqlDbType.NVarChar).Value() = ParameterStringSet(Row.Item2Label, 300)
        Command.Parameters.Add("@Item2", SqlDbType.NVarChar).Value() = ParameterStringSet(Row.Item2, 300)
        Command.Parameters.Add("@Item3Label", SqlDbType.NVarChar).Value() = ParameterStringSet(Row.Item3Label, 300)
        Command.Parameters.Add("@Item3", SqlDbType.NVarChar).Value() = ParameterStringSet(Row.Item3, 300)
        Command.Parameters.Add("@Item4Label", SqlDbType.NVarChar).Value() = ParameterStringSet(Row.Item4Label, 300)
        Command.Parameters.Add("@Item4", SqlDbType.NVarChar).Value() = ParameterStringSet(Row.Item4, 300)
        Command.Parameters.Add("@Item5Label", SqlDbType.NVarChar).Value() = ParameterStringSet(Row.Item5Label, 300)
        Command.Parameters.Add("@Item5", SqlDbType.NVarChar).Value() = ParameterStringSet(Row.Item5, 300)
        Command.Parameters.Add("@Mail", SqlDbType.NVarChar).Value() = ParameterStringSet(Row.Mail, 300)
        Command.Parameters.Add("@Path", SqlDbType.NVarChar).Value() = ParameterStringSet(Row.Path, 300)
        Command.Parameters.Add("@TermDate", SqlDbType.DateTime).Value() = ParameterDatetimeSet(Row.TermDate)
        Command.Parameters.Add("@Icon", SqlDbType.NVarChar).Value() = ParameterStringSet(Row.Icon, 100)

        ExecuteCommand(Command)

    End Sub

    ''' <summary>
    ''' Deletes only the ITEM row. Any ITEM_IMAGE row with the same ITEM_ID remains until
    ''' DeleteItemImage is called for it.
    ''' </summary>
    Public Sub DeleteItem(ByVal ItemId As String)
        Dim Sql As New StringBuilder

        Dim Command As New SqlCeCommand

        With Sql
            .Append("DELETE ITEM ")
            .Append("WHERE  ITEM_ID  = @ItemId ")
        End With
        Command.CommandText = Sql.ToString()
        Command.Parameters.Add("@ItemId", SqlDbType.Decimal).Value() = ParameterStringSet(ItemId, 9)

        ExecuteCommand(Command)

    End Sub

    ''' <summary>
    ''' Removes the image stored under this ITEM_ID and leaves the ITEM row itself in place.
    ''' </summary>
    Public Sub DeleteItemImage(ByVal ItemId As String)
        Dim Sql As New StringBuilder

        Dim Command As New SqlCeCommand

        With Sql
            .Append("DELETE ITEM_IMAGE ")
            .Append("WHERE  ITEM_ID  = @ItemId ")
        End With
        Command.CommandText = Sql.ToString()
        Command.Parameters.Add("@ItemId", SqlDbType.Decimal).Value() = ParameterStringSet(ItemId, 9)

        ExecuteCommand(Command)

    End Sub

    ''' <summary>
    ''' Without a WHERE clause, this statement removes every ITEM row. ITEM_IMAGE and CATEGORY are
    ''' cleared by their own methods.
    ''' </summary>
    Public Sub DeleteAllItem()
        Dim Sql As New StringBuilder

        Dim Command As New SqlCeCommand

        With Sql
            .Append("DELETE ITEM ")
        End With
        Command.CommandText = Sql.ToString()

        ExecuteCommand(Command)

    End Sub

    ''' <summary>
    ''' Removes every CATEGORY row, whatever items still refer to those categories.
    ''' </summary>
    Public Sub DeleteAllCategory()
        Dim Sql As New StringBuilder

        Dim Command As New SqlCeCommand

        With Sql
            .Append("DELETE CATEGORY ")
        End With
        Command.CommandText = Sql.ToString()

        ExecuteCommand(Command)

    End Sub

    ''' <summary>
    ''' Removes every stored image. It is separate from DeleteAllItem, so clearing all data needs
    ''' all three DeleteAll calls.
    ''' </summary>
    Public Sub DeleteAllItemImage()
        Dim Sql As New StringBuilder

        Dim Command As New SqlCeCommand

        With Sql
            .Append("DELETE ITEM_IMAGE ")
        End With
        Command.CommandText = Sql.ToString()

        ExecuteCommand(Command)

    End Sub

#End Region

End Class
