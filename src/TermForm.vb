' Loads the term alert item list through MainControlClass when the form opens and fills the image
' list box with one entry per row. Each entry takes its icon by key from the form's image
' collection. Choosing an entry hands that row's category and item ids to the owning main form.
' The list box index and the cached row index must stay aligned.
Imports DevExpress.Utils
Imports System.Data.SqlServerCe

Public Class TermForm

    Dim ItemDataTable As New PasswordManagerDataSet.ItemDataTable

    Public Property ImageCollection As ImageCollection

        Get
            Return ItemImageCollection
        End Get
        Set(value As ImageCollection)
            ItemImageCollection = value
            ItemListImageListBoxControl.ImageList = value
        End Set

    End Property
    Private Sub TermAlertItem()

        Dim myDs As DataSet
        Dim [myClass] As New MainControlClass
        ItemListImageListBoxControl.Items.Clear()
        Try
            myDs = [myClass].GetTermAlertItemList
            ItemDataTable = myDs.Tables("Item")
        Catch ex As Exception
            MessageBox.Show(String.Format(CommonMassage.UpdateError, ex.Message, ex.StackTrace), My.Application.Info.ProductName, MessageBoxButtons.OK)
        Finally
            [myClass].Dispose()
            [myClass] = Nothing
        End Try
        For cnt As Integer = 0 To ItemDataTable.Rows.Count - 1
            Dim myRow As PasswordManagerDataSet.ItemRow = CType(ItemDataTable.Rows(cnt), PasswordManagerDataSet.ItemRow)
            ' IndexOf gives -1 for an icon key that is not in the collection.
            ItemListImageListBoxControl.Items.Add(String.Format("{0} - {1}", CType(myRow.TermDate, DateTime).ToString("yyyy/MM/dd"), myRow.Title), ItemImageCollection.Images.Keys.IndexOf(myRow.Icon))
        Next


    End Sub

    Private Sub TermForm_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        TermAlertItem()

    End Sub

    Private Sub OkSimpleButton_Click(sender As System.Object, e As System.EventArgs) Handles OkSimpleButton.Click

        Me.Close()

    End Sub

    Private Sub ItemListImageListBoxControl_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ItemListImageListBoxControl.SelectedIndexChanged
        ' The index is -1 when nothing is selected, for example after Items.Clear.
        If ItemListImageListBoxControl.SelectedIndex = -1 Then
            Return
        End If
        Dim myRow As PasswordManagerDataSet.ItemRow = CType(ItemDataTable.Rows(ItemListImageListBoxControl.SelectedIndex), PasswordManagerDataSet.ItemRow)
        ' This cast assumes the form was shown with a MainForm as its Owner. With no owner, or
        ' another form type as owner, it fails.
        CType(Me.Owner, CsWinFormsBlackApp.MainForm).ItemSelect(myRow.CategoryId, myRow.ItemId)


    End Sub
End Class
