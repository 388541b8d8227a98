''' <summary>
''' Covers the login form and the main window's menus. The login tests start from a fresh database
''' with no one logged in. They check that the Admin login enables the profile's menus and sets the
''' company and year names, and that a wrong password leaves the user ID at 0. The menu test checks
''' that each menu form opens as a child of the main window and that a second click brings the open
''' form back to the front.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub AdminLogsInAndTheMenusOfTheProfileAreEnabled()
        FreshDatabase(Login:=False)
        ' The menu and the company and year names are reset first, so the assertions show that the
        ' login sets them.
        ow_Main.tsmiCustomer.Enabled = False
        comm_sw_depName = ""
        comm_sw_YearName = ""
        Dim lo_Login As New frmLogin
        lo_Login.Show()
        lo_Login.txtLogin.Text = "Admin"
        lo_Login.txtPassword.Text = "demo"
        lo_Login.btnOK.PerformClick()
        Assert.Equal(DialogResult.OK, lo_Login.DialogResult)
        Assert.True(log_usrID > 0)
        Assert.True(ow_Main.tsmiCustomer.Enabled)
        Assert.Equal("My Company", comm_sw_depName)
        Assert.Equal("2026-2027", comm_sw_YearName)
        lo_Login.Close()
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
        ' A refused login leaves the form without an OK result, and its message box is recorded.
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
        ow_Main.tsmiRegions.PerformClick()
        Application.DoEvents()
        ' Clicking the first menu item again activates the form that is already open.
        Assert.Same(objfrmRegion, ow_Main.ActiveMdiChild)
        ow_Main.tsmiEmployee.PerformClick()
        Application.DoEvents()
        Assert.Same(objfrmEmployee, ow_Main.ActiveMdiChild)
        objfrmRegion.Close()
        objfrmEmployee.Close()
    End Sub
End Class
