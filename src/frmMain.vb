Namespace Organizer
''' <summary>
''' The MDI main window: the login comes first, then each menu item opens its form.
''' </summary>
Public Class frmMain

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The modal login runs before the main window is usable. Any result other than OK ends the
    ''' program with End. The logout timer starts only after a successful login.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Using lo_Login As New frmLogin
            ' Using disposes the login form once it closes, whatever the result.
            If lo_Login.ShowDialog(Me) <> System.Windows.Forms.DialogResult.OK Then End
        End Using
        tmrlogout.Start()
    End Sub

    Private Sub frmMain_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The timer is stopped first so no tick runs while the window closes.
        tmrlogout.Stop()
        ' The session row is deleted only when a user is logged in and a session ID exists. A
        ' timer logout has already zeroed log_usrID, so it skips this step.
        If log_usrID <> 0 And gs_SessionID <> "" Then wp_DeletesessionID()
        ' ExitThread ends the message loop, so closing the main window ends the program.
        Application.ExitThread()
    End Sub

    ''' <summary>
    ''' Ends the program when the user's session was cleared by Force Logout.
    ''' </summary>
    Private Sub tmrlogout_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrlogout.Tick
        ' wp_getsessionID reloads gs_SessionID. An empty result means the session row is gone.
        wp_getsessionID()
        If gs_SessionID = "" Then
            tmrlogout.Stop()
            MsgBox("Your session has been terminated by the administrator.", MsgBoxStyle.Information, "ORGANiZER")
            ' log_usrID is zeroed so FormClosed does not try to delete a session that is already
            ' gone.
            log_usrID = 0
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Opens the form kept in the given ObjectForm variable as a child of the main window, or
    ''' brings it to the front when it is open already.
    ''' </summary>
    Private Sub wp_Open(Of T As {Form, New})(ByRef ao_Form As T)
        Me.Cursor = Cursors.WaitCursor
        Try
            ' The variable is passed ByRef, so the new instance is written back to the shared
            ' ObjectForm variable. A closed form leaves a disposed object in that variable, so it
            ' is recreated rather than activated.
            If IsNothing(ao_Form) OrElse ao_Form.IsDisposed Then
                ao_Form = New T
                ' Each form is parented to ow_Main, so it opens inside the MDI window.
                ao_Form.MdiParent = ow_Main
                ao_Form.Show()
            Else
                ao_Form.Activate()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiEmployee_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiEmployee.Click
        ' Each menu handler passes its own shared variable. That keeps at most one instance of
        ' each form open through this path.
        wp_Open(objfrmEmployee)
    End Sub

    Private Sub tsmiParentCompany_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiParentCompany.Click
        wp_Open(objfrmPCompany)
    End Sub

    Private Sub tsmiParameter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiParameter.Click
        wp_Open(objfrmParameter)
    End Sub

    Private Sub tsmiRegions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiRegions.Click
        wp_Open(objfrmRegion)
    End Sub

    Private Sub tsmiProduct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiProduct.Click
        wp_Open(objfrmProduct)
    End Sub

    Private Sub tsmiNonStockProduct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiNonStockProduct.Click
        wp_Open(objfrmNonStockProduct)
    End Sub

    Private Sub tsmiCustomer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiCustomer.Click
        wp_Open(objfrmCustomer)
    End Sub

    Private Sub tsmiTax_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiTax.Click
        wp_Open(objfrmTax)
    End Sub

    Private Sub tsmiDBOrder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiDBOrder.Click
        wp_Open(objfrmDBOrder)
    End Sub

    Private Sub tsmiDBReceiving_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiDBReceiving.Click
        wp_Open(objfrmDBReceiving)
    End Sub

    Private Sub tsmiDBInstallation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiDBInstallation.Click
        wp_Open(objfrmDBInstallation)
    End Sub

    Private Sub tsmiSMOrder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiSMOrder.Click
        wp_Open(objfrmSMOrder)
    End Sub

    Private Sub tsmiSMReceiving_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiSMReceiving.Click
        wp_Open(objfrmSMReceiving)
    End Sub

    Private Sub tsmiCheckStock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiCheckStock.Click
        wp_Open(objfrmSMCheckStock)
    End Sub

    Private Sub tsmiPurchaseOrder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiPurchaseOrder.Click
        wp_Open(objfrmLBPurchaseOrder)
    End Sub

    Private Sub tsmiDeliveryChallan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiDeliveryChallan.Click
        wp_Open(objfrmLBDeliveryChallan)
    End Sub

    Private Sub tsmiBill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiBill.Click
        wp_Open(objfrmLBBill)
    End Sub

    Private Sub tsmiInstallation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiInstallation.Click
        wp_Open(objfrmLBInstallation)
    End Sub

    Private Sub tsmiRBPurchaseOrder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiRBPurchaseOrder.Click
        wp_Open(objfrmRBPurchaseOrder)
    End Sub

    Private Sub tsmiRBDeliveryChallan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiRBDeliveryChallan.Click
        wp_Open(objfrmRBDeliveryChallan)
    End Sub

    Private Sub tsmiRBBill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiRBBill.Click
        wp_Open(objfrmRBBill)
    End Sub

    Private Sub tsmiRBInstallation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiRBInstallation.Click
        wp_Open(objfrmRBInstallation)
    End Sub

    Private Sub tsmiNSPPO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiNSPPO.Click
        wp_Open(objfrmNSPurchaseOrder)
    End Sub

    Private Sub tsmiNSPDC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiNSPDC.Click
        wp_Open(objfrmNSDeliveryChallan)
    End Sub

    Private Sub tsmiNSPBill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiNSPBill.Click
        wp_Open(objfrmNSBill)
    End Sub

    Private Sub tsmiCustomerPayment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiCustomerPayment.Click
        wp_Open(objfrmCustomerPayment)
    End Sub

    Private Sub tsmiUnclearedCheques_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiUnclearedCheques.Click
        wp_Open(objfrmUnclearedCheques)
    End Sub

    Private Sub tsmiParentPayment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiParentPayment.Click
        wp_Open(objfrmParentPayment)
    End Sub

    Private Sub tsmiComplaint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiComplaint.Click
        wp_Open(objfrmComplaint)
    End Sub

    Private Sub tsmiAssign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiAssign.Click
        wp_Open(objfrmServiceAssign)
    End Sub

    Private Sub tsmiSolved_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiSolved.Click
        wp_Open(objfrmServiceSolved)
    End Sub

    Private Sub tsmiNewAMC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiNewAMC.Click
        wp_Open(objfrmNewAMC)
    End Sub

    Private Sub tsmiRenewAMC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiRenewAMC.Click
        wp_Open(objfrmRenewAMC)
    End Sub

    Private Sub tsmiCardNO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiCardNO.Click
        wp_Open(objfrmCardNo)
    End Sub

    Private Sub tsmiServiceBill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiServiceBill.Click
        wp_Open(objfrmServiceBill)
    End Sub

    Private Sub tsmiReports_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiReports.Click
        wp_Open(objfrmReports)
    End Sub

    Private Sub tsmiDashBoard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiDashBoard.Click
        wp_Open(objfrmDashboard)
    End Sub

    Private Sub tsmiProfile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiProfile.Click
        wp_Open(objfrmProfile)
    End Sub

    Private Sub tsmiUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiUser.Click
        wp_Open(objfrmUser)
    End Sub

    Private Sub tsmiChangePassword_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiChangePassword.Click
        wp_Open(objfrmChangePassword)
    End Sub

    Private Sub tsmiBillSeries_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiBillSeries.Click
        ' These dialogs open modally through the form's default instance, not as MDI children, and
        ' block the main window until closed.
        frmBillSeries.ShowDialog()
    End Sub

    Private Sub tsmiCompanyType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiCompanyType.Click
        frmCompanyType.ShowDialog()
    End Sub

    Private Sub tsmiforcelogout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiforcelogout.Click
        frmForceLogin.ShowDialog()
    End Sub

    Private Sub tsmicreatedatabase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmicreatedatabase.Click
        frmAdminSql.ShowDialog()
    End Sub

    Private Sub tsmiBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiBackup.Click
        ' The backup path is read before the backup runs. The success message, with the folder
        ' used, appears only when wf_Backup returns True.
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim lo_Bakup As New clsBakup
            lo_Bakup.wp_ReadBackupPath()
            If lo_Bakup.wf_Backup() Then
                MsgBox("Backup completed successfully at " & lo_Bakup.wf_BackupFolder(), MsgBoxStyle.Information, "ORGANiZER")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiRestore.Click
        Try
            Dim lo_Bakup As New clsBakup
            lo_Bakup.wp_ReadBackupPath()
            ' Nothing is restored unless the user answers Yes. The wait cursor is set only after
            ' that answer.
            If MessageBox.Show("The data of " & comm_sw_depName & " will be replaced by its backup." & vbCrLf & "Are you sure you want to Restore ?", "About to Restore", _
                 MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Me.Cursor = Cursors.WaitCursor
                If lo_Bakup.wf_Restore() Then
                    MsgBox("Restore completed successfully from " & lo_Bakup.wf_BackupFolder(), MsgBoxStyle.Information, "ORGANiZER")
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        ' The cursor is reset after the Try block, so it returns to an arrow after a refusal, a
        ' failure or success.
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiSwitchCompany_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiSwitchCompany.Click
        frmSwitchCompany.ShowDialog()
    End Sub

    Private Sub tsmiSwitchYear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiSwitchYear.Click
        frmSwitchYear.ShowDialog()
    End Sub

    Private Sub tsmiDepartment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiDepartment.Click
        frmRegister.ShowDialog()
    End Sub

    Private Sub tsmiAddfinancialYear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiAddfinancialYear.Click
        frmAddFinYear.ShowDialog()
    End Sub

    Private Sub tsmiNewINISettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiNewINISettings.Click
        frmAdmin.ShowDialog()
    End Sub

    Private Sub tsmicontrolpanel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmicontrolpanel.Click
        frmControlPanel.ShowDialog()
    End Sub

    Private Sub tsmiCurrentDV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiCurrentDV.Click
        wp_CurrentDataversion()
    End Sub

    Private Sub tsmitwoToThreee_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmitwoToThreee.Click
        ' Each upgrade item passes the data version number it moves the data to. Here that is 3,
        ' and the items below pass 4, 5 and 6.
        clsDataVer.wf_DataVersion(3)
    End Sub

    Private Sub tsmiThreeToFour_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiThreeToFour.Click
        clsDataVer.wf_DataVersion(4)
    End Sub

    Private Sub tsmi4to5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmi4to5.Click
        clsDataVer.wf_DataVersion(5)
    End Sub

    Private Sub tsmi5to6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmi5to6.Click
        clsDataVer.wf_DataVersion(6)
    End Sub

    Private Sub tsmiGalbetia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiGalbetia.Click, tsmiOrganizer.Click
        Try
            ' The address is built from the clicked item's text. The returned Process can be
            ' Nothing when the shell hands the page to a running browser. Disposing it only frees
            ' the handle; the browser keeps running.
            Dim lo_Started As Process = Process.Start("http://" & CType(sender, ToolStripMenuItem).Text)
            If lo_Started IsNot Nothing Then lo_Started.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub tsmiGettingStarted_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiGettingStarted.Click
        ' The query string tags the visit with the product edition.
        wp_ProcessInfo("http://www.galbetia.example/organizer/index.htm?Source=Organizer_" & Product_Edition & "_Exe")
    End Sub

    Private Sub tsmOTV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmOTV.Click
        wp_ProcessInfo("http://www.galbetia.example/Organizer/video/quick_tour_service.htm")
    End Sub

    ''' <summary>
    ''' Opens the page in the default browser, as the splash does; a failure is shown, not thrown.
    ''' </summary>
    Private Sub wp_ProcessInfo(ByVal ProcessName As String)
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim lsi_ProcessInfo As New ProcessStartInfo
            lsi_ProcessInfo.FileName = ProcessName
            ' UseShellExecute lets the shell open the target in its associated program, such as a
            ' browser or mail client.
            lsi_ProcessInfo.UseShellExecute = True
            lsi_ProcessInfo.WindowStyle = ProcessWindowStyle.Maximized
            Dim lo_Started As Process = Process.Start(lsi_ProcessInfo)
            If lo_Started IsNot Nothing Then lo_Started.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiExit.Click
        ' Closing raises FormClosed, which deletes the session and ends the program.
        Me.Close()
    End Sub
End Class
End Namespace
