''' <summary>
''' Admin, Tools and Help: profiles and users, passwords, financial years, backup and restore,
''' data version upgrade, force logout and the INI settings, opened from the main menu.
''' </summary>
Public Class AdminTests

    Private Function Exec(ByVal Sql As String) As Long
        Return clsDataStore.Access.InsertStatement(Sql)
    End Function

    ''' <summary>Logs in through the login form, as the program starts.</summary>
    Private Function SignIn(ByVal Name As String, ByVal Password As String) As Boolean
        Dim lo_Login As New frmLogin
        lo_Login.Show()
        lo_Login.txtLogin.Text = Name
        lo_Login.txtPassword.Text = Password
        lo_Login.btnOK.PerformClick()
        Application.DoEvents()
        SignIn = lo_Login.DialogResult = DialogResult.OK
        lo_Login.Close()
    End Function

    <Fact>
    Public Sub AUserOfAProfileWithoutCustomerRightsSeesCustomerDisabled()
        FreshDatabase()
        ow_Main.tsmiProfile.PerformClick()
        Application.DoEvents()
        Dim lo_Profile As frmProfile = objfrmProfile
        lo_Profile.txtName.Text = "Service Desk"
        For Each lo_Row As DataRow In CType(lo_Profile.grdRights.DataSource, DataTable).Rows
            lo_Row("prigCanView") = CLng(lo_Row("modID")) <> eModules.Master_Customer
        Next
        lo_Profile.tsbSave.PerformClick()
        Application.DoEvents()
        Assert.Contains("Record Save Sucessfully", Messages)
        Dim ll_ProID As Long = CLng(Scalar("SELECT proID FROM Profile WHERE proName = 'Service Desk'"))
        Assert.Equal(46L, CLng(Scalar("SELECT COUNT(1) FROM ProfileRights WHERE proID = " & ll_ProID)))
        lo_Profile.Close()

        ow_Main.tsmiEmployee.PerformClick()
        Application.DoEvents()
        Dim lo_Emp As frmEmployee = objfrmEmployee
        lo_Emp.txtName.Text = "Ravi"
        lo_Emp.txtLogin.Text = "ravi"
        lo_Emp.txtPassword.Text = "pw1"
        lo_Emp.cboProfile.SelectedValue = ll_ProID
        lo_Emp.tsbSave.PerformClick()
        Application.DoEvents()
        lo_Emp.Close()

        Assert.True(SignIn("ravi", "pw1"))
        Assert.Equal(ll_ProID, log_ProfileID)
        Assert.False(ow_Main.tsmiCustomer.Enabled)
        Assert.True(ow_Main.tsmiEmployee.Enabled)
    End Sub
End Class
