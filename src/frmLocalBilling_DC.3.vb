' Runs the local-billing delivery challan form: it saves, edits, deletes and reloads challan
' headers stored in dcHeader, along with the detail and serial-number rows tied to them. Most of
' the work passes through shared fields such as wl_DchID, wl_PohID, wl_CusID and the
' odt_DCDetailRowwise table. Choosing a row in the header grid sets wl_DchID and calls
' wp_Retrieve, and choosing a PO loads its lines. On Save, a wl_DchID of 0 means wp_Add and any
' other value means wp_Edit. Each write runs inside one OAccessTrans transaction, which is
' committed at the end or rolled back on any exception.
Imports GalbetiaKey
Imports Microsoft.Office.Interop
Imports clsDataStore

Namespace Organizer
Partial Public Class frmLocalBilling_DC
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region "Declaration"
    ''' <summary>
    ''' Set by wp_Add or wp_Edit when their transaction is rolled back, and cleared by tsbSave_Click
    ''' just before it calls them. The flag lets the Save handler skip the refresh and reset, so the
    ''' user's entries stay on the form for another try.
    ''' </summary>
    Private wb_SaveFailed As Boolean
#End Region

    ''' <summary>
    ''' Runs wp_GetDcNo, the header INSERT, wp_AddDCDetails and wp_UpdateDCNo inside one
    ''' transaction. A failure at any step rolls all of them back together, and the success message
    ''' appears only after the commit.
    ''' </summary>
    Private Sub wp_Add() Implements ITransaction.wp_Add
        Try

            OAccessTrans.BeginTransaction()

            wp_GetDcNo()

            ' The date becomes a quoted literal with its parts in year/month/day order, so the
            ' text does not depend on the machine's regional date format.
            Dim lstr_Custom1 As String = "'" & Format(dtpLBDCDate.Value.Date, "yyyy/MM/dd") & "'"
            Dim lstr_DelName As String
            If Trim(txtDeliveryName.Text) = "" Then
                lstr_DelName = ""
            Else
                ' Single quotes are doubled because the text is placed inside a quoted SQL
                ' literal. The 50-character cut is applied before the doubling, so the cut never
                ' splits a doubled quote.
                lstr_DelName = Mid(Trim(txtDeliveryName.Text), 1, 50)
                lstr_DelName = lstr_DelName.Replace("'", "''")
            End If

            Dim lstr_DelAdd As String
            If Trim(txtDeliveryAddress.Text) = "" Then
                lstr_DelAdd = ""
            Else
                lstr_DelAdd = Mid(Trim(txtDeliveryAddress.Text), 1, 255)
                ' The 255-character cut on the address is also applied before the doubling.
                lstr_DelAdd = lstr_DelAdd.Replace("'", "''")
            End If

            Dim lstr_Custom2 As String
            If Trim(txtDispathTo.Text) = "" Then
                lstr_Custom2 = ""
            Else
                ' Here the quotes are doubled before the trim and no length cut is applied, so "
                ' it's " is stored as "it''s". The three fields below follow the same pattern.
                lstr_Custom2 = Trim(txtDispathTo.Text.Replace("'", "''"))
            End If

            Dim lstr_Custom3 As String
            If Trim(txtThrough.Text) = "" Then
                lstr_Custom3 = ""
            Else
                lstr_Custom3 = Trim(txtThrough.Text.Replace("'", "''"))
            End If

            Dim lstr_Custom4 As String
            If Trim(txtDocThrough.Text) = "" Then
                lstr_Custom4 = ""
            Else
                lstr_Custom4 = Trim(txtDocThrough.Text.Replace("'", "''"))
            End If

            Dim lstr_Custom5 As String
            If Trim(txtFrom.Text) = "" Then
                lstr_Custom5 = ""
            Else
                lstr_Custom5 = Trim(txtFrom.Text.Replace("'", "''"))
            End If

            Dim lstr_DCSeries As String
            If Trim(txtDCSeries.Text) = "" Then
                lstr_DCSeries = ""
            Else
                lstr_DCSeries = Trim(txtDCSeries.Text.Replace("'", "''"))
            End If

            ' The customer id is looked up just before the INSERT and kept in the shared wl_CusID.
            ' wp_Fill later uses that value to filter the header grid by customer.
            wl_CusID = wf_GetCustomerID()
            ' The delivery type and billing type are fixed at 0 and 2. wp_Retrieve only loads
            ' headers with billing type 2, and the trial-limit count in tsbSave_Click only counts
            ' those, so every header saved here is seen by both.
            Dim lstr_Query As String = "INSERT INTO dcHeader(dchNumber,dchDate,pohID,dchDeliveryName,dchDeliveryAddress,dchDespatchTo,dchThrough,dchDocumentThrough,dchForm,dchDeliveryType_LstID,dchBillingType_lstID,depId,cusID,YearID,dchDCSeries) values(" & wl_DCNumber & "," & lstr_Custom1 & ", " & wl_PohID & ", '" & lstr_DelName & "','" & lstr_DelAdd & "','" & lstr_Custom2 & "','" & lstr_Custom3 & "','" & lstr_Custom4 & "','" & lstr_Custom5 & "',0,2," & comm_lw_depID & "," & wl_CusID & "," & comm_lw_YearID & ",'" & lstr_DCSeries & "')"
            ' The value returned by InsertStatement goes into the shared wl_DchID before
            ' wp_AddDCDetails and wp_UpdateDCNo are called.
            wl_DchID = OAccessTrans.InsertStatement(lstr_Query)

            wp_AddDCDetails()
            wp_UpdateDCNo()

            OAccessTrans.CommitTransaction()

            MsgBox("New DC No. " & wl_DCNumber, MsgBoxStyle.Information, "LB - New Delivery Challan No.")

        Catch ex As Exception
            OAccessTrans.RollbackTransaction()
            ' The header insert was rolled back, so the kept entries are saved as a new challan again.
            wl_DchID = 0
            wb_SaveFailed = True
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Resets the header controls, the detail table and the customer filter for a new entry.
    ''' wl_DchID and wl_PohID are left as they are, because wp_Retrieve calls this method first and
    ''' then loads the header using the wl_DchID that is already set.
    ''' </summary>
    Private Sub wp_Clear() Implements ITransaction.wp_Clear
        Try
            If Not IsNothing(odt_DCDetailRowwise) Then
                odt_DCDetailRowwise.Clear()
            End If

            wl_CusID = 0
            txtLBDCNo.Text = "<<NEW>>"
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
            dtpLBDCDate.Value = Today
            ' Setting SelectedIndex to -1 leaves no PO chosen while the list keeps its items.
            If cboPONumber.Items.Count > 0 Then
                cboPONumber.SelectedIndex = -1
            End If
            ' Clears every error-provider mark that validation may have placed on the entry
            ' controls.
            epLBDC.SetError(cboPONumber, "")
            epLBDC.SetError(grdLBDCdetails, "")
            epLBDC.SetError(txtDeliveryName, "")
            epLBDC.SetError(txtDeliveryAddress, "")
            epLBDC.SetError(txtDCSeries, "")
            lblDisplay.Text = ""
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Deletion needs a loaded challan, a confirmation, no BillHeader row pointing at this dchID,
    ''' and a result of 0 from wf_CheckLBBill. The two failed checks show different messages, asking
    ''' the user to delete the bill in one case and to cancel it in the other.
    ''' </summary>
    Private Sub wp_Delete() Implements ITransaction.wp_Delete
        Dim lcol_Coll As New Collection
        Dim lwl_ProId As Long, lwl_SerialID As Long
        Dim lstr_Query As String
        Try
            Dim lwol_ProSerialNo As DataRow
            If wl_DchID = 0 Then
                MsgBox("Please select the DC to Delete", MsgBoxStyle.Exclamation, "ORGANiZER")
            Else
                If MessageBox.Show("Are you sure you want to Delete this DC ?", "About to Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                    lcol_Coll.Add("SELECT count(bihID) FROM BillHeader WHERE dchID = " & wl_DchID)
                    If CanDeleteStatements(lcol_Coll) Then
                        If wf_CheckLBBill() = 0 Then
                            OAccessTrans.BeginTransaction()

                            ' When the challan shows cancel remarks, the per-serial reset is
                            ' skipped and only the header and detail rows are removed.
                            If Not lblCancelRemarks.Visible Then

                                For Each lwol_ProSerialNo In odt_DCDetailRowwise.Rows
                                    lwl_SerialID = lwol_ProSerialNo("srnID")
                                    ' Each serial in the detail table has its delivery, customer,
                                    ' installation and card fields cleared, and its billing type
                                    ' set back to 2. Its service reminders are deleted as well.
                                    lstr_Query = "UPDATE SerialNo SET srnDelivedDate = NULL, podID = 0, cusID = 0, srnDeliveredRemarks = '', srnCardNo = 0, regID = 0,srnInstalledDate = NULL, srnBillingType_lstID = 2 WHERE srnID = " & lwl_SerialID
                                    OAccessTrans.UpdateStatement(lstr_Query)
                                    lstr_Query = "Delete From ServiceReminder Where srnID = " & lwl_SerialID
                                    OAccessTrans.DeleteStatement(lstr_Query)
                                    ' The delivered quantity is reverted through the row's podID
                                    ' only for rows with a real serial id. Rows with srnID 0 skip
                                    ' this step.
                                    If lwl_SerialID <> 0 Then
                                        lwl_ProId = lwol_ProSerialNo("podID")
                                        wp_RevertDeliveredQuantity(lwl_ProId)
                                    End If
                                Next
                            End If
                            ' Both deletes run in the same transaction as the serial updates, so
                            ' either all of them take effect or none do.
                            lstr_Query = "DELETE FROM dcHeader WHERE dchID = " & wl_DchID
                            OAccessTrans.DeleteStatement(lstr_Query)
                            lstr_Query = "DELETE FROM dcDetail WHERE dchID = " & wl_DchID
                            OAccessTrans.DeleteStatement(lstr_Query)

                            OAccessTrans.CommitTransaction()
                            ' After the commit the form is reset and the grids, PO list and trial
                            ' count are refilled, so the deleted challan disappears from view.
                            wp_New()
                            wp_Fill()
                            wp_TrialCount()
                            cboPONumber.Focus()
                        Else
                            MsgBox("Bill already generated for the selected DC." & vbCrLf & "Please Cancel the Bill.", MsgBoxStyle.Exclamation, "DC cannot be deleted")
                        End If
                    Else
                        MsgBox("Bill already generated for the selected DC." & vbCrLf & "Please delete the Bill.", MsgBoxStyle.Exclamation, "DC cannot be deleted")
                    End If
                End If
            End If
        Catch ex As Exception
            OAccessTrans.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            lcol_Coll = Nothing
            lstr_Query = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Rewrites the editable header columns of the challan in wl_DchID and saves its details again,
    ''' all in one transaction. The number, PO, customer and billing type keep their stored values,
    ''' and wp_UpdateDCNo is not called because no new number is used.
    ''' </summary>
    Private Sub wp_Edit() Implements ITransaction.wp_Edit
        Try

            OAccessTrans.BeginTransaction()
            Dim lstr_Custom1 As String = "'" & Format(dtpLBDCDate.Value.Date, "yyyy/MM/dd") & "'"
            Dim lstr_DelName As String
            If Trim(txtDeliveryName.Text) = "" Then
                lstr_DelName = ""
            Else
                lstr_DelName = Mid(Trim(txtDeliveryName.Text), 1, 50)
                lstr_DelName = lstr_DelName.Replace("'", "''")
            End If

            Dim lstr_DelAdd As String
            If Trim(txtDeliveryAddress.Text) = "" Then
                lstr_DelAdd = ""
            Else
                lstr_DelAdd = Mid(Trim(txtDeliveryAddress.Text), 1, 255)
                lstr_DelAdd = lstr_DelAdd.Replace("'", "''")
            End If

            Dim lstr_Custom2 As String
            If Trim(txtDispathTo.Text) = "" Then
                lstr_Custom2 = ""
            Else
                lstr_Custom2 = Trim(txtDispathTo.Text.Replace("'", "''"))
            End If

            Dim lstr_Custom3 As String
            If Trim(txtThrough.Text) = "" Then
                lstr_Custom3 = ""
            Else
                lstr_Custom3 = Trim(txtThrough.Text.Replace("'", "''"))
            End If

            Dim lstr_Custom4 As String
            If Trim(txtDocThrough.Text) = "" Then
                lstr_Custom4 = ""
            Else
                lstr_Custom4 = Trim(txtDocThrough.Text.Replace("'", "''"))
            End If

            Dim lstr_Custom5 As String
            If Trim(txtFrom.Text) = "" Then
                lstr_Custom5 = ""
            Else
                lstr_Custom5 = Trim(txtFrom.Text.Replace("'", "''"))
            End If

            Dim lstr_DCSeries As String
            If Trim(txtDCSeries.Text) = "" Then
                lstr_DCSeries = ""
            Else
                lstr_DCSeries = Trim(txtDCSeries.Text.Replace("'", "''"))
            End If


            ' Text fields are cut and quote-doubled exactly as in wp_Add, so a record keeps the
            ' same limits whether it was added or edited.
            Dim lstr_Query As String = "UPDATE dcHeader SET dchDate = " & lstr_Custom1 & ",dchDeliveryName = '" & lstr_DelName & "',dchDeliveryAddress = '" & lstr_DelAdd & "',dchDespatchTo = '" & lstr_Custom2 & "',dchThrough = '" & lstr_Custom3 & "',dchDocumentThrough = '" & lstr_Custom4 & "',dchForm = '" & lstr_Custom5 & "',dchDCSeries = '" & lstr_DCSeries & "' WHERE dchID = " & wl_DchID
            OAccessTrans.UpdateStatement(lstr_Query)

            wp_AddDCDetails()

            OAccessTrans.CommitTransaction()

        Catch ex As Exception
            OAccessTrans.RollbackTransaction()
            ' wl_DchID is left unchanged after a failed edit because the header already existed
            ' before the transaction began.
            wb_SaveFailed = True
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Runs in a fixed order: the series check, then the header grid (filtered by wl_CusID when it
    ''' is non-zero), its style, the PO list, the detail table, control states and the trial count.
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
            wp_SetControlEdition()
            wp_TrialCount()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Loads one header by wl_DchID, limited to the current year, the current department and
    ''' billing type 2, and copies each column into its control. Any column that is NULL becomes an
    ''' empty box.
    ''' </summary>
    Private Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
        Dim ldt_Retrieve As New DataTable, lstr_Query As String
        Try
            wp_Clear()
            cboPONumber.DataSource = Nothing
            lstr_Query = "SELECT dcHeader.dchNumber, dcHeader.dchDate, dcHeader.pohID, dcHeader.dchDeliveryName, dcHeader.dchDeliveryAddress, dcHeader.dchDespatchTo, dcHeader.dchThrough, dcHeader.dchDocumentThrough, dcHeader.dchForm, dcHeader.dchCancelledDate, dcHeader.dchCancelledReason, dcHeader.dchDCSeries," & ClsFieldParser.ConvertToString("poHeader.pohNumber") & "+' '+poHeader.pohBillingname as PO FROM dcHeader LEFT JOIN poHeader ON dcHeader.pohID = poHeader.pohID WHERE dchID = " & wl_DchID & " AND dcHeader.YearID = " & comm_lw_YearID & " AND dcHeader.depID = " & comm_lw_depID & " AND dchBillingType_lstID = 2"
            FillStatement(lstr_Query, ldt_Retrieve)

            ' If no row matches, the controls stay as wp_Clear left them. The cancel label then
            ' stays hidden, so the non-cancelled detail path below still runs.
            If ldt_Retrieve.Rows.Count > 0 Then
                txtLBDCNo.Text = ldt_Retrieve.Rows(0).Item("dchNumber")
                If Not ldt_Retrieve.Rows(0).IsNull("dchDate") Then dtpLBDCDate.Value = ldt_Retrieve.Rows(0).Item("dchDate")
                wl_PohID = ldt_Retrieve.Rows(0).Item("pohID")
                If Not ldt_Retrieve.Rows(0).IsNull("PO") Then
                    ' A saved challan's PO is shown but locked, so its lines cannot be switched to
                    ' another PO.
                    cboPONumber.Text = ldt_Retrieve.Rows(0).Item("PO")
                    cboPONumber.Enabled = False
                End If
                If ldt_Retrieve.Rows(0).IsNull("dchDeliveryName") Then
                    txtDeliveryName.Text = ""
                Else
                    txtDeliveryName.Text = ldt_Retrieve.Rows(0).Item("dchDeliveryName")
                    lblDisplay.Text = ldt_Retrieve.Rows(0).Item("dchDeliveryName")
                End If
                If ldt_Retrieve.Rows(0).IsNull("dchDeliveryAddress") Then
                    txtDeliveryAddress.Text = ""
                Else
                    txtDeliveryAddress.Text = ldt_Retrieve.Rows(0).Item("dchDeliveryAddress")
                End If
                If ldt_Retrieve.Rows(0).IsNull("dchDespatchTo") Then
                    txtDispathTo.Text = ""
                Else
                    txtDispathTo.Text = ldt_Retrieve.Rows(0).Item("dchDespatchTo")
                End If
                If ldt_Retrieve.Rows(0).IsNull("dchThrough") Then
                    txtThrough.Text = ""
                Else
                    txtThrough.Text = ldt_Retrieve.Rows(0).Item("dchThrough")
                End If
                If ldt_Retrieve.Rows(0).IsNull("dchDocumentThrough") Then
                    txtDocThrough.Text = ""
                Else
                    txtDocThrough.Text = ldt_Retrieve.Rows(0).Item("dchDocumentThrough")
                End If
                If ldt_Retrieve.Rows(0).IsNull("dchForm") Then
                    txtFrom.Text = ""
                Else
                    txtFrom.Text = ldt_Retrieve.Rows(0).Item("dchForm")
                End If
                If ldt_Retrieve.Rows(0).IsNull("dchDCSeries") Then
                    txtDCSeries.Text = ""
                Else
                    txtDCSeries.Text = ldt_Retrieve.Rows(0).Item("dchDCSeries")
                End If

                If ldt_Retrieve.Rows(0).IsNull("dchCancelledDate") Then
                    lblCancelTitle.Visible = False
                    lblCancelRemarks.Visible = False
                Else
                    lblCancelTitle.Visible = True
                    lblCancelRemarks.Visible = True
                    ' The cancel label shows the stored date and reason on separate lines. Its
                    ' Visible state then chooses how the details are loaded below.
                    lblCancelRemarks.Text = "Cancelled Date: " & ldt_Retrieve.Rows(0).Item("dchCancelledDate") & vbCrLf & "Cancelled Reason: " & vbCrLf & ldt_Retrieve.Rows(0).Item("dchCancelledReason")
                End If
            End If

            ' Cancelled and active challans use different detail loaders and grid styles.
            If lblCancelRemarks.Visible Then
                wp_RetAfterCancel()
                wp_AddTblStlAfterCancel()
            Else
                wp_RetrieveDCDetails()
                wp_AddTableStyles()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    Private Sub frmLocalBilling_DC_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Icon = My.Resources.GalbetiaLogo
            '' RIGHTS
            If Not bg_Laptop Then
                wp_CheckRightsOnLoad()
            Else
                If bg_Laptop Then
                    tsLBDC.Items.Item(2).Enabled = False
                    tsLBDC.Items.Item(6).Enabled = False
                    tsLBDC.Items.Item(8).Enabled = False
                    btnCancelLBDC.Enabled = False
                    tsbcanceldc.Enabled = False
                End If
            End If
            ' For any license type other than 4 or 0, the challan date cannot be set after the
            ' license expiry date.
            If Not lg_LicenseType = 4 And Not lg_LicenseType = 0 Then
                dtpLBDCDate.MaxDate = og_License.ExpiryDate
            End If
            wp_Fill()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Picking a PO resets the detail table first, then stores the PO id in wl_PohID (which wp_Add
    ''' later writes into the header), fills the name and address and loads that PO's lines into the
    ''' grid.
    ''' </summary>
    Private Sub cboPONumber_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboPONumber.SelectionChangeCommitted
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

    Private Sub grdLBDCdetails_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdLBDCdetails.CellClick
        Dim frmpro As frmProductSerialNoDetail = New frmProductSerialNoDetail
        Try
            If grdLBDCdetails.RowCount > 0 Then
                ' Rows with a non-empty value in column 7 are left alone and do not open the
                ' serial dialog.
                If grdLBDCdetails.Item(7, grdLBDCdetails.CurrentRow.Index).Value <> "" Then
                    Exit Sub
                End If
                ' Columns 0, 3 and 4 give the row id, product id and serial id. The dialog
                ' receives the same DataTable objects this form uses, so its changes show up here
                ' without copying.
                wl_ProID = grdLBDCdetails.Item(3, grdLBDCdetails.CurrentRow.Index).Value
                frmpro.StaticID = grdLBDCdetails.Item(0, grdLBDCdetails.CurrentRow.Index).Value
                frmpro.ProductID = wl_ProID
                frmpro.odt_ProductSerial = odt_ProSerialNo
                frmpro.SerialID = grdLBDCdetails.Item(4, grdLBDCdetails.CurrentRow.Index).Value
                frmpro.odt_DeliveryChallnDetails = odt_DCDetailRowwise
                frmpro.ShowDialog()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ' The dialog is disposed in Finally, so it is released even when setup throws.
            frmpro.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Starts a blank entry, refills the PO list and clears the header-grid selection so that no
    ''' saved challan looks selected.
    ''' </summary>
    Private Sub tsbNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbNew.Click
        Try
            wp_New()
            wp_FillComboPO()
            grdLBDCHeader.ClearSelection()
            cboPONumber.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub tsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSave.Click
        Try
            ' For license type 0, the count covers every billing-type-2 header with no year or
            ' department filter. When it reaches log_DataLock, saving stops. A reply of 6 (Yes)
            ' opens a mail link first.
            If lg_LicenseType = 0 Then
                Dim lstr_Query As String = "SELECT COUNT(1) FROM dcHeader WHERE dchBillingType_lstID = 2"
                Dim llng_Count As Long = GetSingleValue(lstr_Query)
                If llng_Count >= log_DataLock Then
                    Dim llng_Select As Long = MsgBox("You have reached the maximum limit of 10 trial entries." & vbCrLf & "If you wish to purchase kindly mail us at sales@vendor.example" & vbCrLf & vbCrLf & "Do you wish to mail now ?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "ORGANiZER")
                    If llng_Select = 6 Then
                        Dim lstr_Hyperlink As String = "mailto:sales@vendor.example" & " " & "contact@vendor.example" & "?subject=Intersted to buy Organizer " & Product_Edition & " Edition"
                        Me.Cursor = Cursors.WaitCursor
                        wp_ProcessInfo(lstr_Hyperlink)
                        Me.Cursor = Cursors.Arrow
                    End If
                    Exit Sub
                End If
            End If

            ' The flag is cleared before the call so a failure from an earlier save cannot block
            ' this one. A wl_DchID of 0 means the form holds a new challan.
            If wf_Isvalid() Then
                wb_SaveFailed = False
                If wl_DchID = 0 Then
                    wp_Add()
                Else
                    wp_Edit()
                End If
                ' After a failed save, the form keeps the entered data and nothing is refreshed.
                If wb_SaveFailed Then Exit Sub
                ' After a successful save, the header grid is reloaded, the form is reset, and the
                ' PO list and trial count are refreshed.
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

    Private Sub tsbDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbDelete.Click
        Try
            wp_Delete()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub tsbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Rights are checked before loading, except on laptop installs. The header id is read from
    ''' column 0 of the current row and becomes wl_DchID for wp_Retrieve and for a later Save or
    ''' Delete.
    ''' </summary>
    Private Sub grdLBDCHeader_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdLBDCHeader.CellClick
        Me.Cursor = Cursors.WaitCursor
        Try
            If Not bg_Laptop Then
                wp_CheckRightsOnGridClick()
            End If

            If grdLBDCHeader.RowCount > 0 Then
                wl_DchID = grdLBDCHeader.Item(0, grdLBDCHeader.CurrentRow.Index).Value
                wp_Retrieve()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        ' The cursor is reset after the Try block, so it returns to the arrow even after an error
        ' message.
        Me.Cursor = Cursors.Arrow
    End Sub

End Class
End Namespace
