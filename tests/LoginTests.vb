''' <summary>
''' Drives the login password path: LoginForm's OK and Cancel handlers are called by reflection
''' through Invoke, and the password they capture is checked against a fresh data file with
''' SqlServerCeDataAccessClass.PasswordCheck. Each test starts from NewDataFile, so the file has no
''' password until PasswordChange sets one, and PasswordChange needs the current password to
''' succeed. CommonClass.PasswordMarkCheck is tested on its own: half-width text and the empty
''' string pass, full-width text fails.
''' </summary>
Public Class LoginTests

    <Fact>
    Public Sub LoginFormPasswordOpensOnlyItsFile()
        Dim file = NewDataFile()
        Dim dao As New SqlServerCeDataAccessClass
        dao.PasswordChange(file, "", "pw")
        Using frm As New LoginForm
            ' The spaces around the text show that the form trims: Password is expected to be
            ' "wrong". OK still sets Result even though that password does not open the file.
            frm.PasswordTextEdit.Text = " wrong "
            Invoke(frm, "OkSimpleButton_Click", Nothing, EventArgs.Empty)
            Assert.True(frm.Result)
            Assert.Equal("wrong", frm.Password)
            Assert.False(dao.PasswordCheck(file, frm.Password))
            frm.PasswordTextEdit.Text = "pw"
            Invoke(frm, "OkSimpleButton_Click", Nothing, EventArgs.Empty)
            Assert.True(dao.PasswordCheck(file, frm.Password))
            Invoke(frm, "CancelSimpleButton_Click", Nothing, EventArgs.Empty)
            Assert.False(frm.Result)
        End Using
    End Sub

    <Fact>
    Public Sub PasswordCheckRefusesMissingFileAndOldPassword()
        Dim file = NewDataFile()
        Dim dao As New SqlServerCeDataAccessClass
        Dim missing = file & ".missing"
        Assert.False(dao.PasswordCheck(missing, ""))
        Assert.False(IO.File.Exists(missing))
        Assert.True(dao.PasswordCheck(file, ""))
        Assert.False(dao.PasswordCheck(file, "x"))
        dao.OpenConnection(file, "")
        Assert.False(dao.PasswordCheck(file, "x"))
        dao.PasswordChange(file, "", "new")
        Assert.False(dao.PasswordCheck(file, ""))
        Assert.True(dao.PasswordCheck(file, "new"))
        Assert.Throws(Of System.Data.SqlServerCe.SqlCeException)(Sub() dao.PasswordChange(file, "wrong", "other"))
        dao.PasswordChange(file, "new", "")
        Assert.True(dao.PasswordCheck(file, ""))
    End Sub

    <Fact>
    Public Sub PasswordMarkCheckTakesHalfWidthOnly()
        Dim cc As New CommonClass
        Assert.True(cc.PasswordMarkCheck("Abc123#$-=@_ ~"))
        Assert.True(cc.PasswordMarkCheck("ｱｲｳ"))
        Assert.True(cc.PasswordMarkCheck(""))
        Assert.False(cc.PasswordMarkCheck("abcＡ"))
        Assert.False(cc.PasswordMarkCheck("パス"))
    End Sub

End Class
