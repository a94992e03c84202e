''' <summary>
''' パスワード管理のデータセット（項目、カテゴリ、項目の画像）
''' </summary>
Public Class PasswordManagerDataSet
    Inherits DataSet

    ''' <summary>
    ''' The Item table stores every column as a string, including the ids and TermDate. Because of
    ''' the two overrides below, NewRow on this table returns an ItemRow.
    ''' </summary>
    Public Class ItemDataTable
        Inherits DataTable

        Public Sub New()
            MyBase.New("Item")
            ' The column names here must match the names that the ItemRow properties index by. A
            ' name that differs would throw at run time, not at compile time.
            Columns.Add("ItemId", GetType(String))
            Columns.Add("CategoryId", GetType(String))
            Columns.Add("Title", GetType(String))
            Columns.Add("KeyId", GetType(String))
            Columns.Add("KeyPassword", GetType(String))
            Columns.Add("Item1Label", GetType(String))
            Columns.Add("Item1", GetType(String))
            Columns.Add("Item2Label", GetType(String))
            Columns.Add("Item2", GetType(String))
            Columns.Add("Item3Label", GetType(String))
            Columns.Add("Item3", GetType(String))
            Columns.Add("Item4Label", GetType(String))
            Columns.Add("Item4", GetType(String))
            Columns.Add("Item5Label", GetType(String))
            Columns.Add("Item5", GetType(String))
            Columns.Add("Mail", GetType(String))
            Columns.Add("Path", GetType(String))
            Columns.Add("TermDate", GetType(String))
            Columns.Add("Icon", GetType(String))
        End Sub

        ''' <summary>
        ''' Overriding NewRowFromBuilder makes NewRow create ItemRow instances. This is what lets
        ''' callers cast NewRow() results and this table's rows to ItemRow.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New ItemRow(builder)
        End Function

        ''' <summary>
        ''' GetRowType tells DataTable which row class it creates, matching NewRowFromBuilder.
        ''' </summary>
        Protected Overrides Function GetRowType() As Type
            Return GetType(ItemRow)
        End Function
    End Class

    ''' <summary>
    ''' ItemRow gives typed access to an Item row. Every string getter uses ToString, so a DBNull
    ''' column, as in a fresh NewRow, reads as an empty string instead of throwing.
    ''' </summary>
    Public Class ItemRow
        Inherits DataRow

        ''' <summary>
        ''' The constructor is Friend, so rows come from the table's NewRowFromBuilder, which
        ''' supplies the builder.
        ''' </summary>
        Friend Sub New(ByVal builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub

        ''' <summary>
        ''' An empty ItemId marks an item that has not been saved yet, and MainControlClass.SetItem
        ''' inserts in that case.
        ''' </summary>
        Public Property ItemId() As String
            Get
                Return Me("ItemId").ToString()
            End Get
            Set(ByVal value As String)
                Me("ItemId") = value
            End Set
        End Property

        ''' <summary>
        ''' CategoryId holds the category's Id as text, in the same string form as CategoryRow.Id.
        ''' </summary>
        Public Property CategoryId() As String
            Get
                Return Me("CategoryId").ToString()
            End Get
            Set(ByVal value As String)
                Me("CategoryId") = value
            End Set
        End Property

        Public Property Title() As String
            Get
                Return Me("Title").ToString()
            End Get
            Set(ByVal value As String)
                Me("Title") = value
            End Set
        End Property

        Public Property KeyId() As String
            Get
                Return Me("KeyId").ToString()
            End Get
            Set(ByVal value As String)
                Me("KeyId") = value
            End Set
        End Property

        ''' <summary>
        ''' MainForm fills KeyPassword from the key password box, whose masking is controlled by
        ''' CommonClass.PasswordMask.
        ''' </summary>
        Public Property KeyPassword() As String
            Get
                Return Me("KeyPassword").ToString()
            End Get
            Set(ByVal value As String)
                Me("KeyPassword") = value
            End Set
        End Property

        ''' <summary>
        ''' Item1 to Item5 are free fields, each paired with a label the user chooses. MainForm
        ''' copies all ten to and from the detail boxes in pairs.
        ''' </summary>
        Public Property Item1Label() As String
            Get
                Return Me("Item1Label").ToString()
            End Get
            Set(ByVal value As String)
                Me("Item1Label") = value
            End Set
        End Property

        Public Property Item1() As String
            Get
                Return Me("Item1").ToString()
            End Get
            Set(ByVal value As String)
                Me("Item1") = value
            End Set
        End Property

        Public Property Item2Label() As String
            Get
                Return Me("Item2Label").ToString()
            End Get
            Set(ByVal value As String)
                Me("Item2Label") = value
            End Set
        End Property

        Public Property Item2() As String
            Get
                Return Me("Item2").ToString()
            End Get
            Set(ByVal value As String)
                Me("Item2") = value
            End Set
        End Property

        Public Property Item3Label() As String
            Get
                Return Me("Item3Label").ToString()
            End Get
            Set(ByVal value As String)
                Me("Item3Label") = value
            End Set
        End Property

        Public Property Item3() As String
            Get
                Return Me("Item3").ToString()
            End Get
            Set(ByVal value As String)
                Me("Item3") = value
            End Set
        End Property

        Public Property Item4Label() As String
            Get
                Return Me("Item4Label").ToString()
            End Get
            Set(ByVal value As String)
                Me("Item4Label") = value
            End Set
        End Property

        Public Property Item4() As String
            Get
                Return Me("Item4").ToString()
            End Get
            Set(ByVal value As String)
                Me("Item4") = value
            End Set
        End Property

        Public Property Item5Label() As String
            Get
                Return Me("Item5Label").ToString()
            End Get
            Set(ByVal value As String)
                Me("Item5Label") = value
            End Set
        End Property

        Public Property Item5() As String
            Get
                Return Me("Item5").ToString()
            End Get
            Set(ByVal value As String)
                Me("Item5") = value
            End Set
        End Property

        Public Property Mail() As String
            Get
                Return Me("Mail").ToString()
            End Get
            Set(ByVal value As String)
                Me("Mail") = value
            End Set
        End Property

        Public Property Path() As String
            Get
                Return Me("Path").ToString()
            End Get
            Set(ByVal value As String)
                Me("Path") = value
            End Set
        End Property

        ''' <summary>
        ''' An empty TermDate means no term. Otherwise it holds a date string in the yyyy/MM/dd form
        ''' written by MainForm, which is parsed back with CDate.
        ''' </summary>
        Public Property TermDate() As String
            Get
                Return Me("TermDate").ToString()
            End Get
            Set(ByVal value As String)
                Me("TermDate") = value
            End Set
        End Property

        ''' <summary>
        ''' Icon is a key into the form's image collection, not an index. An unknown or empty key
        ''' gives index -1 in MainForm.
        ''' </summary>
        Public Property Icon() As String
            Get
                Return Me("Icon").ToString()
            End Get
            Set(ByVal value As String)
                Me("Icon") = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' The Category table also stores its columns as strings. MainControlClass.SetCategory treats
    ''' the Id "0" as new and replaces it with the largest id plus one.
    ''' </summary>
    Public Class CategoryDataTable
        Inherits DataTable

        Public Sub New()
            MyBase.New("Category")
            Columns.Add("Id", GetType(String))
            Columns.Add("CategoryName", GetType(String))
            Columns.Add("Icon", GetType(String))
        End Sub

        ''' <summary>
        ''' As in ItemDataTable, this override makes NewRow and the table's rows come back as
        ''' CategoryRow.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New CategoryRow(builder)
        End Function

        ''' <summary>
        ''' GetRowType matches NewRowFromBuilder so that DataTable creates CategoryRow rows.
        ''' </summary>
        Protected Overrides Function GetRowType() As Type
            Return GetType(CategoryRow)
        End Function
    End Class

    Public Class CategoryRow
        Inherits DataRow

        Friend Sub New(ByVal builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub

        ''' <summary>
        ''' Id holds numeric text, because SetCategory returns it through Integer.Parse.
        ''' </summary>
        Public Property Id() As String
            Get
                Return Me("Id").ToString()
            End Get
            Set(ByVal value As String)
                Me("Id") = value
            End Set
        End Property

        ''' <summary>
        ''' A DBNull name reads as empty text, the same as in the other string getters.
        ''' </summary>
        Public Property CategoryName() As String
            Get
                Return Me("CategoryName").ToString()
            End Get
            Set(ByVal value As String)
                Me("CategoryName") = value
            End Set
        End Property

        ''' <summary>
        ''' Icon uses the same image-collection key as ItemRow.Icon, and MainForm looks it up with
        ''' IndexOf.
        ''' </summary>
        Public Property Icon() As String
            Get
                Return Me("Icon").ToString()
            End Get
            Set(ByVal value As String)
                Me("Icon") = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' The ItemImage table is keyed by ItemId and holds the raw file bytes in ImageData.
    ''' SetItemImage updates the row when the item already has one.
    ''' </summary>
    Public Class ItemImageDataTable
        Inherits DataTable

        Public Sub New()
            MyBase.New("ItemImage")
            Columns.Add("ItemId", GetType(String))
            Columns.Add("ImageName", GetType(String))
            ' The Byte() column holds the file contents unchanged, and MainForm decodes them with
            ' Image.FromStream.
            Columns.Add("ImageData", GetType(Byte()))
        End Sub

        ''' <summary>
        ''' This override makes NewRow return ItemImageRow, which MainForm.SetImage casts to.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New ItemImageRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(ItemImageRow)
        End Function
    End Class

    ''' <summary>
    ''' ItemImageRow gives typed access to an image row. Its two string getters turn DBNull into
    ''' empty text.
    ''' </summary>
    Public Class ItemImageRow
        Inherits DataRow

        Friend Sub New(ByVal builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub

        ''' <summary>
        ''' ItemId links the image to its item and is the key used for select, update and delete.
        ''' </summary>
        Public Property ItemId() As String
            Get
                Return Me("ItemId").ToString()
            End Get
            Set(ByVal value As String)
                Me("ItemId") = value
            End Set
        End Property

        ''' <summary>
        ''' ImageName holds the file name only, without its folder, as set by MainForm.SetImage.
        ''' </summary>
        Public Property ImageName() As String
            Get
                Return Me("ImageName").ToString()
            End Get
            Set(ByVal value As String)
                Me("ImageName") = value
            End Set
        End Property

        Public Property ImageData() As Byte()
            Get
                ' Unlike the string getters, this getter turns DBNull into Nothing, because a
                ' DBNull cannot be returned as Byte(). MainForm checks the row, not the bytes, for
                ' Nothing.
                Return If(IsNull("ImageData"), Nothing, Me("ImageData"))
            End Get
            Set(ByVal value As Byte())
                ' Assigning Nothing to a DataRow column stores DBNull, which the getter above then
                ' reads back as Nothing.
                Me("ImageData") = value
            End Set
        End Property
    End Class
End Class
