Namespace Organizer
Module ModLogin
#Region "Login Details"

    ''' <summary>
    ''' Holds the empID of the signed-in employee. wf_Login resets it to 0 first and treats 0
    ''' afterwards as a failed login. wp_updatesessionID, wp_DeletesessionID and wp_getsessionID all
    ''' address the Employee row by this value, so it has to be set before they run.
    ''' </summary>
    Public log_usrID As Long
    ''' <summary>
    ''' Keeps "&lt;sysadmin&gt;" until wf_Login finds a matching row. The login then overwrites it
    ''' with empName, or with an empty string when empName is null.
    ''' </summary>
    Public log_usrName As String = "<sysadmin>"
    ''' <summary>
    ''' Set by wf_Login from proID, or 0 when proID is null. Every wf_CheckModuleRights overload and
    ''' wf_GetRightsRegistration filter ProfileRights by this value, so they give profile-specific
    ''' rights only after a successful login.
    ''' </summary>
    Public log_ProfileID As Long
    Public log_usrIsActive As Boolean
    ''' <summary>
    ''' Mirrors usrSessionID as read at login, with a null column mapped to an empty string. An
    ''' empty value is what lets a login go through without the active-session prompt.
    ''' </summary>
    Public log_SessionID As String
    Public log_ExpiryDate As Object
    Public dg_MaxDate = "31/03/2008"

    Public lg_Edition As Long
    Public lg_LicenseType As Long
    Public clg_DataVersion As Long = 6
    Public log_DataLock As Long = 10
    Public bg_IsTrial As Boolean = True

    Public bg_Laptop As Boolean

    ''' <summary>
    ''' The enum values are explicit, so reordering the members does not change their numbers.
    ''' eEdition starts at 1 while eLicenseType starts at 0.
    ''' </summary>
    Public Enum eEdition
        Basic = 1
        Standard = 2
        Professional = 3
        Premium = 4
        Enterprise = 5
    End Enum

    Public Enum eLicenseType
        FreeTrial = 0
        Trial = 1
        Subscribe = 2
        Online = 3
        Buy = 4
        DealerCopy = 5
    End Enum

    Public Enum eSystemSettingsParent
        DMS = 1
        Attachment = 2
        AttachmentS = 3
        Link = 4
        Backup = 5
    End Enum

#End Region

#Region "Login Functions"


    ''' <summary>
    ''' Returns True only when an active Employee row matches the login and password and that row's
    ''' usrSessionID is empty; on that path the main menu is also enabled per profile through
    ''' wp_CheckViewRights. It returns False when a session is already recorded, and falls through
    ''' with the default False when no row matches or an error is shown. Along the way it fills
    ''' log_usrID, log_ProfileID, log_usrName and log_SessionID, which later calls read.
    ''' </summary>
    Public Function wf_Login(ByVal Login As String, ByVal Password As String) As Boolean
        Dim dt As New Data.DataTable
        Dim SQLstring As String
        Dim Answer As Long

        Try
            ' Resetting first means a failed lookup leaves 0, which the check further down reads
            ' as no user. The other log_ fields are not reset here and keep whatever they held
            ' before.
            log_usrID = 0
            ' Each single quote in the input is doubled before Trim, so a login typed as O'Neil
            ' becomes O''Neil and stays inside the SQL string literal. Leading and trailing spaces
            ' are then dropped from both typed values. Only rows whose empIsActive equals the
            ' value ClsValueParser.BooleanValue returns for True are considered.
            SQLstring = "SELECT empID,proID,empName,empLogin,empPassword,usrSessionID FROM Employee" _
                        & " WHERE empLogin = '" & Trim(Login.Replace("'", "''")) & "' AND" _
                        & " empPassword = '" & Trim(Password.Replace("'", "''")) & "' And" _
                        & " empIsActive = " & ClsValueParser.BooleanValue(True)
            ' FillStatement loads the query result into dt, and only dt is read afterwards.
            clsDataStore.Access.FillStatement(SQLstring, dt)

            ' Only the first row is read. With no rows, none of the log_ fields below are touched.
            If dt.Rows.Count > 0 Then
                If Trim(Password.Contains(dt.Rows(0).Item("empPassword"))) Then

                    ' Each column is checked with IsNull before assignment, because assigning
                    ' DBNull to a Long or String field would raise an error. The Catch below would
                    ' turn that error into a message box and a False result.
                    If dt.Rows(0).IsNull("empID") Then
                        log_usrID = 0
                    Else
                        log_usrID = dt.Rows(0).Item("empID")
                    End If

                    If dt.Rows(0).IsNull("proID") Then
                        log_ProfileID = 0
                    Else
                        log_ProfileID = dt.Rows(0).Item("proID")
                    End If

                    If dt.Rows(0).IsNull("empName") Then
                        log_usrName = ""
                    Else
                        log_usrName = dt.Rows(0).Item("empName")
                    End If

                    If dt.Rows(0).IsNull("usrSessionID") Then
                        log_SessionID = ""
                    Else
                        log_SessionID = dt.Rows(0).Item("usrSessionID")
                    End If
                End If
            End If

            ' A nonzero value here means a row was matched in this call, since the value was reset
            ' to 0 at the top.
            If log_usrID <> 0 Then

                'New Session
                'log_usrID = 0 = administrator
                If Not log_usrID = 0 And log_SessionID = "" Then
                    ' Any nonzero ID with an empty session lands in this first branch. Rights are
                    ' applied before returning, so the main menu matches the profile as soon as
                    ' the login succeeds.
                    wp_CheckViewRights(log_ProfileID)
                    Return True
                ElseIf log_usrID > 0 And log_SessionID = "" Then
                    wp_CheckViewRights(log_ProfileID)
                    Return True
                ElseIf Not log_SessionID = "" Then
                    'Active Session or Session not closed
                    'This means that the user is already logged in at another computer
                    Answer = MsgBox("Login Failed, possible cause" & vbNewLine & _
                                    "- Your last session is still active" & vbNewLine & _
                                    "- Last session was not terminated properly" & vbNewLine & _
                                    "- Another User is logged in with the user id" & vbNewLine & vbNewLine & _
                                    "Do you wish to terminate your login?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "ORGANiZER")

                    ' Choosing Yes clears usrSessionID through wp_DeletesessionID, which depends
                    ' on log_usrID having been set above. The application then ends with
                    ' Application.Exit, so the user has to start again. Choosing No leaves the
                    ' stored session untouched.
                    If Answer = vbYes Then
                        'Delete the session ID so that he can login next time
                        wp_DeletesessionID()
                        MsgBox("Last session has been successfully terminated." & vbNewLine & _
                               "Please re-login.", MsgBoxStyle.Information, "ORGANiZER")
                        'Close the Application Form and go to Startup Environment
                        Application.Exit()
                    End If

                    ' Reached after either answer, so the session-prompt path never returns True.
                    Return False
                End If
            End If

        Catch ex As Exception
            ' Errors from the query or from the row conversions are shown to the user rather than
            ' rethrown. Callers therefore see only a False result.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            SQLstring = Nothing
        End Try

    End Function

    ''' <summary>
    ''' Copies the name, address and tax number of the Department row with the given depID into the
    ''' shared ObjectForm fields, mapping nulls to empty strings. When no row matches, the three
    ''' fields keep their previous values, so a caller switching departments cannot assume they were
    ''' cleared.
    ''' </summary>
    Public Sub wp_GetDepDetails(ByVal DepID As Long)
        Dim sqlStr As String
        Dim dt As New Data.DataTable

        Try
            ' Locate related Department details
            sqlStr = "SELECT depName, depAddress, depTaxNo FROM Department WHERE depID = " & DepID
            clsDataStore.Access.FillStatement(sqlStr, dt)

            ' Only the first row is used if several departments share the ID.
            If dt.Rows.Count > 0 Then
                If dt.Rows(0).IsNull("depName") Then
                    ObjectForm.comm_sw_depName = ""
                Else
                    ObjectForm.comm_sw_depName = dt.Rows(0).Item("depName")
                End If

                If dt.Rows(0).IsNull("depAddress") Then
                    ObjectForm.comm_sw_depAddress = ""
                Else
                    ObjectForm.comm_sw_depAddress = dt.Rows(0).Item("depAddress")
                End If

                If dt.Rows(0).IsNull("depTaxNo") Then
                    ObjectForm.comm_sw_TaxNo = ""
                Else
                    ObjectForm.comm_sw_TaxNo = dt.Rows(0).Item("depTaxNo")
                End If

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            sqlStr = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Walks every ProfileRights row for the profile and sets the Enabled state of the matching
    ''' frmMain menu item from prigCanView. A module with no row for this profile leaves its menu
    ''' item in whatever state it already had. A modID not listed in the Select Case is ignored. If
    ''' the same modID appears twice, the later row wins because each row simply overwrites the
    ''' item.
    ''' </summary>
    Public Sub wp_CheckViewRights(ByVal ProfileID As Long)
        Dim dt As New Data.DataTable
        Dim dr As Data.DataRow
        Dim CanView As Boolean
        Dim ModuleID As Long
        Dim SQLstring As String

        Try
            SQLstring = "SELECT modID, prigCanView from ProfileRights WHERE proID = " & ProfileID
            clsDataStore.Access.FillStatement(SQLstring, dt)

            For Each dr In dt.Rows
                ' A null in modID or prigCanView fails this conversion. The Catch then shows the
                ' message and the remaining rows are not applied, so menu items handled by later
                ' rows keep their earlier state.
                ModuleID = dr("modID")
                CanView = dr("prigCanView")
                ' Each Case sets Enabled to CanView, so a row with prigCanView False actively
                ' disables an item that an earlier profile may have enabled.
                Select Case ModuleID
                    Case eModules.Master_Employee
                        If CanView Then
                            frmMain.tsmiEmployee.Enabled = True
                        Else
                            frmMain.tsmiEmployee.Enabled = False
                        End If
                    Case eModules.Master_ParentCompany
                        If CanView Then
                            frmMain.tsmiParentCompany.Enabled = True
                        Else
                            frmMain.tsmiParentCompany.Enabled = False
                        End If
                    Case eModules.Master_Parameter
                        If CanView Then
                            frmMain.tsmiParameters.Enabled = True
                        Else
                            frmMain.tsmiParameters.Enabled = False
                        End If
                    Case eModules.Master_Product
                        If CanView Then
                            frmMain.tsmiProduct.Enabled = True
                        Else
                            frmMain.tsmiProduct.Enabled = False
                        End If
                    Case eModules.Master_Customer
                        If CanView Then
                            frmMain.tsmiCustomer.Enabled = True
                        Else
                            frmMain.tsmiCustomer.Enabled = False
                        End If
                    Case eModules.Master_Tax
                        If CanView Then
                            frmMain.tsmiTax.Enabled = True
                        Else
                            frmMain.tsmiTax.Enabled = False
                        End If
                    Case eModules.DB_Order
                        If CanView Then
                            frmMain.tsmiDBOrder.Enabled = True
                        Else
                            frmMain.tsmiDBOrder.Enabled = False
                        End If
                    Case eModules.DB_Receiving
                        If CanView Then
                            frmMain.tsmiDBReceiving.Enabled = True
                        Else
                            frmMain.tsmiDBReceiving.Enabled = False
                        End If
                    Case eModules.DB_Installation
                        If CanView Then
                            frmMain.tsmiDBInstallation.Enabled = True
                        Else
                            frmMain.tsmiDBInstallation.Enabled = False
                        End If
                    Case eModules.SM_Order
                        If CanView Then
                            frmMain.tsmiSMOrder.Enabled = True
                        Else
                            frmMain.tsmiSMOrder.Enabled = False
                        End If
                    Case eModules.SM_Receiving
                        If CanView Then
                            frmMain.tsmiSMReceiving.Enabled = True
                        Else
                            frmMain.tsmiSMReceiving.Enabled = False
                        End If
                    Case eModules.SM_CheckStock
                        If CanView Then
                            frmMain.tsmiCheckStock.Enabled = True
                        Else
                            frmMain.tsmiCheckStock.Enabled = False
                        End If
                    Case eModules.LB_PO
                        If CanView Then
                            frmMain.tsmiPurchaseOrder.Enabled = True
                        Else
                            frmMain.tsmiPurchaseOrder.Enabled = False
                        End If
                    Case eModules.LB_DC
                        If CanView Then
                            frmMain.tsmiDeliveryChallan.Enabled = True
                        Else
                            frmMain.tsmiDeliveryChallan.Enabled = False
                        End If

                    Case eModules.LB_Bill
                        If CanView Then
                            frmMain.tsmiBill.Enabled = True
                        Else
                            frmMain.tsmiBill.Enabled = False
                        End If
                    Case eModules.LB_Installation
                        If CanView Then
                            frmMain.tsmiInstallation.Enabled = True
                        Else
                            frmMain.tsmiInstallation.Enabled = False
                        End If
                    Case eModules.RB_PO
                        If CanView Then
                            frmMain.tsmiRBPurchaseOrder.Enabled = True
                        Else
                            frmMain.tsmiRBPurchaseOrder.Enabled = False
                        End If
                    Case eModules.RB_DC
                        If CanView Then
                            frmMain.tsmiRBDeliveryChallan.Enabled = True
                        Else
                            frmMain.tsmiRBDeliveryChallan.Enabled = False
                        End If
                    Case eModules.RB_Bill
                        If CanView Then
                            frmMain.tsmiRBBill.Enabled = True
                        Else
                            frmMain.tsmiRBBill.Enabled = False
                        End If
                    Case eModules.RB_Installation
                        If CanView Then
                            frmMain.tsmiRBInstallation.Enabled = True
                        Else
                            frmMain.tsmiRBInstallation.Enabled = False
                        End If
                    Case eModules.Master_NonStock
                        If CanView Then
                            frmMain.tsmiNonStockProduct.Enabled = True
                        Else
                            frmMain.tsmiNonStockProduct.Enabled = False
                        End If
                    Case eModules.NS_PO
                        If CanView Then
                            frmMain.tsmiNSPPO.Enabled = True
                        Else
                            frmMain.tsmiNSPPO.Enabled = False
                        End If
                    Case eModules.NS_DC
                        If CanView Then
                            frmMain.tsmiNSPDC.Enabled = True
                        Else
                            frmMain.tsmiNSPDC.Enabled = False
                        End If
                    Case eModules.NS_Bill
                        If CanView Then
                            frmMain.tsmiNSPBill.Enabled = True
                        Else
                            frmMain.tsmiNSPBill.Enabled = False
                        End If
                    Case eModules.Cus_Payment
                        If CanView Then
                            frmMain.tsmiCustomerPayment.Enabled = True
                        Else
                            frmMain.tsmiCustomerPayment.Enabled = False
                        End If
                    Case eModules.Uncleared_Cheques
                        If CanView Then
                            frmMain.tsmiUnclearedCheques.Enabled = True
                        Else
                            frmMain.tsmiUnclearedCheques.Enabled = False
                        End If
                    Case eModules.Parent_Payment
                        If CanView Then
                            frmMain.tsmiParentPayment.Enabled = True
                        Else
                            frmMain.tsmiParentPayment.Enabled = False
                        End If
                    Case eModules.Service_Complaint
                        If CanView Then
                            frmMain.tsmiComplaint.Enabled = True
                        Else
                            frmMain.tsmiComplaint.Enabled = False
                        End If
                    Case eModules.Service_Assign
                        If CanView Then
                            frmMain.tsmiAssign.Enabled = True
                        Else
                            frmMain.tsmiAssign.Enabled = False
                        End If
                    Case eModules.Service_Solved
                        If CanView Then
                            frmMain.tsmiSolved.Enabled = True
                        Else
                            frmMain.tsmiSolved.Enabled = False
                        End If
                    Case eModules.Service_NewAMC
                        If CanView Then
                            frmMain.tsmiNewAMC.Enabled = True
                        Else
                            frmMain.tsmiNewAMC.Enabled = False
                        End If
                    Case eModules.Service_RenewAMC
                        If CanView Then
                            frmMain.tsmiRenewAMC.Enabled = True
                        Else
                            frmMain.tsmiRenewAMC.Enabled = False
                        End If
                    Case eModules.Service_CardNo
                        If CanView Then
                            frmMain.tsmiCardNO.Enabled = True
                        Else
                            frmMain.tsmiCardNO.Enabled = False
                        End If
                    Case eModules.Service_Bill
                        If CanView Then
                            frmMain.tsmiServiceBill.Enabled = True
                        Else
                            frmMain.tsmiServiceBill.Enabled = False
                        End If
                    Case eModules.Reports
                        If CanView Then
                            frmMain.tsmiReports.Enabled = True
                        Else
                            frmMain.tsmiReports.Enabled = False
                        End If
                    Case eModules.Dashboard
                        If CanView Then
                            frmMain.tsmiDashBoard.Enabled = True
                        Else
                            frmMain.tsmiDashBoard.Enabled = False
                        End If
                    Case eModules.Tools_Backup
                        If CanView Then
                            frmMain.tsmiBackup.Enabled = True
                        Else
                            frmMain.tsmiBackup.Enabled = False
                        End If
                    Case eModules.Tools_Restore
                        If CanView Then
                            frmMain.tsmiRestore.Enabled = True
                        Else
                            frmMain.tsmiRestore.Enabled = False
                        End If
                    Case eModules.Tools_SwitchCompany
                        If CanView Then
                            frmMain.tsmiSwitchCompany.Enabled = True
                        Else
                            frmMain.tsmiSwitchCompany.Enabled = False
                        End If
                    Case eModules.Tools_SwitchYear
                        If CanView Then
                            frmMain.tsmiSwitchYear.Enabled = True
                        Else
                            frmMain.tsmiSwitchYear.Enabled = False
                        End If
                    Case eModules.Tools_ControlPanel
                        If CanView Then
                            frmMain.tsmicontrolpanel.Enabled = True
                        Else
                            frmMain.tsmicontrolpanel.Enabled = False
                        End If
                    Case eModules.Tools_AddFinYear
                        If CanView Then
                            frmMain.tsmiAddfinancialYear.Enabled = True
                        Else
                            frmMain.tsmiAddfinancialYear.Enabled = False
                        End If

                    Case eModules.Profile
                        If CanView Then
                            frmMain.tsmiProfile.Enabled = True
                        Else
                            frmMain.tsmiProfile.Enabled = False
                        End If
                    Case eModules.User
                        If CanView Then
                            frmMain.tsmiUser.Enabled = True
                        Else
                            frmMain.tsmiUser.Enabled = False
                        End If
                    ' The registration-settings module controls the department menu item.
                    ' wf_GetRightsRegistration reads this same module ID.
                    Case eModules.Tools_Settings_RegisterTo
                        If CanView Then
                            frmMain.tsmiDepartment.Enabled = True
                        Else
                            frmMain.tsmiDepartment.Enabled = False
                        End If
                    ' Last mapped module. Adding a menu item to the rights system means adding a
                    ' Case here with its eModules value.
                    Case eModules.Force_Logout
                        If CanView Then
                            frmMain.tsmiforcelogout.Enabled = True
                        Else
                            frmMain.tsmiforcelogout.Enabled = False
                        End If

                End Select
            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub


    ''' <summary>
    ''' Reads the add, modify and delete flags for one module under the current log_ProfileID. The
    ''' flags are ByRef outputs: when no ProfileRights row exists they are left exactly as the
    ''' caller passed them in, so callers should initialise them to the default they want. With
    ''' several matching rows only the first is used.
    ''' </summary>
    Public Sub wf_CheckModuleRights(ByVal modID As Long, ByRef CanAdd As Boolean, ByRef CanModify As Boolean, ByRef CanDelete As Boolean)
        Dim SQLstring As String
        Dim dt As New Data.DataTable

        Try
            SQLstring = "SELECT prigCanAdd, prigCanModify, prigCanDelete FROM ProfileRights" _
                        & " WHERE modID = " & modID & " AND proID = " & log_ProfileID
            clsDataStore.Access.FillStatement(SQLstring, dt)
            If dt.Rows.Count > 0 Then
                ' A null flag column would fail the Boolean conversion. The error is caught and
                ' shown, and any flags after the failing one stay as passed in.
                CanAdd = dt.Rows(0).Item("prigCanAdd")
                CanModify = dt.Rows(0).Item("prigCanModify")
                CanDelete = dt.Rows(0).Item("prigCanDelete")
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            SQLstring = Nothing
            ' Clearing the table reference here only drops the local variable; the flags already
            ' copied into the ByRef arguments are kept.
            dt = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Same lookup with print and cancel added. The parameter order is Add, Modify, Print, Delete,
    ''' Cancel, which differs from the Add, Modify, Delete order of the three-flag overload.
    ''' Positional arguments must follow this order or flags will land in the wrong variables.
    ''' </summary>
    Public Sub wf_CheckModuleRights(ByVal modID As Long, ByRef CanAdd As Boolean, ByRef CanModify As Boolean, ByRef CanPrint As Boolean, ByRef CanDelete As Boolean, ByRef CanCancel As Boolean)
        Dim SQLstring As String
        Dim dt As New Data.DataTable

        Try
            SQLstring = "SELECT prigCanAdd, prigCanModify, prigCanPrint, prigCanDelete, prigCanCancel FROM ProfileRights" _
                        & " WHERE modID = " & modID & " AND proID = " & log_ProfileID
            clsDataStore.Access.FillStatement(SQLstring, dt)
            If dt.Rows.Count > 0 Then
                CanAdd = dt.Rows(0).Item("prigCanAdd")
                CanModify = dt.Rows(0).Item("prigCanModify")
                CanDelete = dt.Rows(0).Item("prigCanDelete")
                CanPrint = dt.Rows(0).Item("prigCanPrint")
                CanCancel = dt.Rows(0).Item("prigCanCancel")
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            SQLstring = Nothing
            dt = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Two-flag overload for modules that only distinguish adding from modifying. The same no-row
    ''' rule applies: both arguments keep the caller's values when nothing matches.
    ''' </summary>
    Public Sub wf_CheckModuleRights(ByVal modID As Long, ByRef CanAdd As Boolean, ByRef CanModify As Boolean)
        Dim SQLstring As String
        Dim dt As New Data.DataTable

        Try
            SQLstring = "SELECT prigCanAdd, prigCanModify FROM ProfileRights" _
                        & " WHERE modID = " & modID & " AND proID = " & log_ProfileID
            clsDataStore.Access.FillStatement(SQLstring, dt)
            If dt.Rows.Count > 0 Then
                CanAdd = dt.Rows(0).Item("prigCanAdd")
                CanModify = dt.Rows(0).Item("prigCanModify")
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            SQLstring = Nothing
            dt = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Four-flag overload with print placed before delete in both the parameter list and the query.
    ''' This is the five-flag overload without the cancel flag.
    ''' </summary>
    Public Sub wf_CheckModuleRights(ByVal modID As Long, ByRef CanAdd As Boolean, ByRef CanModify As Boolean, ByRef CanPrint As Boolean, ByRef CanDelete As Boolean)
        Dim SQLstring As String
        Dim dt As New Data.DataTable

        Try
            SQLstring = "SELECT prigCanAdd, prigCanModify, prigCanPrint, prigCanDelete FROM ProfileRights" _
                        & " WHERE modID = " & modID & " AND proID = " & log_ProfileID
            clsDataStore.Access.FillStatement(SQLstring, dt)
            If dt.Rows.Count > 0 Then
                CanAdd = dt.Rows(0).Item("prigCanAdd")
                CanModify = dt.Rows(0).Item("prigCanModify")
                CanPrint = dt.Rows(0).Item("prigCanPrint")
                CanDelete = dt.Rows(0).Item("prigCanDelete")
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            SQLstring = Nothing
            dt = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Shows the highest VerID in DataVersion in an information box. It only reports the value and
    ''' does not compare it with clg_DataVersion.
    ''' </summary>
    Public Sub wp_CurrentDataversion()
        Dim SQLstring As String
        Dim CurrentDataVersion As Long

        Try
            SQLstring = "SELECT MAX(VerID) AS MaxVerID FROM DataVersion "
            ' The value returned by GetSingleValue is converted to Long on assignment.
            CurrentDataVersion = clsDataStore.Access.GetSingleValue(SQLstring)
            MsgBox("Current Dataversion is : " & CurrentDataVersion, MsgBoxStyle.Information, "ORGANiZER")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            SQLstring = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Returns the Sunday-to-Saturday week containing today. Weekday with vbSunday gives 1 for
    ''' Sunday through 7 for Saturday, so subtracting 1 gives the days since Sunday. On a Wednesday
    ''' that is 4 − 1 = 3, so FromDate is three days back (Sunday) and ToDate is six days after it
    ''' (Saturday). Both values have no time part, since Today carries none.
    ''' </summary>
    Public Sub wp_GetCurrentWeekDate(ByRef FromDate As Date, ByRef ToDate As Date)
        Dim lg_DayofWeek As Long

        Try
            lg_DayofWeek = Weekday(Today, vbSunday)
            lg_DayofWeek = lg_DayofWeek - 1

            FromDate = Today.AddDays(-lg_DayofWeek)
            ToDate = FromDate.AddDays(6)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Returns the Sunday-to-Saturday week before the current one. td is this week's Sunday, found
    ''' as in wp_GetCurrentWeekDate; FromDate steps back seven days to the previous Sunday, and
    ''' ToDate adds six to reach the previous Saturday. On a Sunday the offset is 0, so td is today
    ''' and the range ends yesterday.
    ''' </summary>
    Public Sub wp_GetLastWeekDate(ByRef FromDate As Date, ByRef ToDate As Date)
        Dim lg_DayofWeek As Long
        Dim td As Date

        Try
            lg_DayofWeek = Weekday(Today, vbSunday)
            lg_DayofWeek = lg_DayofWeek - 1

            lg_DayofWeek = Weekday(Today, vbSunday)
            lg_DayofWeek = lg_DayofWeek - 1

            td = Today.AddDays(-lg_DayofWeek)

            FromDate = td.AddDays(-7)
            ToDate = FromDate.AddDays(6)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Returns the first and last day of the current month by building year/month/day strings and
    ''' parsing them with CDate, with the year placed first. DaysInMonth supplies the last day, so
    ''' February gives 28 or 29 and April gives 30.
    ''' </summary>
    Public Sub wp_GetThisMonthDate(ByRef FromDate As Date, ByRef ToDate As Date)
        Dim lg_toMonth, lg_tonoofdays, lg_toYear As Long
        Dim dd As Object

        Try
            lg_toMonth = Today.Month
            lg_toYear = Today.Year

            dd = lg_toYear & "/" & lg_toMonth & "/01"
            FromDate = CDate(dd)

            ' The day count is taken from the same year and month used for the first day, so both
            ' ends always fall in one month.
            lg_tonoofdays = Date.DaysInMonth(lg_toYear, lg_toMonth)
            dd = lg_toYear & "/" & lg_toMonth & "/" & lg_tonoofdays
            ToDate = CDate(dd)


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Same as wp_GetThisMonthDate, but for the previous month. AddMonths(-1) handles the change of
    ''' year: in January, dd falls in December of the prior year, and both month and year are taken
    ''' from it. The built strings are assigned straight to Date variables and converted implicitly.
    ''' </summary>
    Public Sub wp_GetLastMonthDate(ByRef FromDate As Date, ByRef ToDate As Date)
        Dim lg_toMonth, lg_tonoofdays, lg_toYear As Long
        Dim dd As Date

        Try
            dd = Today.AddMonths(-1)
            lg_toMonth = dd.Month
            lg_toYear = dd.Year


            FromDate = lg_toYear & "/" & lg_toMonth & "/01"


            lg_tonoofdays = Date.DaysInMonth(lg_toYear, lg_toMonth)
            dd = lg_toYear & "/" & lg_toMonth & "/" & lg_tonoofdays
            ToDate = dd


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Returns January 1 to December 31 of the current year. Both ends are built as year-first
    ''' strings and converted implicitly to Date when assigned.
    ''' </summary>
    Public Sub wp_GetThisYearDate(ByRef FromDate As Date, ByRef ToDate As Date)
        Dim lg_Year As Long

        Try
            lg_Year = Today.Year
            FromDate = lg_Year & "/01/01"
            ToDate = lg_Year & "/12/31"


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Same as wp_GetThisYearDate, but for the year before today's.
    ''' </summary>
    Public Sub wp_GetLastYearDate(ByRef FromDate As Date, ByRef ToDate As Date)
        Dim lg_Year As Long

        Try
            lg_Year = Today.AddYears(-1).Year
            FromDate = lg_Year & "/01/01"
            ToDate = lg_Year & "/12/31"

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Returns prigCanView of the registration-settings module for log_ProfileID. The result is
    ''' preset to False, so an error raised by the lookup leaves False. The value from
    ''' GetSingleValue is converted to Boolean on assignment.
    ''' </summary>
    Public Function wf_GetRightsRegistration() As Boolean
        Dim SQLstring As String
        Try
            wf_GetRightsRegistration = False
            SQLstring = "SELECT prigCanView FROM ProfileRights " _
                        & " WHERE proID = " & log_ProfileID & " AND ModID = " & eModules.Tools_Settings_RegisterTo
            wf_GetRightsRegistration = clsDataStore.Access.GetSingleValue(SQLstring)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Function


    ''' <summary>
    ''' Stores gs_SessionID on the Employee row of log_usrID. The next wf_Login for that user then
    ''' sees a non-empty usrSessionID and answers with the termination prompt. Single quotes in the
    ''' ID are doubled to keep it inside the literal.
    ''' </summary>
    Public Sub wp_updatesessionID()
        Dim SQLstring As String
        Try

            SQLstring = "UPDATE Employee Set usrSessionID = '" & Replace(gs_SessionID, "'", "''") & "' Where empID = " & log_usrID
            clsDataStore.Access.UpdateStatement(SQLstring)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Writes an empty string to usrSessionID for log_usrID. wf_Login treats an empty value like a
    ''' null one, so the next login for that user proceeds without the prompt. It has to run while
    ''' log_usrID still identifies the user, as it does inside wf_Login.
    ''' </summary>
    Public Sub wp_DeletesessionID()
        Dim SQLstring As String
        Try
            Dim emptysessionID As String = ""
            SQLstring = "UPDATE Employee Set usrSessionID = '" & emptysessionID & "' Where empID = " & log_usrID
            clsDataStore.Access.UpdateStatement(SQLstring)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Reads usrSessionID of log_usrID back into gs_SessionID, overwriting whatever that shared
    ''' value held.
    ''' </summary>
    Public Sub wp_getsessionID()
        Dim SQLstring As String
        Try
            SQLstring = "Select usrSessionID from Employee Where empID=" & log_usrID
            gs_SessionID = clsDataStore.Access.GetSingleValue(SQLstring)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub
#End Region

End Module
End Namespace
