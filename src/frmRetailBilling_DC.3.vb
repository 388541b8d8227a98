' Records retail delivery challans against purchase orders and lets the user retrieve, save and
' delete them. Picking a PO loads its delivery name, address and detail rows, and a row click
' opens a serial-number dialog. Save inserts a new header and details when wl_DchID is zero, and
' otherwise updates the stored header. Delete releases serial numbers, removes service reminders,
' reverts delivered quantities and removes the header and details. The form-level ids wl_DchID,
' wl_PohID and wl_CusID carry state between these steps, and each database write runs inside a
' BeginTransaction/Commit pair on OAccessTrans that is rolled back when an exception occurs.
Namespace Organizer
Partial Public Class frmRetailBilling_DC
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region "Non-Transaction"

    ''' <summary>
    ''' Errors during loading are only shown in a message box, so the form still opens, possibly
    ''' with unfilled grids.
    ''' </summary>
    Private Sub frmLocalBilling_DC_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Icon = My.Resources.GalbetiaLogo
            If Not bg_Laptop Then wp_CheckRightsOnLoad()
            ' The colon-separated statements all sit inside the single-line If, so the toolbar
            ' items at indexes 2, 6 and 8 and both cancel controls are disabled only when
            ' bg_Laptop is true.
            If bg_Laptop Then : tsRBDC.Items(2).Enabled = False : tsRBDC.Items(6).Enabled = False : tsRBDC.Items(8).Enabled = False : btnCancelRBDC.Enabled = False : tsbrbcanceldc.Enabled = False : End If
            ' License types 0 and 4 leave the date picker uncapped; every other type stops the
            ' challan date at the license expiry date.
            If lg_LicenseType <> 4 And lg_LicenseType <> 0 Then dtpRBDCDate.MaxDate = BasCommon.og_License.ExpiryDate
            wp_Fill()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' The working table is rebuilt before the chosen PO id is captured in wl_PohID, and wp_Add
    ''' later writes that same value into dcHeader.pohID, so the combo selection decides which PO a
    ''' new challan belongs to.
    ''' </summary>
    Private Sub cboPONumber_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboPONumber.SelectionChangeCommitted
        Try
            wp_DataTable()
            wl_PohID = cboPONumber.SelectedValue
            wp_RetNamenAddress()
            wp_FillGridDCDetails()
            wp_AddTableStyles()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the serial-number dialog for the clicked detail row, handing it column 0 as StaticID,
    ''' column 3 as the product id and column 4 as the serial id, together with the form's serial
    ''' and row-wise detail tables.
    ''' </summary>
    Private Sub grdRBDCdetails_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdRBDCdetails.CellClick
        Dim frmProductSerialno As New frmProductSerialNoDetail
        Try
            If grdRBDCdetails.RowCount > 0 Then
                ' A non-empty value in column 7 ends the handler before the dialog is set up, so
                ' those rows cannot have serials chosen here.
                If grdRBDCdetails.Item(7, grdRBDCdetails.CurrentRow.Index).Value <> "" Then Exit Sub
                wl_ProID = grdRBDCdetails.Item(3, grdRBDCdetails.CurrentRow.Index).Value
                frmProductSerialno.StaticID = grdRBDCdetails.Item(0, grdRBDCdetails.CurrentRow.Index).Value
                frmProductSerialno.ProductID = wl_ProID
                frmProductSerialno.odt_ProductSerial = odt_ProSerialNo
                frmProductSerialno.SerialID = grdRBDCdetails.Item(4, grdRBDCdetails.CurrentRow.Index).Value
                frmProductSerialno.odt_DeliveryChallnDetails = odt_DCDetailRowwise
                frmProductSerialno.ShowDialog()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ' The dialog is created before the Try, so the Finally always has an instance to
            ' dispose, whether the dialog was shown, skipped or failed.
            frmProductSerialno.Dispose()
        End Try
    End Sub


#End Region

#Region "Interface"
    ''' <summary>
    ''' The new challan number comes from wp_GetDcNo inside the transaction, and wp_UpdateDCNo runs
    ''' after the details, so a failure at any step rolls back the header, the details and the
    ''' number update together.
    ''' </summary>
    Private Sub wp_Add() Implements ITransaction.wp_Add
        Try
            OAccessTrans.BeginTransaction()
            wp_GetDcNo()
            ' The date is sent as a quoted yyyy/MM/dd literal built from the date part only, so
            ' the time of day in the picker is ignored.
            Dim ls_date As String = "'" & Format(Me.dtpRBDCDate.Value.Date, "yyyy/MM/dd") & "'"
            Dim ls_DName As String
            ' Whitespace-only input is treated as empty because the test uses the trimmed text.
            If Trim(txtDeliveryName.Text) = "" Then
                ls_DName = ""
            Else
                ' Single quotes are doubled before the text goes into the SQL literal.
                ls_DName = Trim(txtDeliveryName.Text.Replace("'", "''"))
                ' Mid runs after the quotes are doubled, so the 50-character limit counts the
                ' escaped text; the address below is limited the same way to 255.
                ls_DName = Mid(ls_DName, 1, 50)
            End If
            Dim ls_DAdd As String
            If Trim(txtDeliveryAddress.Text) = "" Then
                ls_DAdd = ""
            Else
                ls_DAdd = Trim(txtDeliveryAddress.Text.Replace("'", "''"))
                ls_DAdd = Mid(ls_DAdd, 1, 255)
            End If
            Dim ls_Dis As String
            If Trim(txtDispathTo.Text) = "" Then
                ls_Dis = ""
            Else
                ls_Dis = Trim(txtDispathTo.Text.Replace("'", "''"))
            End If
            Dim ls_thro As String
            If Trim(txtThrough.Text) = "" Then
                ls_thro = ""
            Else
                ls_thro = Trim(txtThrough.Text.Replace("'", "''"))
            End If
            Dim ls_doc As String
            If Trim(txtDocThrough.Text) = "" Then
                ls_doc = ""
            Else
                ls_doc = Trim(txtDocThrough.Text.Replace("'", "''"))
            End If
            Dim ls_From As String
            If Trim(txtFrom.Text) = "" Then
                ls_From = ""
            Else
                ls_From = Trim(txtFrom.Text.Replace("'", "''"))
            End If
            Dim Ls_Series As String
            If Trim(txtDCSeries.Text) = "" Then
                Ls_Series = ""
            Else
                Ls_Series = Trim(txtDCSeries.Text.Replace("'", "''"))
            End If
            ' The customer id is looked up at save time and stored in both dcHeader.cusID and
            ' wl_CusID, which wp_Fill later uses to filter the header grid.
            wl_CusID = wf_GetCustomerID()
            Dim ls_sql As String
            ' Delivery type is fixed at 0 and billing type at 7; wp_Retrieve and the trial count
            ' in tsbSave_Click filter on billing type 7, so they only see rows saved this way.
            ls_sql = "INSERT INTO dcHeader(dchNumber,dchDate,pohID,dchDeliveryName,dchDeliveryAddress,dchDespatchTo,dchThrough,dchDocumentThrough,dchForm,dchDeliveryType_LstID,dchBillingType_lstID,depId,cusID,YearID,dchDCSeries) values(" & wl_DCNumber & "," & ls_date & ", " & wl_PohID & ", '" & ls_DName & "','" & ls_DAdd & "','" & ls_Dis & "','" & ls_thro & "','" & ls_doc & "','" & ls_From & "',0,7," & ObjectForm.comm_lw_depID & "," & wl_CusID & "," & ObjectForm.comm_lw_YearID & ",'" & Ls_Series & "')"
            ' The value returned by the insert becomes the form's current header id, which
            ' wp_AddDCDetails runs after within the same transaction.
            wl_DchID = OAccessTrans.InsertStatement(ls_sql)
            wp_AddDCDetails()
            wp_UpdateDCNo()
            ' The message box appears before the commit, so the transaction stays open while it is
            ' displayed.
            MsgBox("New DC No. " & wl_DCNumber, MsgBoxStyle.Information, "RB - New Delivery Challan No.")
            OAccessTrans.CommitTransaction()
        Catch ex As Exception
            OAccessTrans.RollbackTransaction()
            ' The header insert was rolled back, so the next save must insert again, not edit it.
            wl_DchID = 0
            ' Rethrowing lets tsbSave_Click skip its grid refresh and form reset and show the
            ' error instead.
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Resets the inputs, error marks and PO combo, but leaves wl_DchID, wl_PohID and wl_CusID
    ''' unchanged. odt_DCDetailRowwise loses its rows but keeps its columns.
    ''' </summary>
    Private Sub wp_Clear() Implements ITransaction.wp_Clear
        Try
            If Not IsNothing(odt_DCDetailRowwise) Then odt_DCDetailRowwise.Clear()
            txtRBDCNo.Text = "<<NEW>>"
            txtDCSeries.Clear()
            txtDeliveryName.Clear()
            txtDeliveryAddress.Clear()
            txtDispathTo.Clear()
            txtDocThrough.Clear()
            txtFrom.Clear()
            txtThrough.Clear()
            lblCancelRemarks.Visible = False
            lblCancelTitle.Visible = False
            cboPONumber.Enabled = True
            dtpRBDCDate.Value = Today
            ' Setting SelectedIndex is skipped when the combo has no items.
            If cboPONumber.Items.Count > 0 Then cboPONumber.SelectedIndex = -1
            epRBDC.SetError(cboPONumber, "")
            epRBDC.SetError(grdRBDCdetails, "")
            epRBDC.SetError(txtDeliveryName, "")
            epRBDC.SetError(txtDeliveryAddress, "")
            epRBDC.SetError(txtDCSeries, "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Deletion needs four things in turn: a loaded challan, the user's confirmation, no BillHeader
    ''' row referencing it, and wf_CheckLBBill returning 0. Only then does the transaction start.
    ''' </summary>
    Private Sub wp_Delete() Implements ITransaction.wp_Delete
        Dim lcol_Collection As New Collection
        Dim ll_psn As Long
        Dim ll_pro As Long
        Dim ls_sql As String
        Try
            If wl_DchID = 0 Then MsgBox("Please select the DC to Delete", MsgBoxStyle.Exclamation, "ORGANiZER") : Exit Sub
            If System.Windows.Forms.MessageBox.Show("Are you sure you want to Delete this DC ?", "About to Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                lcol_Collection.Add("SELECT count(bihID) FROM BillHeader WHERE dchID = " & wl_DchID)
                ' CanDeleteStatements receives a count query against BillHeader. A failed check
                ' gives the "delete the Bill" message, while a nonzero wf_CheckLBBill gives the
                ' "Cancel the Bill" message.
                If clsDataStore.Access.CanDeleteStatements(lcol_Collection) = True Then
                    If wf_CheckLBBill() = 0 Then
                        OAccessTrans.BeginTransaction()
                        ' wp_Retrieve shows lblCancelRemarks only when dchCancelledDate is set, so
                        ' cancelled challans skip the serial reset, reminder removal and quantity
                        ' revert, and only their header and details are deleted.
                        If lblCancelRemarks.Visible = False Then
                            For Each ldr_row As DataRow In odt_DCDetailRowwise.Rows
                                ll_psn = ldr_row("srnID")
                                ' Clears every delivery field on the serial and sets its billing
                                ' type back to 7.
                                ls_sql = "UPDATE SerialNo SET srnDelivedDate = NULL, podID = 0, cusID = 0, srnDeliveredRemarks = '', srnCardNo = 0, regID = 0,srnInstalledDate = NULL, srnBillingType_lstID = 7 WHERE srnID = " & ll_psn
                                OAccessTrans.UpdateStatement(ls_sql)
                                ls_sql = "Delete * From ServiceReminder Where srnID = " & ll_psn
                                OAccessTrans.DeleteStatement(ls_sql)
                                ' The serial update and reminder delete run for every row,
                                ' including a srnID of 0; only the delivered-quantity revert is
                                ' guarded by a nonzero serial.
                                If ll_psn <> 0 Then
                                    ll_pro = ldr_row("podID")
                                    wp_RevertDeliveredQuantity(ll_pro)
                                End If
                            Next
                        End If
                        ' The header and the details are removed in the same transaction, so after
                        ' the commit neither remains, and after a rollback both do.
                        ls_sql = "DELETE FROM dcHeader WHERE dchID = " & wl_DchID
                        OAccessTrans.DeleteStatement(ls_sql)
                        ls_sql = "DELETE FROM dcDetail WHERE dchID = " & wl_DchID
                        OAccessTrans.DeleteStatement(ls_sql)
                        OAccessTrans.CommitTransaction()
                        ' The form is reset and reloaded only after a successful commit; on any
                        ' exception the Catch rolls back and shows the error instead of rethrowing
                        ' it.
                        wp_New()
                        wp_Fill()
                        wp_TrialCount()
                        cboPONumber.Focus()
                    Else
                        MsgBox("Bill already generated for the selected DC." & vbNewLine & "Please Cancel the Bill.", MsgBoxStyle.Exclamation, "DC cannot be deleted.")
                    End If
                Else
                    MsgBox("Bill already generated for the selected DC." & vbNewLine & "Please delete the Bill.", MsgBoxStyle.Exclamation, "DC cannot be deleted")
                End If
            End If
        Catch ex As Exception
            OAccessTrans.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            lcol_Collection = Nothing
            ls_sql = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Updates only the header text fields and date for wl_DchID. The challan number, PO and
    ''' customer stay as first saved, and wp_AddDCDetails then runs again inside the same
    ''' transaction.
    ''' </summary>
    Private Sub wp_Edit() Implements ITransaction.wp_Edit
        Try
            OAccessTrans.BeginTransaction()
            ' Field preparation matches wp_Add, with the same quote doubling, trimming and length
            ' limits, so edits store text in the same form as inserts.
            Dim ls_date As String = "'" & Format(Me.dtpRBDCDate.Value.Date, "yyyy/MM/dd") & "'"
            Dim ls_DName As String
            If Trim(txtDeliveryName.Text) = "" Then
                ls_DName = ""
            Else
                ls_DName = Trim(txtDeliveryName.Text.Replace("'", "''"))
                ls_DName = Mid(ls_DName, 1, 50)
            End If
            Dim ls_DAdd As String
            If Trim(txtDeliveryAddress.Text) = "" Then
                ls_DAdd = ""
            Else
                ls_DAdd = Trim(txtDeliveryAddress.Text.Replace("'", "''"))
                ls_DAdd = Mid(ls_DAdd, 1, 255)
            End If
            Dim ls_Dis As String
            If Trim(txtDispathTo.Text) = "" Then
                ls_Dis = ""
            Else
                ls_Dis = Trim(txtDispathTo.Text.Replace("'", "''"))
            End If
            Dim ls_thro As String
            If Trim(txtThrough.Text) = "" Then
                ls_thro = ""
            Else
                ls_thro = Trim(txtThrough.Text.Replace("'", "''"))
            End If
            Dim ls_doc As String
            If Trim(txtDocThrough.Text) = "" Then
                ls_doc = ""
            Else
                ls_doc = Trim(txtDocThrough.Text.Replace("'", "''"))
            End If
            Dim ls_From As String
            If Trim(txtFrom.Text) = "" Then
                ls_From = ""
            Else
                ls_From = Trim(txtFrom.Text.Replace("'", "''"))
            End If
            Dim Ls_Series As String
            If Trim(txtDCSeries.Text) = "" Then
                Ls_Series = ""
            Else
                Ls_Series = Trim(txtDCSeries.Text.Replace("'", "''"))
            End If
            Dim ls_sql As String
            ls_sql = "UPDATE dcHeader SET dchDate = " & ls_date & ",dchDeliveryName = '" & ls_DName & "',dchDeliveryAddress = '" & ls_DAdd & "',dchDespatchTo = '" & ls_Dis & "',dchThrough = '" & ls_thro & "',dchDocumentThrough = '" & ls_doc & "',dchForm = '" & ls_From & "',dchDCSeries = '" & Ls_Series & "' WHERE dchID = " & wl_DchID
            OAccessTrans.UpdateStatement(ls_sql)
            wp_AddDCDetails()
            OAccessTrans.CommitTransaction()
        Catch ex As Exception
            OAccessTrans.RollbackTransaction()
            ' Rethrown so that tsbSave_Click skips its refresh, as it does for wp_Add.
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' When wl_CusID is nonzero, the header grid shows only that customer's challans; otherwise it
    ''' shows all of them. The PO combo, working table and trial count are then rebuilt.
    ''' </summary>
    Private Sub wp_Fill() Implements ITransaction.wp_Fill
        Try
            wp_CheckDCSeries()
            If wl_CusID <> 0 Then
                wp_FillGridDC_CustomerID(wl_CusID)
            Else
                wp_FillGridDCHeader()
            End If
            wp_AddTablestyleDCHeader()
            wp_FillComboPO()
            wp_DataTable()
            wp_TrialCount()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Clears the form, then loads the header of wl_DchID, limited to the current year, the current
    ''' department and billing type 7.
    ''' </summary>
    Private Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
        Dim ls_sql As String
        Dim ldt_DCHeader As New DataTable
        Try
            wp_Clear()
            ' The PO combo's data source is detached so that its Text can be set to the stored PO
            ' label, even when that PO is not in the list.
            cboPONumber.DataSource = Nothing
            ls_sql = "SELECT dcHeader.dchNumber, dcHeader.dchDate, dcHeader.pohID, dcHeader.dchDeliveryName, dcHeader.dchDeliveryAddress, dcHeader.dchDespatchTo, dcHeader.dchThrough, dcHeader.dchDocumentThrough, dcHeader.dchForm, dcHeader.dchCancelledDate, dcHeader.dchCancelledReason, dcHeader.dchDCSeries, Cstr(poHeader.pohNumber)+' '+poHeader.pohBillingname as PO FROM dcHeader LEFT JOIN poHeader ON dcHeader.pohID = poHeader.pohID WHERE dchID = " & wl_DchID & " AND dcHeader.YearID = " & ObjectForm.comm_lw_YearID & " AND dcHeader.depID = " & ObjectForm.comm_lw_depID & " AND dchBillingType_lstID = 7"
            ' The PO label joins the PO number, converted to text, with the billing name. Because
            ' of the LEFT JOIN, a challan whose PO row is missing still loads, with a null label.
            ls_sql = "SELECT dcHeader.dchNumber, dcHeader.dchDate, dcHeader.pohID, dcHeader.dchDeliveryName, dcHeader.dchDeliveryAddress, dcHeader.dchDespatchTo, dcHeader.dchThrough, dcHeader.dchDocumentThrough, dcHeader.dchForm, dcHeader.dchCancelledDate, dcHeader.dchCancelledReason, dcHeader.dchDCSeries," & ClsFieldParser.ConvertToString("poHeader.pohNumber") & "+' '+poHeader.pohBillingname as PO FROM dcHeader LEFT JOIN poHeader ON dcHeader.pohID = poHeader.pohID WHERE dchID = " & wl_DchID & " AND dcHeader.YearID = " & ObjectForm.comm_lw_YearID & " AND dcHeader.depID = " & ObjectForm.comm_lw_depID & " AND dchBillingType_lstID = 7"
            clsDataStore.Access.FillStatement(ls_sql, ldt_DCHeader)
            ' When no row matches, the cleared fields stay as they are, but detail retrieval below
            ' still runs.
            If ldt_DCHeader.Rows.Count > 0 Then
                txtRBDCNo.Text = ldt_DCHeader.Rows(0)("dchNumber")
                dtpRBDCDate.Value = ldt_DCHeader.Rows(0)("dchDate")
                wl_PohID = ldt_DCHeader.Rows(0)("pohID")
                ' The combo is disabled only when a PO label exists, so a retrieved challan cannot
                ' be moved to another PO.
                If Not ldt_DCHeader.Rows(0).IsNull("PO") Then cboPONumber.Text = ldt_DCHeader.Rows(0)("PO") : cboPONumber.Enabled = False
                If ldt_DCHeader.Rows(0).IsNull("dchDeliveryName") Then
                    txtDeliveryName.Text = ""
                Else
                    txtDeliveryName.Text = ldt_DCHeader.Rows(0)("dchDeliveryName")
                    ' lblDisplay changes only when a name is stored, and wp_Clear does not reset
                    ' it, so a null name leaves the previous text in place.
                    lblDisplay.Text = ldt_DCHeader.Rows(0)("dchDeliveryName")
                End If
                If ldt_DCHeader.Rows(0).IsNull("dchDeliveryAddress") Then
                    txtDeliveryAddress.Text = ""
                Else
                    txtDeliveryAddress.Text = ldt_DCHeader.Rows(0)("dchDeliveryAddress")
                End If
                If ldt_DCHeader.Rows(0).IsNull("dchDespatchTo") Then
                    txtDispathTo.Text = ""
                Else
                    txtDispathTo.Text = ldt_DCHeader.Rows(0)("dchDespatchTo")
                End If
                If ldt_DCHeader.Rows(0).IsNull("dchThrough") Then
                    txtThrough.Text = ""
                Else
                    txtThrough.Text = ldt_DCHeader.Rows(0)("dchThrough")
                End If
                If ldt_DCHeader.Rows(0).IsNull("dchDocumentThrough") Then
                    txtDocThrough.Text = ""
                Else
                    txtDocThrough.Text = ldt_DCHeader.Rows(0)("dchDocumentThrough")
                End If
                If ldt_DCHeader.Rows(0).IsNull("dchForm") Then
                    txtFrom.Text = ""
                Else
                    txtFrom.Text = ldt_DCHeader.Rows(0)("dchForm")
                End If
                If ldt_DCHeader.Rows(0).IsNull("dchDCSeries") Then
                    txtDCSeries.Text = ""
                Else
                    txtDCSeries.Text = ldt_DCHeader.Rows(0)("dchDCSeries")
                End If
                If ldt_DCHeader.Rows(0).IsNull("dchCancelledDate") Then
                    lblCancelTitle.Visible = False
                    lblCancelRemarks.Visible = False
                Else
                    lblCancelTitle.Visible = True
                    lblCancelRemarks.Visible = True
                    ' The reason goes on its own line below the cancellation date, in the same
                    ' label.
                    lblCancelRemarks.Text = "Cancelled Date: " & ldt_DCHeader.Rows(0)("dchCancelledDate") & vbNewLine & "Cancelled Reason: " & vbNewLine & ldt_DCHeader.Rows(0)("dchCancelledReason")
                End If
            End If
            ' Cancelled challans load their details through wp_RetAfterCancel and its table style
            ' and return early, skipping the normal detail grid.
            If lblCancelRemarks.Visible = True Then wp_RetAfterCancel() : wp_AddTblStlAfterCancel() : Exit Sub
            wp_RetrieveDCDetails()
            wp_AddTableStyles()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

#End Region

#Region "Toolbar-Events"
    ''' <summary>
    ''' After wp_New, the PO combo is refilled because wp_Retrieve may have detached its data
    ''' source.
    ''' </summary>
    Private Sub tsbNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbNew.Click
        Try
            wp_New()
            wp_FillComboPO()
            grdRBDCHeader.ClearSelection()
            cboPONumber.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Trial licenses (type 0) count every billing-type-7 header. If log_DataLock were 10 and 10
    ''' such rows existed, saving stops here and only offers to open the mail link.
    ''' </summary>
    Private Sub tsbSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbSave.Click
        Dim ll_Count As Long
        Dim ls_sql As String
        Dim ll_Msg As Long
        Dim ls_Mail As String
        Try
            If lg_LicenseType = 0 Then
                ls_sql = "SELECT COUNT(1) FROM dcHeader WHERE dchBillingType_lstID = 7"
                ll_Count = clsDataStore.Access.GetSingleValue(ls_sql)
                If ll_Count >= log_DataLock Then
                    ll_Msg = MsgBox("You have reached the maximum limit of 10 trial entries." & vbNewLine & "If you wish to purchase kindly mail us at sales@vendor.example" & vbNewLine & vbNewLine & "Do you wish to mail now ?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "ORGANiZER")
                    If ll_Msg = MsgBoxResult.Yes Then
                        ls_Mail = "mailto:sales@vendor.example support@vendor.example?subject=Intersted to buy Organizer " & Product_Edition & " Edition"
                        Me.Cursor = Cursors.WaitCursor
                        wp_ProcessInfo(ls_Mail)
                        Me.Cursor = Cursors.Arrow
                    End If
                    ' Exits whether or not the user chose to send mail, so nothing is saved once
                    ' the limit is reached.
                    Exit Sub
                End If
            End If
            If wf_Isvalid() = True Then
                ' A zero id means a new challan; any other id is the header loaded by wp_Retrieve
                ' or left by a previous save.
                If wl_DchID = 0 Then
                    wp_Add()
                Else
                    wp_Edit()
                End If
                ' Calls wp_FillGridDCHeader directly, so this refresh lists all headers even when
                ' wl_CusID is set, unlike wp_Fill.
                wp_FillGridDCHeader()
                wp_New()
                wp_FillComboPO()
                wp_TrialCount()
                cboPONumber.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' wp_Delete handles and shows its own errors, so this handler only guards the call itself.
    ''' </summary>
    Private Sub tsbDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbDelete.Click
        Try
            wp_Delete()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Closing goes through the form's normal close path; any exception raised while closing is
    ''' shown, not propagated.
    ''' </summary>
    Private Sub tsbClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

#End Region

End Class
End Namespace
