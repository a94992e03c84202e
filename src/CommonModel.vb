' Reads and deletes rows of the ITEM and ITEM_IMAGE tables through the data access object held by
' ModelBaseClass, and passes on a database password change. Each select builds parameterized SQL
' in a StringBuilder, runs it with GetDataTable, and copies every column of each result row as
' text into a new typed ItemDataTable, so database NULLs arrive as empty strings. Parameter values
' go through ParameterStringSet first, which turns empty input into NULL and can cut it to a
' maximum length. The category delete has to remove images before items, because it finds the
' images through the items.
Imports System.Data.SqlServerCe
Imports System.Text
Public Class CommonModel
    Inherits ModelBaseClass

    Sub New(ByVal DataAccessObject As SqlServerCeDataAccessClass)
        MyBase.New(DataAccessObject)
    End Sub

    ''' <summary>
    ''' The caller gives the new password first, but the base method takes the old one first, so the
    ''' arguments swap places here.
    ''' </summary>
    Public Sub PasswordChange(ByVal NewPassword As String, ByVal OldPassword As String)
        MyBase.ExecutePasswordChange(CommonClass.DatabaseFile, OldPassword, NewPassword)
    End Sub

    ''' <summary>
    ''' Returns the items of one category sorted by title, or an empty table when nothing matches.
    ''' </summary>
    Public Function SelectItemList(ByVal CategoryId As String) As PasswordManagerDataSet.ItemDataTable
        Dim ItemDataTable As New PasswordManagerDataSet.ItemDataTable

        Dim sb As New StringBuilder
        Dim Command As New SqlCeCommand

        With sb
            .Append("SELECT * ")
            .Append("FROM   ITEM ")
            .Append("WHERE  CATEGORY_ID =   @CategoryId ")
            .Append("ORDER BY TITLE")
        End With

        Command.CommandText = sb.ToString
        ' The id is cut to at most 9 characters, so "1234567890" is sent as "123456789". An empty
        ' or Nothing id becomes NULL, and CATEGORY_ID = NULL matches no row, so the result is then
        ' empty.
        Command.Parameters.Add("@CategoryId", SqlDbType.Decimal).Value = ParameterStringSet(CategoryId, 9)

        ' Every value is copied with ToString, so a NULL column yields an empty string and
        ' TERM_DATE becomes text formatted by the current culture.
        With MyBase.GetDataTable(Command)
            For I As Integer = 0 To .Rows.Count - 1 Step 1
                Dim row As PasswordManagerDataSet.ItemRow
                row = CType(ItemDataTable.NewRow, PasswordManagerDataSet.ItemRow)

                row.ItemId = .Rows(I)("ITEM_ID").ToString
                row.CategoryId = .Rows(I)("CATEGORY_ID").ToString
                row.Title = .Rows(I)("TITLE").ToString
                row.KeyId = .Rows(I)("KEY_ID").ToString
                row.KeyPassword = .Rows(I)("KEY_PASSWORD").ToString
                row.Item1Label = .Rows(I)("ITEM1_LABEL").ToString
                row.Item1 = .Rows(I)("ITEM1").ToString
                row.Item2Label = .Rows(I)("ITEM2_LABEL").ToString
                row.Item2 = .Rows(I)("ITEM2").ToString
                row.Item3Label = .Rows(I)("ITEM3_LABEL").ToString
                row.Item3 = .Rows(I)("ITEM3").ToString
                row.Item4Label = .Rows(I)("ITEM4_LABEL").ToString
                row.Item4 = .Rows(I)("ITEM4").ToString
                row.Item5Label = .Rows(I)("ITEM5_LABEL").ToString
                row.Item5 = .Rows(I)("ITEM5").ToString
                row.Mail = .Rows(I)("MAIL").ToString
                row.Path = .Rows(I)("PATH").ToString
                row.TermDate = .Rows(I)("TERM_DATE").ToString
                row.Icon = .Rows(I)("ICON").ToString

                ItemDataTable.Rows.Add(row)
            Next I
        End With

        Return ItemDataTable

    End Function

    ''' <summary>
    ''' Deletes every item of a category together with the images of those items.
    ''' </summary>
    Public Sub DeleteItemCategoryKey(ByVal CategoryId As String)
        Dim sb As New StringBuilder
        Dim Command As New SqlCeCommand

        With sb
            ' Images go first: the subquery finds them through ITEM rows with the category, so
            ' deleting the items first would leave their images unreachable by this statement.
            .Append("DELETE ITEM_IMAGE ")
            .Append("WHERE  ITEM_ID IN (")
            .Append("   SELECT ITEM_ID ")
            .Append("   FROM   ITEM ")
            .Append("   WHERE  CATEGORY_ID  = @CategoryId ")
            .Append("   )")
        End With

        Command.CommandText = sb.ToString
        Command.Parameters.Add("@CategoryId", SqlDbType.Decimal).Value = ParameterStringSet(CategoryId, 9)

        MyBase.ExecuteCommand(Command)

        ' The same command object is reused for the second statement, so the old text and
        ' parameter are cleared before the parameter is added again.
        sb.Clear()
        Command.Parameters.Clear()

        With sb
            .Append("DELETE ITEM ")
            .Append("WHERE  CATEGORY_ID  = @CategoryId ")
        End With

        Command.CommandText = sb.ToString
        Command.Parameters.Add("@CategoryId", SqlDbType.Decimal).Value = ParameterStringSet(CategoryId, 9)

        MyBase.ExecuteCommand(Command)
    End Sub


    ''' <summary>
    ''' Returns items whose TERM_DATE is on or before the given date. Rows with a NULL TERM_DATE
    ''' never compare true and are left out.
    ''' </summary>
    Public Function SelectTermItemList(ByVal TermDate As Date) As PasswordManagerDataSet.ItemDataTable
        Dim ItemDataTable As New PasswordManagerDataSet.ItemDataTable

        Dim sb As New StringBuilder
        Dim Command As New SqlCeCommand

        With sb
            .Append("SELECT * ")
            .Append("FROM   ITEM ")
            .Append("WHERE  TERM_DATE <= @TermDate ")
            ' ITEM_ID is the last sort key, so items with the same date and title keep a fixed
            ' order.
            .Append("ORDER BY TERM_DATE , TITLE , ITEM_ID ")
        End With

        Command.CommandText = sb.ToString
        Command.Parameters.Add("@TermDate", SqlDbType.DateTime).Value = TermDate

        With MyBase.GetDataTable(Command)
            For I As Integer = 0 To .Rows.Count - 1 Step 1
                Dim row As PasswordManagerDataSet.ItemRow
                row = CType(ItemDataTable.NewRow, PasswordManagerDataSet.ItemRow)

                row.ItemId = .Rows(I)("ITEM_ID").ToString
                row.CategoryId = .Rows(I)("CATEGORY_ID").ToString
                row.Title = .Rows(I)("TITLE").ToString
                row.KeyId = .Rows(I)("KEY_ID").ToString
                row.KeyPassword = .Rows(I)("KEY_PASSWORD").ToString
                row.Item1Label = .Rows(I)("ITEM1_LABEL").ToString
                row.Item1 = .Rows(I)("ITEM1").ToString
                row.Item2Label = .Rows(I)("ITEM2_LABEL").ToString
                row.Item2 = .Rows(I)("ITEM2").ToString
                row.Item3Label = .Rows(I)("ITEM3_LABEL").ToString
                row.Item3 = .Rows(I)("ITEM3").ToString
                row.Item4Label = .Rows(I)("ITEM4_LABEL").ToString
                row.Item4 = .Rows(I)("ITEM4").ToString
                row.Item5Label = .Rows(I)("ITEM5_LABEL").ToString
                row.Item5 = .Rows(I)("ITEM5").ToString
                row.Mail = .Rows(I)("MAIL").ToString
                row.Path = .Rows(I)("PATH").ToString
                row.TermDate = .Rows(I)("TERM_DATE").ToString
                row.Icon = .Rows(I)("ICON").ToString

                ItemDataTable.Rows.Add(row)
            Next I
        End With

        Return ItemDataTable

    End Function

    ''' <summary>
    ''' Counts the same rows that SelectTermItemList returns for the same date.
    ''' </summary>
    Public Function SelectTermItemCount(ByVal TermDate As DateTime) As Integer

        Dim sb As New StringBuilder
        Dim Command As New SqlCeCommand

        With sb
            .Append("SELECT COUNT(*) AS ITEM_COUNT ")
            .Append("FROM   ITEM ")
            .Append("WHERE  TERM_DATE <= @TermDate ")
        End With

        Command.CommandText = sb.ToString
        Command.Parameters.Add("@TermDate", SqlDbType.DateTime).Value = TermDate

        With MyBase.GetDataTable(Command)
            ' COUNT(*) always yields exactly one row, even over an empty table, so Rows(0) exists.
            Return CInt(.Rows(0)("ITEM_COUNT"))
        End With

    End Function

    Public Function SelectSearchItemList(ByVal SearchKey As String) As PasswordManagerDataSet.ItemDataTable
        Dim ItemDataTable As New PasswordManagerDataSet.ItemDataTable

        Dim sb As New StringBuilder
        Dim Command As New SqlCeCommand

        ' The key is wrapped in % to match anywhere. An empty or Nothing key gives "%%", which
        ' matches every item, and any % or _ typed by the user also act as wildcards.
        Dim SearchKeyWord As String = "%" & SearchKey & "%"

        With sb
            .Append("SELECT * ")
            .Append("FROM   ITEM ")
            ' The searchable columns are joined into one string; each CASE turns NULL into ''
            ' because adding NULL would make the whole string NULL and hide the row. KEY_PASSWORD,
            ' ICON and TERM_DATE are not searched. Since the fields are joined without a
            ' separator, a key can match across two of them: TITLE "ab" and KEY_ID "cd" match the
            ' key "bc".
            .Append("WHERE  CASE WHEN TITLE         IS NULL THEN '' ELSE TITLE          END + ")
            .Append("       CASE WHEN KEY_ID        IS NULL THEN '' ELSE KEY_ID         END + ")
            .Append("       CASE WHEN ITEM1_LABEL   IS NULL THEN '' ELSE ITEM1_LABEL    END + ")
            .Append("       CASE WHEN ITEM1         IS NULL THEN '' ELSE ITEM1          END + ")
            .Append("       CASE WHEN ITEM2_LABEL   IS NULL THEN '' ELSE ITEM2_LABEL    END + ")
            .Append("       CASE WHEN ITEM2         IS NULL THEN '' ELSE ITEM2          END + ")
            .Append("       CASE WHEN ITEM3_LABEL   IS NULL THEN '' ELSE ITEM3_LABEL    END + ")
            .Append("       CASE WHEN ITEM3         IS NULL THEN '' ELSE ITEM3          END + ")
            .Append("       CASE WHEN ITEM4_LABEL   IS NULL THEN '' ELSE ITEM4_LABEL    END + ")
            .Append("       CASE WHEN ITEM4         IS NULL THEN '' ELSE ITEM4          END + ")
            .Append("       CASE WHEN ITEM5_LABEL   IS NULL THEN '' ELSE ITEM5_LABEL    END + ")
            .Append("       CASE WHEN ITEM5         IS NULL THEN '' ELSE ITEM5          END + ")
            .Append("       CASE WHEN MAIL          IS NULL THEN '' ELSE MAIL           END + ")
            .Append("       CASE WHEN PATH          IS NULL THEN '' ELSE PATH           END ")
            .Append("       LIKE    @SearchKey ")
            .Append("ORDER BY TITLE , ITEM_ID ")

        End With

        Command.CommandText = sb.ToString
        ' No length is given here, so the pattern is passed uncut.
        Command.Parameters.Add("@SearchKey", SqlDbType.NVarChar).Value = ParameterStringSet(SearchKeyWord)

        With MyBase.GetDataTable(Command)
            For I As Integer = 0 To .Rows.Count - 1 Step 1
                Dim row As PasswordManagerDataSet.ItemRow
                row = CType(ItemDataTable.NewRow, PasswordManagerDataSet.ItemRow)

                row.ItemId = .Rows(I)("ITEM_ID").ToString
                row.CategoryId = .Rows(I)("CATEGORY_ID").ToString
                row.Title = .Rows(I)("TITLE").ToString
                row.KeyId = .Rows(I)("KEY_ID").ToString
                row.KeyPassword = .Rows(I)("KEY_PASSWORD").ToString
                row.Item1Label = .Rows(I)("ITEM1_LABEL").ToString
                row.Item1 = .Rows(I)("ITEM1").ToString
                row.Item2Label = .Rows(I)("ITEM2_LABEL").ToString
                row.Item2 = .Rows(I)("ITEM2").ToString
                row.Item3Label = .Rows(I)("ITEM3_LABEL").ToString
                row.Item3 = .Rows(I)("ITEM3").ToString
                row.Item4Label = .Rows(I)("ITEM4_LABEL").ToString
                row.Item4 = .Rows(I)("ITEM4").ToString
                row.Item5Label = .Rows(I)("ITEM5_LABEL").ToString
                row.Item5 = .Rows(I)("ITEM5").ToString
                row.Mail = .Rows(I)("MAIL").ToString
                row.Path = .Rows(I)("PATH").ToString
                row.TermDate = .Rows(I)("TERM_DATE").ToString
                row.Icon = .Rows(I)("ICON").ToString

                ItemDataTable.Rows.Add(row)
            Next I
        End With

        Return ItemDataTable

    End Function

End Class
