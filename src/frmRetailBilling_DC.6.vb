' Loads and displays retail delivery challans (DCs with billing type 7) and sets which toolbar
' buttons the user may use. wp_RetFromOdrNo looks up one DC by number for the current year and
' department, fills the header fields and then picks the detail-grid routine by whether the DC is
' cancelled. The rights routines set the shared wb_* flags through wf_CheckModuleRights and turn
' toolbar items on or off from them. Other routines list a customer's DCs, open the report dialog
' for the loaded DC, show the trial-licence count and start an external process.
Imports Infragistics.Win.UltraWinGrid
Namespace Organizer
Partial Public Class frmRetailBilling_DC
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    '-- These Values are used to carry the user Acess Rights --

    Private Sub wp_RetFromOdrNo()
        Dim ls_SQL As String
        Dim dt_Select As New DataTable
        Try
            ' Reset first so that a number with no matching row leaves wl_DchID at 0, which the
            ' not-found test below relies on.
            wl_DchID = 0
            ' Matches on DC number, year, department and billing type 7. The LEFT JOIN keeps DCs
            ' that have no PO; their PO column is then null. PO is built as the PO number as text,
            ' a space, then the billing name.
            ls_SQL = "SELECT dcHeader.dchID, dcHeader.dchNumber, dcHeader.dchDate, dcHeader.pohID, dcHeader.dchDeliveryName, dcHeader.dchDeliveryAddress, dcHeader.dchDespatchTo, dcHeader.dchThrough, dcHeader.dchDocumentThrough, dcHeader.dchForm, dcHeader.dchCancelledDate, dcHeader.dchCancelledReason, dcHeader.dchDCSeries," & ClsFieldParser.ConvertToString("poHeader.pohNumber") & "+' '+poHeader.pohBillingname as PO FROM dcHeader LEFT JOIN poHeader ON dcHeader.pohID = poHeader.pohID WHERE dchNumber = " & wl_DCNumber & _
           " AND dcHeader.YearID = " & ObjectForm.comm_lw_YearID & " AND dcHeader.depID = " & ObjectForm.comm_lw_depID & "" & _
           " AND dchBillingType_lstID = 7"
            clsDataStore.Access.FillStatement(ls_SQL, dt_Select)
            ' Clears old values before filling. Unbinding the PO combo lets the next lines set its
            ' Text directly to the DC's PO string.
            wp_Clear()
            cboPONumber.DataSource = Nothing
            If dt_Select.Rows.Count > 0 Then
                ' Only the first row is read; the number, year, department and type filter is
                ' expected to match at most one header.
                If dt_Select.Rows(0).IsNull("dchID") Then wl_DchID = 0 Else wl_DchID = CLng(dt_Select.Rows(0)("dchID"))
                If dt_Select.Rows(0).IsNull("dchNumber") Then txtRBDCNo.Text = "" Else txtRBDCNo.Text = CStr(dt_Select.Rows(0)("dchNumber"))
                If dt_Select.Rows(0).IsNull("dchDate") Then dtpRBDCDate.Value = CDate("NULL") Else dtpRBDCDate.Value = CDate(dt_Select.Rows(0)("dchDate"))
                If dt_Select.Rows(0).IsNull("pohID") Then wl_PohID = 0 Else wl_PohID = CLng(dt_Select.Rows(0)("pohID"))
                ' In a one-line If...Else, every statement after the colon belongs to the Else
                ' part, so the combo is locked only when the DC has a PO.
                If dt_Select.Rows(0).IsNull("PO") Then cboPONumber.Text = "" Else cboPONumber.Text = CStr(dt_Select.Rows(0)("PO")) : cboPONumber.Enabled = False
                If dt_Select.Rows(0).IsNull("dchDeliveryName") Then txtDeliveryName.Text = "" Else txtDeliveryName.Text = CStr(dt_Select.Rows(0)("dchDeliveryName"))
                If dt_Select.Rows(0).IsNull("dchDeliveryAddress") Then txtDeliveryAddress.Text = "" Else txtDeliveryAddress.Text = CStr(dt_Select.Rows(0)("dchDeliveryAddress"))
                If dt_Select.Rows(0).IsNull("dchDespatchTo") Then txtDispathTo.Text = "" Else txtDispathTo.Text = CStr(dt_Select.Rows(0)("dchDespatchTo"))
                If dt_Select.Rows(0).IsNull("dchThrough") Then txtThrough.Text = "" Else txtThrough.Text = CStr(dt_Select.Rows(0)("dchThrough"))
                If dt_Select.Rows(0).IsNull("dchDocumentThrough") Then txtDocThrough.Text = "" Else txtDocThrough.Text = CStr(dt_Select.Rows(0)("dchDocumentThrough"))
                If dt_Select.Rows(0).IsNull("dchForm") Then txtFrom.Text = "" Else txtFrom.Text = CStr(dt_Select.Rows(0)("dchForm"))
                If dt_Select.Rows(0).IsNull("dchDCSeries") Then txtDCSeries.Text = "" Else txtDCSeries.Text = CStr(dt_Select.Rows(0)("dchDCSeries"))

                ' Both labels are shown and the cancel text is set only in the Else part. The
                ' remarks label's visibility is later used as the "cancelled" flag that picks the
                ' grid routine.
                If dt_Select.Rows(0).IsNull("dchCancelledDate") Then lblCancelRemarks.Visible = False : lblCancelTitle.Visible = False Else lblCancelRemarks.Visible = True : lblCancelTitle.Visible = True : lblCancelRemarks.Text = "Cancelled Date: " & dt_Select.Rows(0)("dchCancelledDate") & vbNewLine & "Cancelled Reason: " & vbNewLine & dt_Select.Rows(0)("dchCancelledReason")
            End If
            ' A wl_DchID of 0 means no row matched, or the row had a null ID.
            If wl_DchID = 0 Then
                MsgBox("DC No. does not exists !", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Invalid DC No.")
                wp_Clear()
                ' The PO combo was unbound above, so it has to be filled again after a failed
                ' lookup.
                wp_FillComboPO()
                Return
            Else
                ' Cancelled DCs use their own grid fill and table styles instead of the normal
                ' detail ones.
                If lblCancelRemarks.Visible = True Then
                    'Fill the Grid
                    wp_RetAfterCancel()
                    wp_AddTblStlAfterCancel()
                Else
                    'Fill the grid with PO No.
                    wp_RetrieveDCDetails()
                    wp_AddTableStyles()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "ORGANiZER")
        Finally
            ls_SQL = Nothing
            dt_Select = Nothing
        End Try
    End Sub
    Private Sub wp_New()
        Try
            ' On a laptop install no rights are applied, so the toolbar stays as it is.
            If ModLogin.bg_Laptop = False Then
                Call wp_CheckRightsOnNew()
                Call wp_CheckRightsOnLoad()
            End If
            wl_DchID = 0
            wp_Clear()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "ORGANiZER")
        End Try
    End Sub

    Private Sub wp_FillGridDC_CustomerID(ByVal CusID As Long)
        Dim ls_SQL As String
        Try
            ' Lists billing-type-7 DCs for the current year and department, filtered by the form
            ' field wl_CusID. The DataTable is bound to the header grid as returned.
            ls_SQL = "SELECT dc.dchID, po.cusID, dc.dchNumber, dc.dchDate, dc.dchDeliveryName, dc.dchDeliveryAddress" & _
                            " FROM dcHeader AS dc" & _
                            " LEFT JOIN PoHeader AS po ON dc.pohID = po.pohID" & _
                            " WHERE(((dc.dchBillingType_lstID) = 7) AND ((dc.YearID) = " & comm_lw_YearID & ") And ((dc.depId)  = " & comm_lw_depID & ")) AND dc.CusID = " & wl_CusID & ""
            grdRBDCHeader.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "ORGANiZER")
        End Try
    End Sub

    Private Sub wp_CheckRightsOnLoad()
        Try
            ' A profile ID of -1 skips all checks and leaves the toolbar unchanged.
            If ModLogin.log_ProfileID = -1 Then
                Exit Sub
            End If
            ' Loads the Add, Edit, Print, Delete and Cancel rights for module 18 into the wb_*
            ' fields. The grid-click and new-record routines read these fields later.
            Call wf_CheckModuleRights(18, wb_Add, wb_Edit, wb_Print, wb_Delete, wb_Cancel)
            If Not wb_Add Then
                tsRBDC.Items(0).Enabled = False
                tsRBDC.Items(2).Enabled = False
            ElseIf wb_Add Then
                tsRBDC.Items(0).Enabled = True
                tsRBDC.Items(2).Enabled = True
            End If
            ' This only handles both rights being False or both True. For Add=True and Edit=False,
            ' item 2 keeps the Enabled value set just above.
            If wb_Edit = False And wb_Add = False Then
                tsRBDC.Items(2).Enabled = False
            ElseIf wb_Edit = True And wb_Add = True Then
                tsRBDC.Items(2).Enabled = True
            End If
            If wb_Add = True And wb_Print = True Then
                tsRBDC.Items(6).Enabled = True
                tsRBDC.Items(4).Enabled = True

            Else
                tsRBDC.Items(6).Enabled = False
                tsRBDC.Items(4).Enabled = False
            End If
            ' This overrides item 4 from the block above. Example: Add=True, Edit=False,
            ' Print=True gives item 6 enabled, while item 4 is turned on and then off here.
            If wb_Edit = True And wb_Print = True Then
                tsRBDC.Items(4).Enabled = True

            Else
                tsRBDC.Items(4).Enabled = False
            End If
            If wb_Delete = False Then
                tsRBDC.Items(8).Enabled = False

            Else
                tsRBDC.Items(8).Enabled = True
            End If
            If wb_Cancel = True Then
                tsbrbcanceldc.Enabled = True
            ElseIf wb_Cancel = False Then
                tsbrbcanceldc.Enabled = False

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "ORGANiZER")
        End Try
    End Sub

    Private Sub wp_CheckRightsOnGridClick()
        Try
            If ModLogin.log_ProfileID = -1 Then
                Exit Sub
            End If
            If wb_Edit = True Then
                tsRBDC.Items(2).Enabled = True
            ElseIf wb_Edit = False Then
                tsRBDC.Items(2).Enabled = False
            End If
            If wb_Add = True And wb_Print = True Then
                tsRBDC.Items(6).Enabled = True
                tsRBDC.Items(4).Enabled = True
            Else
                tsRBDC.Items(6).Enabled = False
                tsRBDC.Items(4).Enabled = False
            End If
            ' This overwrites items 6 and 4 from the previous block, so their final state depends
            ' only on Edit and Print.
            If wb_Edit = True And wb_Print = True Then
                tsRBDC.Items(6).Enabled = True
                tsRBDC.Items(4).Enabled = True
            Else
                tsRBDC.Items(6).Enabled = False
                tsRBDC.Items(4).Enabled = False
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "ORGANiZER")
        End Try
    End Sub

    Private Sub wp_CheckRightsOnNew()
        Try
            If ModLogin.log_ProfileID = -1 Then
                Exit Sub
            End If
            ' Item 2 is enabled when either Edit or Add is granted.
            If wb_Edit = True Then
                tsRBDC.Items(2).Enabled = True
            ElseIf wb_Edit = False And wb_Add = True Then
                tsRBDC.Items(2).Enabled = True
            End If
            If wb_Add = True And wb_Print = True Then
                tsRBDC.Items(6).Enabled = True
            Else
                ' Without both Add and Print, item 2 is disabled as well, overriding the enable
                ' above.
                tsRBDC.Items(6).Enabled = False
                tsRBDC.Items(2).Enabled = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "ORGANiZER")
        End Try
    End Sub

    Private Sub wp_GetReport()
        Try
            ' The report form receives the loaded DC's ID and the "RetailDC" key. It runs modally
            ' and is disposed once it closes.
            Dim obj As New frmReportLB_PO
            obj.wl_ID = wl_DchID
            obj.ws_POName = "RetailDC"
            obj.ShowDialog()
            obj.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "ORGANiZER")
        End Try
    End Sub

    Private Sub wp_TrialCount()
        Dim ls_SQL As String
        Dim ll_Count As Long
        Try
            ' Runs only for licence type 0. The count covers every billing-type-7 DC, with no year
            ' or department filter, and is shown against 10.
            If ModLogin.lg_LicenseType = 0 Then
                lblTrialCount.Visible = True
                ls_SQL = "SELECT COUNT(1) FROM dcHeader Where dchBillingType_lstID = 7"
                ll_Count = CLng(clsDataStore.Access.GetSingleValue(ls_SQL))
                lblTrialCount.Text = "Trial Version Total : " & ll_Count & "/10"
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "ORGANiZER")
        Finally
            ls_SQL = Nothing
            ll_Count = 0
        End Try
    End Sub
    Private Sub wp_ProcessInfo(ByVal ProcessName As String)
        Try
            Dim pro As New Process() 'executableProcess 
            Dim psi As New ProcessStartInfo() 'new process 
            psi.FileName = ProcessName 'set the filename as Location specific process 
            ' With UseShellExecute set, ProcessName can be a document path opened by its
            ' associated program, not only an executable.
            psi.UseShellExecute = True 'set the UseShellExecute true 
            psi.WindowStyle = ProcessWindowStyle.Maximized ' Maximized specific Process 
            pro.StartInfo = psi
            pro.Start() 'Start a new process 
            ' Dispose frees this Process object's resources; the started program keeps running.
            pro.Dispose()
            psi = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "ORGANiZER")
        End Try
    End Sub
End Class
End Namespace
