Public Class StartTests

    <Fact>
    Public Sub AdminLogsInAndTheMenusOfTheProfileAreEnabled()
        FreshDatabase(Login:=False)
        ow_Main.tsmiCustomer.Enabled = False
        Assert.True(wf_Login("Admin", "demo"))
        Assert.True(log_usrID > 0)
        Assert.True(ow_Main.tsmiCustomer.Enabled)
    End Sub

    <Fact>
    Public Sub AWrongPasswordIsRefused()
        FreshDatabase(Login:=False)
        Dim lo_Login As New frmLogin
        lo_Login.Show()
        lo_Login.txtLogin.Text = "Admin"
        lo_Login.txtPassword.Text = "wrong"
        lo_Login.btnOK.PerformClick()
        Application.DoEvents()
        Assert.Equal(0L, log_usrID)
        Assert.NotEqual(DialogResult.OK, lo_Login.DialogResult)
        Assert.Contains("Invalid login name or password.", Messages)
        lo_Login.Close()
    End Sub

    <Fact>
    Public Sub AMenuItemOpensItsFormAsAChildOfTheMainWindow()
        FreshDatabase()
        ow_Main.tsmiEmployee.PerformClick()
        Application.DoEvents()
        Assert.NotNull(objfrmEmployee)
        Assert.Same(ow_Main, objfrmEmployee.MdiParent)
        objfrmEmployee.Close()
    End Sub
End Class
