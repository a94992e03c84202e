Imports IxvaTix.CsWinFormsBlackApp

''' <summary>
''' Changing the data file's password, the About box and resident mode.
''' </summary>
Public Class PasswordVersionResidentTests

    <Fact>
    Public Sub PasswordChangeRewritesFileInUseFromAnotherFolder()
        Dim file = NewDataFile()
        ' The current directory is moved to an empty temp folder so PasswordChange has to work
        ' from the full CommonClass.DatabaseFile path. Finally restores it so later tests are not
        ' affected.
        Dim folder = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))).FullName
        Dim current = Environment.CurrentDirectory
        Using frm As New SetPasswordForm
            frm.PasswordTextEdit.Text = "pass1"
            ' The confirmation differs only by a trailing space and is still accepted, so the form
            ' is expected to trim before comparing.
            frm.ConfirmPasswordTextEdit.Text = "pass1 "
            Invoke(frm, "OkSimpleButton_Click", Nothing, EventArgs.Empty)
            Assert.True(frm.Result)
            Environment.CurrentDirectory = folder
            Try
                Using control As New MainControlClass
                    control.PasswordChange(frm.Password)
                End Using
            Finally
                Environment.CurrentDirectory = current
            End Try
        End Using
        ' Afterwards the file opens only with "pass1", and CommonClass.DatabasePassword is updated
        ' too. Count and AddItem read that password, so they keep working on the rewritten file.
        Dim dao As New SqlServerCeDataAccessClass
        Assert.False(dao.PasswordCheck(file, ""))
        Assert.True(dao.PasswordCheck(file, "pass1"))
        Assert.Equal("pass1", CommonClass.DatabasePassword)
        AddItem(AddCategory("After"), "Saved")
        Assert.Equal(1, Count("SELECT COUNT(*) FROM ITEM"))
    End Sub

    <Fact>
    Public Sub VerFormShowsBuildVersion()
        Using frm As New VerForm
            Invoke(frm, "VerForm_Load", Nothing, EventArgs.Empty)
            Assert.Equal("1.0.0", frm.VersionLabelControl.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ResidentWindowHidesOnCloseAndExitsFromMenu()
        NewDataFile()
        ' With Resident set, Close only hides the window; the tray menu's Show brings it back, and
        ' Exit disposes it. Resident is static, so it is reset at the end.
        CommonClass.Resident = True
        Using frm As New MainForm
            frm.Show()
            Assert.True(frm.MainNotifyIcon.Visible)
            frm.Close()
            Assert.False(frm.IsDisposed)
            Assert.False(frm.Visible)
            Invoke(frm, "ShowToolStripMenuItem_Click", Nothing, EventArgs.Empty)
            Assert.True(frm.Visible)
            Invoke(frm, "ExitToolStripMenuItem_Click", Nothing, EventArgs.Empty)
            Assert.True(frm.IsDisposed)
        End Using
        CommonClass.Resident = False
    End Sub

End Class
