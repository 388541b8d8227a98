''' <summary>
''' Admin, Tools and Help: profiles and users, passwords, financial years, backup and restore,
''' data version upgrade, force logout and the INI settings, opened from the main menu.
''' </summary>
Public Class AdminTests
    Implements IDisposable

    ''' <summary>
    ''' The dialogs a test filled, disposed (the inner first) when it ends, so that none is left to
    ''' the finalizer at the end of the run.
    ''' </summary>
    Private ReadOnly wl_Shown As New List(Of Form)

    ''' <summary>
    ''' Fill is not called here but wrapped for OnDialog, so Shown comes before the click that opens
    ''' a T. The dialog goes to the front of wl_Shown before Fill runs, so it is still disposed if
    ''' Fill throws. A dialog opened from inside Fill is inserted later and so lands ahead of the
    ''' one that opened it.
    ''' </summary>
    Private Sub Shown(Of T As Form)(ByVal Fill As Action(Of T))
        OnDialog(Of T)(Sub(d)
                           wl_Shown.Insert(0, d)
                           Fill(d)
                       End Sub)
    End Sub

    ''' <summary>
    ''' xUnit calls Dispose after each test on that test's own instance. ForEach goes from the
    ''' front, so the inner dialogs of a nested Shown are disposed before the dialogs that opened
    ''' them.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        wl_Shown.ForEach(Sub(d) d.Dispose())
    End Sub

    Private Function Exec(ByVal Sql As String) As Long
        Return clsDataStore.Access.InsertStatement(Sql)
    End Function

    ''' <summary>Logs in through the login form, as the program starts.</summary>
    Private Function SignIn(ByVal Name As String, ByVal Password As String) As Boolean
        ' The form is shown modeless and driven through its own controls. DoEvents lets the
        ' click's work be handled before DialogResult is read. The form is closed whatever the
        ' result, so each call starts with a new one.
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
        ' Every module is viewable except Master_Customer, so after the new user signs in only the
        ' Customer menu item is expected to turn off while Employee stays on.
        For Each lo_Row As DataRow In CType(lo_Profile.grdRights.DataSource, DataTable).Rows
            lo_Row("prigCanView") = CLng(lo_Row("modID")) <> eModules.Master_Customer
        Next
        lo_Profile.tsbSave.PerformClick()
        Application.DoEvents()
        Assert.Contains("Record Save Sucessfully", Messages)
        Dim ll_ProID As Long = CLng(Scalar("SELECT proID FROM Profile WHERE proName = 'Service Desk'"))
        ' Rights rows are counted for the new proID only, which checks that saving wrote the
        ' rights grid to ProfileRights and not just the Profile row.
        Assert.Equal(46L, CLng(Scalar("SELECT COUNT(1) FROM ProfileRights WHERE proID = " & ll_ProID)))
        lo_Profile.Close()

        ow_Main.tsmiEmployee.PerformClick()
        Application.DoEvents()
        Dim lo_Emp As frmEmployee = objfrmEmployee
        lo_Emp.txtName.Text = "Ravi"
        lo_Emp.txtLogin.Text = "ravi"
        lo_Emp.txtPassword.Text = "pw1"
        ' The employee is tied to the new profile by its proID, the value log_ProfileID is
        ' compared with after the sign-in.
        lo_Emp.cboProfile.SelectedValue = ll_ProID
        lo_Emp.tsbSave.PerformClick()
        Application.DoEvents()
        lo_Emp.Close()

        Assert.True(SignIn("ravi", "pw1"))
        Assert.Equal(ll_ProID, log_ProfileID)
        Assert.False(ow_Main.tsmiCustomer.Enabled)
        Assert.True(ow_Main.tsmiEmployee.Enabled)
    End Sub

    <Fact>
    Public Sub TheAdministratorsProfileAProfileInUseAndARepeatedNameAreRefused()
        FreshDatabase()
        ow_Main.tsmiProfile.PerformClick()
        Application.DoEvents()
        Dim lo_Profile As frmProfile = objfrmProfile
        ' Row 0 is the Administrator profile, whose delete is refused. Its name is then reused for
        ' a new profile to hit the duplicate-name check, which reports on the name box through
        ' epProfile rather than a message.
        ClickRow(lo_Profile.grdProfile, 0)
        lo_Profile.tsbDelete.PerformClick()
        Assert.Contains("Administrator Profile cannot be deleted", Messages)
        lo_Profile.tsbNew.PerformClick()
        lo_Profile.txtName.Text = "Administrator"
        lo_Profile.tsbSave.PerformClick()
        Assert.Equal("Profile Name already exists, Please enter a different Profile Name", lo_Profile.epProfile.GetError(lo_Profile.txtName))
        lo_Profile.txtName.Text = "Clerk"
        lo_Profile.tsbSave.PerformClick()
        Dim ll_ProID As Long = CLng(Scalar("SELECT proID FROM Profile WHERE proName = 'Clerk'"))
        ' An employee holding the new profile blocks its delete. Once that row is removed and
        ' Answer is Yes, the delete takes the profile's rights rows with it and leaves a single
        ' row in the grid.
        Exec("INSERT INTO Employee(empName, proID) VALUES('Ravi', " & ll_ProID & ")")
        ' Row 1 is the profile saved above; the grid then holds two rows, as the RowCount of 1
        ' after its delete shows.
        ClickRow(lo_Profile.grdProfile, 1)
        lo_Profile.tsbDelete.PerformClick()
        Assert.Contains("This Profile is given to a User and cannot be deleted", Messages)
        clsDataStore.Access.DeleteStatement("DELETE FROM Employee WHERE empName = 'Ravi'")
        Answer = DialogResult.Yes
        ClickRow(lo_Profile.grdProfile, 1)
        lo_Profile.tsbDelete.PerformClick()
        Assert.Equal(0L, CLng(Scalar("SELECT COUNT(1) FROM ProfileRights WHERE proID = " & ll_ProID)))
        Assert.Equal(1, lo_Profile.grdProfile.RowCount)
        lo_Profile.Close()
    End Sub

    <Fact>
    Public Sub AChangedPasswordIsTheOneThatLogsIn()
        FreshDatabase()
        ow_Main.tsmiChangePassword.PerformClick()
        Application.DoEvents()
        Dim lo_Change As frmChangePassword = objfrmChangePassword
        lo_Change.txtOldPassword.Text = "wrong"
        lo_Change.txtNewPassword.Text = "n3w"
        lo_Change.txtConfirmNewPassword.Text = "n3w"
        lo_Change.tsbSave.PerformClick()
        ' A wrong old password is flagged on its box and changes nothing. Only the save with the
        ' current password, demo, shows the message, and the two sign-ins after it prove the
        ' change.
        Assert.Equal("Old password did not match !", lo_Change.epChangePassword.GetError(lo_Change.txtOldPassword))
        lo_Change.txtOldPassword.Text = "demo"
        lo_Change.tsbSave.PerformClick()
        Application.DoEvents()
        Assert.Contains("Password Changed !", Messages)
        lo_Change.Close()
        Assert.False(SignIn("Admin", "demo"))
        Assert.True(SignIn("Admin", "n3w"))
    End Sub

    <Fact>
    Public Sub AnAddedFinancialYearIsSwitchedTo()
        FreshDatabase()
        Try
            Shown(Of frmAddFinYear)(Sub(d)
                                           ' ComboBox raises SelectionChangeCommitted only for a
                                           ' change made by the user, not for SelectedIndex set in
                                           ' code, so the event is raised by hand. The second Add
                                           ' of the same year is expected to be refused.
                                           d.cboYear.SelectedIndex = 1
                                           Raise(d.cboYear, "OnSelectionChangeCommitted", EventArgs.Empty)
                                           d.btnAdd.PerformClick()
                                           d.btnAdd.PerformClick()
                                           d.Close()
                                       End Sub)
            ow_Main.tsmiAddfinancialYear.PerformClick()
            Assert.Contains("New Financial Year: 2014-2015 successfully added.", Messages)
            Assert.Contains("Financial Year: 2014-2015 already exists. ", Messages)
            ' The new year's ID is looked up by name and handed to the switch dialog, whose save
            ' is expected to set both the shared year ID and name.
            Dim ll_YearID As Long = CLng(Scalar("SELECT yearID FROM FinYear WHERE yearName = '2014-2015'"))
            Shown(Of frmSwitchYear)(Sub(d)
                                           d.cboSwitchYear.SelectedValue = ll_YearID
                                           d.tsbSave.PerformClick()
                                           d.Close()
                                       End Sub)
            ow_Main.tsmiSwitchYear.PerformClick()
            Assert.Contains("Year changed successfully !", Messages)
            Assert.Equal(ll_YearID, comm_lw_YearID)
            Assert.Equal("2014-2015", comm_sw_YearName)
        Finally
            ' Puts the shared year globals back even when an assertion fails, so the switch does
            ' not carry into the tests that run after this one.
            comm_lw_YearID = 6
            comm_sw_YearName = Nothing
        End Try
    End Sub

    <Fact>
    Public Sub TheDatabaseIsBackedUpToTheBackupPathAndRestored()
        FreshDatabase()
        ' Now.Ticks gives each run a new folder. The folder is made before its path is handed to
        ' the backup settings, whose Verify is expected to report it OK.
        Dim ls_Backup As String = IO.Path.Combine(IO.Path.GetTempPath(), "OrganizerBackup" & Now.Ticks)
        IO.Directory.CreateDirectory(ls_Backup)
        ow_Main.tsmiBackup.PerformClick()
        Assert.Contains("Backup Path not found." & vbCrLf & "Please set the Backup Path in the Control Panel.", Messages)

        ' Control Panel: backup on, then its properties take the path
        Shown(Of frmControlPanel)(Sub(d)
                                         ' The inner handler is registered inside the Control
                                         ' Panel's Fill, before tsmiBkProperties opens the backup
                                         ' settings. Backup is enabled first, and the path is set
                                         ' straight on the object the property grid edits.
                                         Shown(Of frmBackupControlPanel)(Sub(b)
                                                                                CType(b.pgBkpSettings.SelectedObject, clsBakup).Backup_Path = ls_Backup
                                                                                b.tsbVerify.PerformClick()
                                                                                b.btnSave.PerformClick()
                                                                                b.Close()
                                                                            End Sub)
                                         d.tsmiBkEnable.PerformClick()
                                         d.tsmiBkProperties.PerformClick()
                                         d.Close()
                                     End Sub)
        ow_Main.tsmicontrolpanel.PerformClick()
        Assert.Contains(" Backup Path ...  OK " & vbCrLf, Messages)
        Assert.Contains("Backup Path saved!", Messages)
        ' No BkTemp folder may be left in the backup path after the settings are verified and
        ' saved.
        Assert.False(IO.Directory.Exists(IO.Path.Combine(ls_Backup, "BkTemp")))

        ' With no backup taken yet, the restore is expected to report none found in the 100
        ' subfolder. The message joins the folder with a backslash whatever the system separator,
        ' while the file check below uses Path.Combine.
        Answer = DialogResult.Yes
        ow_Main.tsmiRestore.PerformClick()
        Assert.Contains("No backup found at " & ls_Backup & "\100", Messages)

        ow_Main.tsmiBackup.PerformClick()
        Assert.True(IO.File.Exists(IO.Path.Combine(ls_Backup, "100", "DB", "AirCare.mdb")))
        ' A year inserted after the backup must be gone after the restore, which shows the
        ' database was replaced by the backed-up copy.
        Exec("INSERT INTO FinYear(yearName) VALUES('2030-2031')")
        ow_Main.tsmiRestore.PerformClick()
        Assert.Contains("Restore completed successfully from " & ls_Backup & "\100", Messages)
        Assert.Equal(0L, CLng(Scalar("SELECT COUNT(1) FROM FinYear WHERE yearName = '2030-2031'")))
        ' Only a passing run removes the folder; a failing one leaves it in the temp folder.
        IO.Directory.Delete(ls_Backup, True)
    End Sub

    <Fact>
    Public Sub AVersion5DatabaseIsUpgradedTo6()
        FreshDatabase()
        ' Version 5 keeps the logins in LoginUser, none on Employee.
        For Each ls_Sql As String In New String() {"DROP TABLE Employee", _
                "CREATE TABLE Employee (empID INTEGER PRIMARY KEY, dsgId INTEGER DEFAULT 0, empName TEXT, empIsActive BOOLEAN DEFAULT 0)", _
                "INSERT INTO Employee(empID, empName, empIsActive) VALUES(1, 'Ravi', 1)", _
                "INSERT INTO LoginUser(usrName, usrLogin, usrPassword, proID, usrIsActive) VALUES('Ravi', 'ravi', 'pw1', 1, 1)"}
            ' UpdateStatement runs the DDL as well as the inserts. The DROP must come first
            ' because the fresh database already holds an Employee table.
            clsDataStore.Access.UpdateStatement(ls_Sql)
        Next
        ' The upgrade must finish without any message box and drop LoginUser. It must leave two
        ' in-service employees, one created with empID 2 whose login signs in with demo. It must
        ' also set the right for profile 1 and modID 44 to not viewable.
        ow_Main.tsmi5to6.PerformClick()
        Assert.Empty(Messages)
        Assert.Equal(0L, CLng(Scalar("SELECT COUNT(1) FROM sqlite_master WHERE name = 'LoginUser'")))
        Assert.Equal(2L, CLng(Scalar("SELECT empID FROM Employee WHERE empLogin = 'galbetia'")))
        Assert.Equal(2L, CLng(Scalar("SELECT COUNT(1) FROM Employee WHERE shwInservice = 1")))
        Assert.False(CBool(Scalar("SELECT prigCanView FROM ProfileRights WHERE proID = 1 AND modID = 44")))
        Assert.True(SignIn("galbetia", "demo"))
    End Sub

    <Fact>
    Public Sub AUserWhoseSessionStayedOpenIsLoggedOutByForce()
        FreshDatabase()
        Exec("INSERT INTO Employee(empName, empIsActive, empLogin, empPassword, proID) VALUES('Ravi', 1, 'ravi', 'pw1', 1)")
        Assert.True(SignIn("ravi", "pw1"))
        ' The program was not closed: the next login finds the session open.
        Answer = DialogResult.No
        ' Answer No turns down ending the open session, so this sign-in fails, and the session
        ' prompt is the last message shown.
        Assert.False(SignIn("ravi", "pw1"))
        Assert.Contains("Do you wish to terminate your login?", Messages.Last())
        ' From here on, message boxes are answered OK. The force-logout grid is expected to list
        ' only the open session. Marking its Islogout and saving must clear usrSessionID to an
        ' empty string, after which the same login works again.
        Answer = DialogResult.OK
        Dim li_Listed As Integer
        Shown(Of frmForceLogin)(Sub(d)
                                       ' The row count is copied out of the handler and asserted
                                       ' once the menu click has returned.
                                       Dim ldt_Users As DataTable = d.grdforcelogin.DataSource
                                       li_Listed = ldt_Users.Rows.Count
                                       ldt_Users.Rows(0)("Islogout") = True
                                       d.tsbSave.PerformClick()
                                       d.Close()
                                   End Sub)
        ow_Main.tsmiforcelogout.PerformClick()
        Assert.Equal(1, li_Listed)
        Assert.Equal("", Scalar("SELECT usrSessionID FROM Employee WHERE empLogin = 'ravi'"))
        Assert.True(SignIn("ravi", "pw1"))
    End Sub

    <Fact>
    Public Sub SavedIniSettingsAreReadBack()
        FreshDatabase()
        Dim ls_App As String = IO.Path.GetDirectoryName(GetType(frmMain).Assembly.Location)
        Dim ls_Company As String = IO.Path.Combine(IO.Path.GetTempPath(), "OrganizerCompany" & Now.Ticks)
        IO.Directory.CreateDirectory(ls_Company)
        ' Copying Department.mdb makes the new folder a valid company path. The same folder with
        ' \none appended does not exist, so the first Verify reports the company path Not OK.
        IO.File.Copy(IO.Path.Combine(ls_App, "Department.mdb"), IO.Path.Combine(ls_Company, "Department.mdb"))
        Shown(Of frmAdmin)(Sub(d)
                                  d.txtDBPath.Text = ls_App & "\100"
                                  d.txtDepPath.Text = ls_Company & "\none"
                                  d.btnVerifyDatabase.PerformClick()
                                  d.txtDepPath.Text = ls_Company
                                  d.tsbSave.PerformClick()
                                  d.Close()
                              End Sub)
        ow_Main.tsmiNewINISettings.PerformClick()
        Assert.Contains(" Database Path ...  OK " & vbCrLf & " Company Path ...   Not OK" & vbCrLf, Messages)
        Assert.Contains("Settings Saved" & vbCrLf & vbCrLf & " Database Path ...  OK " & vbCrLf & " Company Path ...  OK " & vbCrLf, Messages)
        ' The INI must give back the very strings typed, backslash included.
        Assert.Equal(ls_App & "\100", wf_ReadINI_DBPath())
        Assert.Equal(ls_Company, wf_ReadINI_DepartmentPath())
        IO.Directory.Delete(ls_Company, True)
    End Sub

    <Fact>
    Public Sub TheFirstRunWizardAddsTheFirstCustomerAndShowsTheMainWindow()
        FreshDatabase()
        Shown(Of frmWizard)(Sub(d)
                                   ' Finish is clicked first with the customer name empty, then
                                   ' again after it is typed. The handler is registered before the
                                   ' splash, whose agree button leads on to the wizard and then
                                   ' the main window.
                                   d.btnFinish.PerformClick()
                                   d.txtCusName.Text = "Asha Rao"
                                   d.btnFinish.PerformClick()
                               End Sub)
        Dim lo_Splash As New frmlitesplash
        lo_Splash.Show()
        lo_Splash.Btniagree.PerformClick()
        Assert.Equal("Asha Rao", Scalar("SELECT cusName FROM Customer"))
        Assert.Equal(1L, CLng(Scalar("SELECT COUNT(1) FROM Employee")))
        Assert.True(ow_Main.Visible)
    End Sub

    <Fact>
    Public Sub TheCompanyDetailsAndRegistrationAreSaved()
        FreshDatabase()
        Shown(Of frmControlPanel)(Sub(d)
                                         Shown(Of frmDepartmentSettings)(Sub(s)
                                                                                s.txtName.Text = "Cool Air Services"
                                                                                s.txtAddress.Text = "12 Main Road"
                                                                                s.tsbSave.PerformClick()
                                                                                s.Close()
                                                                            End Sub)
                                         ' The department settings open from the report settings
                                         ' item. The saved name and address are expected in the
                                         ' shared globals and in the department database row with
                                         ' mdepID 100.
                                         d.tsmireportsettings.PerformClick()
                                         d.Close()
                                     End Sub)
        ow_Main.tsmicontrolpanel.PerformClick()
        Assert.Equal("Cool Air Services", comm_sw_depName)
        Assert.Equal("12 Main Road", comm_sw_depAddress)
        Assert.Equal("Cool Air Services", clsDataStore.Access.FillStatement_Department("SELECT mdepName FROM multiDepartment WHERE mdepID = 100").Rows(0)(0))

        ' The licence key check stays in force: a made-up key is refused.
        Shown(Of frmRegister)(Sub(d)
                                     d.txtName.Text = "Cool Air Services"
                                     d.txtEmail.Text = "office@coolair.example"
                                     d.tsbSave.PerformClick()
                                     ' The licence handler is registered before tsbLicence opens
                                     ' it, and its draft goes through the Outlook stub to a temp
                                     ' file.
                                     Shown(Of frmLicence)(Sub(l)
                                                                 l.txtLicenceKey.Text = "1234-5678"
                                                                 l.btnUpdate.PerformClick()
                                                                 ' A send item ends the licence dialog, so Registered To goes on.
                                                                 l.tsOutlook.PerformClick()
                                                             End Sub)
                                     d.tsbLicence.PerformClick()
                                     d.Close()
                                 End Sub)
        ow_Main.tsmiDepartment.PerformClick()
        Assert.Equal("office@coolair.example", Scalar("SELECT licEmail FROM LicensedTo WHERE licName = 'Cool Air Services'"))
        ' Today carries no time of day, so this holds only if the stored registration date has
        ' none either.
        Assert.Equal(Today, CDate(Scalar("SELECT licRegistrationDate FROM LicensedTo")))
        Assert.DoesNotContain("Product Registered Successfully !", Messages)
        Assert.True(bg_IsTrial)
        Assert.Equal("", wf_ReadIni_LicenseKey("LKey"))
        ' The Outlook stub names each draft Outlook- plus a yyyyMMdd-HHmmss-fff stamp, so the
        ' greatest file name is the latest draft. That is the one this test wrote, unless a later
        ' draft was written since.
        Assert.Contains("Name : Cool Air Services", IO.File.ReadAllText(IO.Directory.GetFiles(IO.Path.GetTempPath(), "Outlook-*.txt").Max()))
    End Sub
End Class
