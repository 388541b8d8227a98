' Handles delivery challans of billing type 2, stored as dcHeader rows, for the current year and
' department. It loads one challan by number into the form, lists challans by customer in a grid,
' sets toolbar buttons from module rights, hides fields for one edition, shows a trial count, and
' opens reports or files. wp_RetFromOdrNo sets wl_DchID and wl_PohID, which the later retrieval
' and report steps rely on. The rights methods read the wb_ flags that wp_CheckRightsOnLoad gets
' from wf_CheckModuleRights. wp_New runs the New check before that call, so at that point the New
' check sees whatever flags were already set.
Namespace Organizer
Partial Public Class frmLocalBilling_DC
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    ''' <summary>
    ''' Looks up the challan numbered wl_DCNumber in the current year and department. wl_DchID is
    ''' reset to 0 first, so a missing row or a null dchID both end in the "does not exist" branch
    ''' below. The PO column joins the converted PO number, a space and the billing name, so PO 15
    ''' with billing name "North" shows as "15 North".
    ''' </summary>
    Private Sub wp_RetFromOdrNo()
        Dim ls_Sql As String
        Dim ds_Get As New DataTable
        Try
            wl_DchID = 0

            ls_Sql = "SELECT dcHeader.dchID, dcHeader.dchNumber, dcHeader.dchDate, dcHeader.pohID, dcHeader.dchDeliveryName, dcHeader.dchDeliveryAddress, dcHeader.dchDespatchTo, dcHeader.dchThrough, dcHeader.dchDocumentThrough," _
            & " dcHeader.dchForm, dcHeader.dchCancelledDate, dcHeader.dchCancelledReason, dcHeader.dchDCSeries," & ClsFieldParser.ConvertToString("poHeader.pohNumber") & " +' '+poHeader.pohBillingname" _
            & " as PO FROM dcHeader LEFT JOIN poHeader ON dcHeader.pohID = poHeader.pohID" _
            & " WHERE dchNumber = " & wl_DCNumber & " AND dcHeader.YearID = " & ObjectForm.comm_lw_YearID & " AND dcHeader.depID = " & ObjectForm.comm_lw_depID & " AND dchBillingType_lstID = 2"

            ClsDataStore.Access.FillStatement(ls_Sql, ds_Get)
            ' Clearing after the fetch but before filling means every field shows only the fetched
            ' row. Dropping the DataSource lets the combo take the PO text directly.
            wp_Clear()
            cboPONumber.DataSource = Nothing

            If ds_Get.Rows.Count > 0 Then

                If ds_Get.Rows(0).IsNull("dchID") Then wl_DchID = 0 Else wl_DchID = ds_Get.Rows(0).Item("dchID")
                If ds_Get.Rows(0).IsNull("dchNumber") Then txtLBDCNo.Text = "" Else txtLBDCNo.Text = ds_Get.Rows(0).Item("dchNumber")
                If Not ds_Get.Rows(0).IsNull("dchDate") Then dtpLBDCDate.Value = ds_Get.Rows(0).Item("dchDate")
                If ds_Get.Rows(0).IsNull("pohID") Then wl_PohID = 0 Else wl_PohID = ds_Get.Rows(0).Item("pohID")
                ' In this single-line If, the statement after the colon belongs to the Else
                ' branch, so the combo is locked only when a PO text exists.
                If ds_Get.Rows(0).IsNull("PO") Then cboPONumber.Text = "" Else cboPONumber.Text = ds_Get.Rows(0).Item("PO") : cboPONumber.Enabled = False
                If ds_Get.Rows(0).IsNull("dchDeliveryName") Then txtDeliveryName.Text = "" Else txtDeliveryName.Text = ds_Get.Rows(0).Item("dchDeliveryName")
                If ds_Get.Rows(0).IsNull("dchDeliveryAddress") Then txtDeliveryAddress.Text = "" Else txtDeliveryAddress.Text = ds_Get.Rows(0).Item("dchDeliveryAddress")
                If ds_Get.Rows(0).IsNull("dchDespatchTo") Then txtDispathTo.Text = "" Else txtDispathTo.Text = ds_Get.Rows(0).Item("dchDespatchTo")
                If ds_Get.Rows(0).IsNull("dchThrough") Then txtThrough.Text = "" Else txtThrough.Text = ds_Get.Rows(0).Item("dchThrough")
                If ds_Get.Rows(0).IsNull("dchDocumentThrough") Then txtDocThrough.Text = "" Else txtDocThrough.Text = ds_Get.Rows(0).Item("dchDocumentThrough")
                If ds_Get.Rows(0).IsNull("dchForm") Then txtFrom.Text = "" Else txtFrom.Text = ds_Get.Rows(0).Item("dchForm")
                If ds_Get.Rows(0).IsNull("dchDCSeries") Then txtDCSeries.Text = "" Else txtDCSeries.Text = ds_Get.Rows(0).Item("dchDCSeries")

                ' Whether the cancelled labels are visible is the only marker the branch below
                ' uses to choose the cancelled or the normal detail path.
                If ds_Get.Rows(0).IsNull("dchCancelledDate") Then
                    lblCancelRemarks.Visible = False
                    lblCancelTitle.Visible = False
                Else
                    lblCancelRemarks.Visible = True
                    lblCancelTitle.Visible = True
                    lblCancelRemarks.Text = "Cancelled Date: " & ds_Get.Rows(0).Item("dchCancelledDate") & vbNewLine & _
                                            "Cancelled Reason: " & vbNewLine & ds_Get.Rows(0).Item("dchCancelledReason")
                End If

            End If

            ' With no match, the message is shown, the form is cleared again and the PO list is
            ' refilled for a fresh entry.
            If wl_DchID = 0 Then
                MsgBox("DC No. does not exists !", MsgBoxStyle.Exclamation, "Invalid DC No.")
                wp_Clear()
                wp_FillComboPO()
            Else
                If lblCancelRemarks.Visible = True Then
                    wp_RetAfterCancel()
                    wp_AddTblStlAfterCancel()
                Else
                    wp_RetrieveDCDetails()
                    wp_AddTableStyles()
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ls_Sql = Nothing
            ds_Get = Nothing

        End Try
    End Sub
    Private Sub wp_New()
        Try
            ' On a laptop login the rights checks are skipped, so the toolbar keeps its current
            ' enabled states.
            If ModLogin.bg_Laptop = False Then
                wp_CheckRightsOnNew()
                wp_CheckRightsOnLoad()
            End If
            wl_DchID = 0
            wp_Clear()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub
    ''' <summary>
    ''' Binds all type 2 challans of the current year and department for one customer to the header
    ''' grid. The customer filter reads the form field wl_CusID.
    ''' </summary>
    Private Sub wp_FillGridDC_CustomerID(ByVal CusID As Long)
        Dim ls_sql As String
        Try
            ls_sql = "SELECT dc.dchID, po.cusID, dc.dchNumber, dc.dchDate, dc.dchDeliveryName, dc.dchDeliveryAddress FROM dcHeader AS dc LEFT JOIN PoHeader AS po ON dc.pohID = po.pohID " & _
                     "WHERE(((dc.dchBillingType_lstID) = 2) AND ((dc.YearID) = " & ObjectForm.comm_lw_YearID & ") And ((dc.depId)  = " & ObjectForm.comm_lw_depID & ")) AND dc.cusID=" & wl_CusID
            grdLBDCHeader.DataSource = ClsDataStore.Access.FillStatement(ls_sql)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ls_sql = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' A profile ID of -1 skips every check. Otherwise module 14 rights fill the wb_ flags. Later
    ''' blocks override earlier ones. For example, with Add and Print true and Edit false, items 0
    ''' and 2 are enabled, the Edit/Add block leaves item 2 unchanged, item 6 ends enabled and item
    ''' 4 ends disabled.
    ''' </summary>
    Private Sub wp_CheckRightsOnLoad()

        Try
            If ModLogin.log_ProfileID <> -1 Then
                ModLogin.wf_CheckModuleRights(14, wb_Add, wb_Edit, wb_Print, wb_Delete, wb_Cancel)
                If wb_Add = False Then
                    tsLBDC.Items(0).Enabled = False
                    tsLBDC.Items(2).Enabled = False
                ElseIf wb_Add = True Then
                    tsLBDC.Items(0).Enabled = True
                    tsLBDC.Items(2).Enabled = True
                End If

                If wb_Edit = False And wb_Add = False Then
                    tsLBDC.Items(2).Enabled = False
                ElseIf wb_Edit = True And wb_Add = True Then
                    tsLBDC.Items(2).Enabled = True
                End If


                If wb_Add = True And wb_Print = True Then
                    tsLBDC.Items(6).Enabled = True
                    tsLBDC.Items(4).Enabled = True
                Else
                    tsLBDC.Items(6).Enabled = False
                    tsLBDC.Items(4).Enabled = False
                End If
                If wb_Edit = True And wb_Print = True Then
                    tsLBDC.Items(4).Enabled = True
                Else
                    tsLBDC.Items(4).Enabled = False
                End If
                If wb_Delete = False Then
                    tsLBDC.Items(8).Enabled = False
                Else
                    tsLBDC.Items(8).Enabled = True
                End If

                If wb_Cancel Then
                    tsbcanceldc.Enabled = True
                ElseIf wb_Cancel = False Then
                    tsbcanceldc.Enabled = False
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub
    ''' <summary>
    ''' Item 2 follows the Edit flag. The second print block overwrites the first, so items 6 and 4
    ''' depend only on Edit and Print. With Add and Print true and Edit false, both end disabled.
    ''' </summary>
    Private Sub wp_CheckRightsOnGridClick()

        Try
            If ModLogin.log_ProfileID <> -1 Then
                If wb_Edit = True Then
                    tsLBDC.Items(2).Enabled = True
                ElseIf wb_Edit = False Then
                    tsLBDC.Items(2).Enabled = False
                End If


                If wb_Add = True And wb_Print = True Then
                    tsLBDC.Items(6).Enabled = True
                    tsLBDC.Items(4).Enabled = True
                Else
                    tsLBDC.Items(6).Enabled = False
                    tsLBDC.Items(4).Enabled = False
                End If
                If wb_Edit = True And wb_Print = True Then
                    tsLBDC.Items(6).Enabled = True
                    tsLBDC.Items(4).Enabled = True
                Else
                    tsLBDC.Items(6).Enabled = False
                    tsLBDC.Items(4).Enabled = False
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub
    ''' <summary>
    ''' Item 2 is enabled when Edit or Add is set. If Add and Print are not both set, items 6 and 2
    ''' are disabled, which overrides that first step.
    ''' </summary>
    Private Sub wp_CheckRightsOnNew()
        Try
            If ModLogin.log_ProfileID <> -1 Then
                If wb_Edit = True Then
                    tsLBDC.Items(2).Enabled = True
                ElseIf wb_Edit = False And wb_Add = True Then
                    tsLBDC.Items(2).Enabled = True
                End If

                If wb_Add = True And wb_Print = True Then
                    tsLBDC.Items(6).Enabled = True
                Else
                    tsLBDC.Items(6).Enabled = False
                    tsLBDC.Items(2).Enabled = False
                End If

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub
    ''' <summary>
    ''' Opens the report form modally for the challan currently loaded. If nothing is loaded,
    ''' wl_DchID is 0.
    ''' </summary>
    Private Sub wp_GetReport()
        Try
            Dim lfrm_View As New frmReportLB_PO
            lfrm_View.wl_ID = wl_DchID
            lfrm_View.ws_POName = "LocalDC"
            lfrm_View.ShowDialog()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally

        End Try
    End Sub
    ''' <summary>
    ''' Only edition 3 hides the dispatch, through, document-through and from fields.
    ''' wp_RetFromOdrNo still fills these boxes while they are hidden.
    ''' </summary>
    Private Sub wp_SetControlEdition()
        Try
            Dim lw_edition As Long
            lw_edition = ModLogin.lg_Edition
            Select Case lw_edition
                Case Is = 3
                    lblDispatch.Visible = False
                    lblThrough.Visible = False
                    lblDocThrough.Visible = False
                    lblFrom.Visible = False
                    txtDispathTo.Visible = False
                    txtThrough.Visible = False
                    txtDocThrough.Visible = False
                    txtFrom.Visible = False
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub
    ''' <summary>
    ''' Only license type 0 shows the label. The count covers all type 2 challans in any year or
    ''' department, so 7 rows display as "Trial Version Total : 7/10".
    ''' </summary>
    Private Sub wp_TrialCount()
        Dim ls_SqlPC As String
        Dim lg_TotalPC As Long
        Try
            If ModLogin.lg_LicenseType = 0 Then
                lblTrialCount.Visible = True
                ls_SqlPC = "SELECT COUNT(1) FROM dcHeader Where dchBillingType_lstID = 2"
                lg_TotalPC = ClsDataStore.Access.GetSingleValue(ls_SqlPC)

                lblTrialCount.Text = "Trial Version Total : " & lg_TotalPC & "/10"
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ls_SqlPC = Nothing
            lg_TotalPC = Nothing
        End Try

    End Sub
    ''' <summary>
    ''' With UseShellExecute set, ProcessName can be a document or anything the shell can open, not
    ''' just an executable. Any start failure is caught and shown as a message.
    ''' </summary>
    Private Sub wp_ProcessInfo(ByVal ProcessName As String)
        Try
            Dim loProcess As Process = New Process
            Dim loProcessInfo As ProcessStartInfo = New ProcessStartInfo

            loProcessInfo.FileName = ProcessName
            loProcessInfo.UseShellExecute = True
            loProcessInfo.WindowStyle = ProcessWindowStyle.Maximized

            loProcess.StartInfo = loProcessInfo
            '-Execute the file.
            loProcess.Start()

            '-clear all.
            loProcess.Dispose()
            ' Dispose releases only the Process object here. The started program keeps running.
            loProcessInfo = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub
End Class
End Namespace
