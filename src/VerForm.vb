''' <summary>
''' An about dialog that shows the product version read from the running executable's file version
''' resource, closes on its button, and opens a web page in the default browser for each of its
''' three link labels.
''' </summary>
Public Class VerForm

    Private Sub VerForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim FileInfo As System.Diagnostics.FileVersionInfo
        ' The version is read from the assembly file on disk, so it reflects that file's embedded
        ' version resource.
        FileInfo = System.Diagnostics.FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly().Location)
        VersionLabelControl.Text = String.Format("{0}.{1}.{2}", FileInfo.ProductMajorPart, FileInfo.ProductMinorPart, FileInfo.ProductBuildPart)   '文字列を代入
    End Sub

    Private Sub CloseSimpleButton_Click(sender As Object, e As EventArgs) Handles CloseSimpleButton.Click
        Me.Close()
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Passing a URL to Process.Start opens it in the user's default browser.
        Process.Start("http://icons.example")
    End Sub

    Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        Process.Start("http://creativecommons.org/licenses/by/3.0/deed.ja")
    End Sub

    Private Sub LinkLabel3_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        Process.Start("http://www.vendor.example")
    End Sub

End Class
