Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Test data: each test works on a fresh copy of the bundled database, opened as the program opens it
''' after a login with no password.
''' </summary>
Public Module TestData

    ''' <summary>
    ''' Copies the bundled database from the test binaries' folder to a GUID-named temp file and
    ''' points the CommonClass statics the program reads at it. It also resets the password, mask
    ''' and resident mode. The assembly disables parallel runs because every test shares these
    ''' statics.
    ''' </summary>
    Public Function NewDataFile() As String
        Dim file As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".sdf")
        IO.File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, CommonClass.DataBaseDefaultFileName), file)
        CommonClass.DatabaseFile = file
        CommonClass.DatabaseFileName = Path.GetFileName(file)
        CommonClass.DatabasePassword = String.Empty
        CommonClass.PasswordMask = True
        CommonClass.Resident = False
        Return file
    End Function

    ''' <summary>Calls a form's own (private) handler or method.</summary>
    Public Function Invoke(ByVal target As Object, ByVal name As String, ParamArray args() As Object) As Object
        ' Finds an instance method by name, public or not, and calls it with args. A name that is
        ' not found makes GetMethod return Nothing, so the call throws NullReferenceException.
        Return target.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).Invoke(target, args)
    End Function

    Public Function AddCategory(ByVal name As String, Optional ByVal icon As String = "Key") As String
        Dim row As PasswordManagerDataSet.CategoryRow = New PasswordManagerDataSet.CategoryDataTable().NewRow()
        ' ID "0" marks a new category. SetCategory assigns the next ID, which is returned as a
        ' string for use as a category key.
        row.Id = "0"
        row.CategoryName = name
        row.Icon = icon
        Using control As New MainControlClass
            Return control.SetCategory(row).ToString()
        End Using
    End Function

    Public Function NewItem(ByVal categoryId As String, ByVal title As String) As PasswordManagerDataSet.ItemRow
        Dim row As PasswordManagerDataSet.ItemRow = New PasswordManagerDataSet.ItemDataTable().NewRow()
        ' An empty ItemId marks a new item. AddItem returns the ID that SetItem assigns.
        row.ItemId = String.Empty
        row.CategoryId = categoryId
        row.Title = title
        row.Icon = "Web"
        Return row
    End Function

    Public Function AddItem(ByVal categoryId As String, ByVal title As String, Optional ByVal termDate As String = "", Optional ByVal mail As String = "") As String
        Dim row = NewItem(categoryId, title)
        ' Empty strings mean no term date and no mail; the term tests show that an empty date is
        ' never due.
        row.TermDate = termDate
        row.Mail = mail
        Using control As New MainControlClass
            Return control.SetItem(row)
        End Using
    End Function

    Public Sub AddImage(ByVal itemId As String, ByVal name As String, ByVal data As Byte())
        Dim row As PasswordManagerDataSet.ItemImageRow = New PasswordManagerDataSet.ItemImageDataTable().NewRow()
        row.ItemId = itemId
        row.ImageName = name
        row.ImageData = data
        ' Each helper opens its own MainControlClass and disposes it at once, so every write goes
        ' through the program's own path on the current DatabaseFile.
        Using control As New MainControlClass
            control.SetItemImage(row)
        End Using
    End Sub

    ''' <summary>Runs one SQL count on the data file, outside the program.</summary>
    Public Function Count(ByVal sql As String) As Integer
        ' Opens a separate connection with the current DatabasePassword, so counts still work
        ' after a password change. The result is the first column of the first row.
        Dim dao As New SqlServerCeDataAccessClass
        dao.OpenConnection(CommonClass.DatabaseFile, CommonClass.DatabasePassword)
        Try
            Return CInt(dao.GetDataTable(sql).Rows(0)(0))
        Finally
            dao.CloseConnection()
        End Try
    End Function
End Module
