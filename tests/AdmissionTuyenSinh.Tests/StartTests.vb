' The start: the settings' user is loaded from the database and the main window opens with its menu.
Public Class StartTests

    <Fact>
    Public Sub Start_LoadsSettingsUserAndOpensMainWindow()
        Dim db = TestDatabase.ForRun
        LoadUser("admin")
        Assert.True(gobjUser.UserID > 0)
        Assert.Equal("Quản trị hệ thống", gobjUser.FullName)
        Using frm As New frmMain()
            frm.Show()
            Assert.Contains("admin", frm.lblUser.Text)
            Assert.Equal(4, frm.mnuMain.Items.Count)
        End Using
    End Sub

    <Fact>
    Public Sub Start_UnknownUserIsRefused()
        Dim db = TestDatabase.ForRun
        Assert.Throws(Of ApplicationException)(Sub() LoadUser("khong_co"))
    End Sub

End Class
