Namespace Organizer
Partial Public Class frmRetailBilling_PO
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    ''' <summary>
    ''' Saves the order header being edited and reconciles its detail lines, all inside one
    ''' transaction on OAccessTrans. On any failure it rolls back and rethrows, so the caller's
    ''' Catch shows the message and the form keeps what the user typed. It relies on wl_PohID still
    ''' holding the header that wp_Retrieve loaded.
    ''' </summary>
    Private Sub wp_Edit() Implements ITransaction.wp_Edit

        Dim dr_row As DataRow

        Try

            ' The transaction opens before any statement runs, so the header update and every
            ' detail insert, update or delete are committed or undone together.
            OAccessTrans.BeginTransaction()

            Dim PODate, PaymentDate, CustomerOrderNo As String
            Dim Amount As Double
            Dim ChequeNo, PaymentType As Long
            Dim BankName, BillingName, BillingAddress, DeliveryName, DeliveryAddress, Remarks, WC_POSeries As String


            ' The date is built as a quoted yyyy/MM/dd literal with the quotes included, so it can
            ' be concatenated into the SQL as it stands.
            PODate = "'" & Format(dtpRBPODate.Value.Date, "yyyy/MM/dd") & "'"
            ' An unchecked payment-date picker means no payment date. The bare word NULL is put in
            ' place of a quoted literal, so the column is cleared rather than given a date.
            If dtpPaymentDate.Checked = True Then
                PaymentDate = "'" & Format(dtpPaymentDate.Value.Date, "yyyy/MM/dd") & "'"
            Else
                PaymentDate = "NULL"
            End If
            ' The UPDATE below never writes the customer column, and wp_Retrieve disables
            ' cboCustomer for loaded orders, so an edit cannot move an order to another customer.
            wl_CusID = cboCustomer.SelectedValue
            ' Each text value is trimmed and its single quotes are doubled so it can sit inside a
            ' quoted SQL literal; for example Joe's Shop becomes Joe''s Shop. Blank input is
            ' stored as an empty string, not NULL.
            If Trim(txtBillingName.Text) = "" Then
                BillingName = ""
            Else
                BillingName = Trim(txtBillingName.Text.Replace("'", "''"))
            End If
            If Trim(txtBillingAddress.Text) = "" Then
                BillingAddress = ""
            Else
                BillingAddress = Trim(txtBillingAddress.Text.Replace("'", "''"))
            End If
            If Trim(txtDeliveryName.Text) = "" Then
                DeliveryName = ""
            Else
                DeliveryName = Trim(txtDeliveryName.Text.Replace("'", "''"))
            End If
            If Trim(txtDeliveryAddress.Text) = "" Then
                DeliveryAddress = ""
            Else
                DeliveryAddress = Trim(txtDeliveryAddress.Text.Replace("'", "''"))
            End If
            If Trim(txtPOSeries.Text) = "" Then
                WC_POSeries = ""
            Else
                WC_POSeries = Trim(txtPOSeries.Text.Replace("'", "''"))
            End If
            ' With no payment type selected, 0 is stored instead.
            If IsNothing(cboPaymentType.SelectedValue) Then
                PaymentType = 0
            Else
                PaymentType = cboPaymentType.SelectedValue
            End If
            ' ChequeNo is a Long, so the trimmed text is converted implicitly. Blank text gives 0,
            ' and non-numeric text throws, which sends control to the Catch and rolls back.
            If Trim(txtChequeNo.Text) = "" Then
                ChequeNo = 0
            Else
                ChequeNo = Trim(txtChequeNo.Text)
            End If
            ' Amount is converted to Double in the same way, and blank text stores 0.
            If Trim(txtAmount.Text) = "" Then
                Amount = 0
            Else
                Amount = Trim(txtAmount.Text)
            End If
            If Trim(txtBankName.Text) = "" Then
                BankName = ""
            Else
                BankName = Trim(txtBankName.Text.Replace("'", "''"))
            End If
            If Trim(txtRemarks.Text) = "" Then
                Remarks = ""
            Else
                Remarks = Trim(txtRemarks.Text.Replace("'", "''"))
            End If
            If Trim(txtCustomerOrderNo.Text) = "" Then
                CustomerOrderNo = ""
            Else
                CustomerOrderNo = Trim(txtCustomerOrderNo.Text.Replace("'", "''"))
            End If
            Dim wp_UpdateQuery As String
            ' Numeric values are concatenated without quotes and text values inside quotes. The
            ' WHERE on wl_PohID limits the change to the single header being edited.
            wp_UpdateQuery = "UPDATE poHeader SET pohDate = " & PODate & ",pohPaymentType_lstID = " & PaymentType & _
            ", pohOrderSeries = '" & WC_POSeries & "',pohPaymentNo = " & ChequeNo & _
            ", pohPaymentDate = " & PaymentDate & ",pohAmount = " & Amount & _
            ", pohBank = '" & BankName & "',pohBillingName = '" & BillingName & "',pohBillingAddress = '" & BillingAddress & "',pohDeliveryName = '" & DeliveryName & "', pohDeliveryAddress = '" & DeliveryAddress & "',pohRemarks = '" & Remarks & "', pohCustomerOrderNo = '" & CustomerOrderNo & "' WHERE pohID = " & wl_PohID

            OAccessTrans.UpdateStatement(wp_UpdateQuery)

            Dim wp_GridUpdateQuery As String
            ' Walks the in-memory lines in odt_PODetails. The IsDeleted flag and podID together
            ' choose the statement: deleted with podID above 0 is removed from the database, not
            ' deleted with podID 0 is inserted, and not deleted with podID above 0 is updated in
            ' place.
            For Each dr_row In odt_PODetails.Rows
                If dr_row("IsDeleted") = True Then
                    ' A line marked deleted whose podID is 0 was never saved to the database, so
                    ' nothing is sent for it.
                    If dr_row("podID") > 0 Then
                        OAccessTrans.DeleteStatement("DELETE FROM poDetail WHERE podID = " & dr_row("podID"))
                    End If
                Else
                    If dr_row("podID") = 0 Then
                        ' A new line is attached to the current header through wl_PohID. Its
                        ' values come from the grid row and are written unquoted, as numbers.
                        wp_GridUpdateQuery = "INSERT INTO poDetail(pohID,proId,podQty,podQtyDelivered,podRate,podAmount) VALUES " & _
                        "(" & wl_PohID & ","
                        wp_GridUpdateQuery = wp_GridUpdateQuery & dr_row("ProID") & "," & _
                        "" & dr_row("PodQty") & "," & _
                        dr_row("PodQtyDelivered") & "," & _
                        "" & dr_row("PodRate") & "," & _
                        dr_row("PodAmount") & ")"
                        OAccessTrans.InsertStatement(wp_GridUpdateQuery)
                    Else
                        ' A podID below 0 matches neither branch, so such a row is left alone.
                        If dr_row("podID") > 0 Then
                            OAccessTrans.UpdateStatement("UPDATE poDetail SET " & _
                                                                 " proId = " & dr_row("proID") & "," & _
                                                                 " podQty = " & dr_row("podQty") & "," & _
                                                                 " podQtyDelivered = " & dr_row("podQtyDelivered") & "," & _
                                                                 " podRate = " & dr_row("podRate") & "," & _
                                                                 " podAmount = " & dr_row("podAmount") & " " & _
                                                                 " WHERE podID = " & dr_row("podID") & "")
                        End If
                    End If
                End If
            Next


            ' The commit runs only after the header and every line statement have succeeded.
            OAccessTrans.CommitTransaction()

        Catch ex As Exception
            ' The rollback also undoes the header update. A bare Throw passes the original
            ' exception on to tsbSave_Click or tsbSavePrint_Click, which display it.
            OAccessTrans.RollbackTransaction()
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Loads the header grid, then the customer combo, then the payment-type combo. If one step
    ''' throws, the steps after it are skipped and one message is shown.
    ''' </summary>
    Private Sub wp_Fill() Implements ITransaction.wp_Fill
        Try
            wp_FillGridPOHeader()
            wp_FillComboCustomer()
            wp_FillComboPaymentType()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gc_ApplicationName)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the order selected in grdRBPOHeader into the edit controls and its lines into
    ''' odt_PODetails. It sets wl_PohID, so a later save goes to wp_Edit instead of wp_Add.
    ''' </summary>
    Private Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
        Dim WP_SQL As String
        Dim DTable As DataTable = New DataTable

        Try
            ' The form is cleared first, so values from a previously shown order don't linger when
            ' a column is null or no header row matches.
            wp_Clear()

            ' Throws if the grid has no current row; the Catch below reports it.
            wl_PohID = grdRBPOHeader.CurrentRow.Cells("pohID").Value

            ' The header is limited to billing type 7 and to the department and year held in
            ' ObjectForm. If the chosen ID falls outside these, no row returns and the controls
            ' stay cleared, but wl_PohID is already set.
            WP_SQL = "SELECT poHeader.pohID, Customer.cusName, poHeader.pohNumber, poHeader.pohDate, " & _
            "poHeader.pohPaymentType_lstID, poHeader.pohPaymentNo, poHeader.pohPaymentDate, poHeader.pohAmount, " & _
            "poHeader.pohBank, poHeader.pohBillingName, poHeader.pohBillingAddress, poHeader.pohDeliveryName, " & _
            "poHeader.pohDeliveryAddress, poHeader.pohRemarks, poHeader.pohCustomerOrderNo," & _
            " poHeader.pohCancelledDate, poHeader.pohCancelledReason, poHeader.pohOrderSeries" & _
            " FROM poHeader LEFT JOIN Customer ON poHeader.cusID = Customer.cusID" & _
             " WHERE pohBillingType_lstID = 7  AND depID = " & ObjectForm.comm_lw_depID & " AND YearID = " & ObjectForm.comm_lw_YearID & " AND  pohID = " & wl_PohID

            clsDataStore.Access.FillStatement(WP_SQL, DTable)

            If DTable.Rows.Count > 0 Then
                ' The customer is locked for an existing order, which matches wp_Edit never
                ' rewriting it.
                cboCustomer.Enabled = False
                If DTable.Rows(0).IsNull("cusName") Then
                    cboCustomer.Text = ""
                Else
                    cboCustomer.Text = DTable.Rows(0).Item("cusName")
                    lblDisplay.Text = DTable.Rows(0).Item("cusName")
                End If
                If DTable.Rows(0).IsNull("pohNumber") Then
                    txtRBPONo.Text = ""
                Else
                    txtRBPONo.Text = DTable.Rows(0).Item("pohNumber")
                End If
                If DTable.Rows(0).IsNull("pohPaymentNo") Then
                    txtChequeNo.Text = ""
                Else
                    txtChequeNo.Text = DTable.Rows(0).Item("pohPaymentNo")
                End If
                ' A null order date shows today's date instead.
                If DTable.Rows(0).IsNull("pohDate") Then
                    dtpRBPODate.Value = Today
                Else
                    dtpRBPODate.Value = CDate(DTable.Rows(0).Item("pohDate"))
                End If
                If DTable.Rows(0).IsNull("pohPaymentType_lstID") Then
                    cboPaymentType.SelectedValue = 0
                Else
                    cboPaymentType.SelectedValue = DTable.Rows(0).Item("pohPaymentType_lstID")
                End If
                If DTable.Rows(0).IsNull("pohPaymentType_lstID") Then
                    cboPaymentType.SelectedValue = 0
                Else
                    cboPaymentType.SelectedValue = DTable.Rows(0).Item("pohPaymentType_lstID")
                End If
                If DTable.Rows(0).IsNull("pohPaymentNo") Then
                    txtChequeNo.Text = ""
                Else
                    txtChequeNo.Text = DTable.Rows(0).Item("pohPaymentNo")
                End If
                ' A null payment date leaves the picker unchecked. wp_Edit turns an unchecked
                ' picker back into NULL, so the empty value survives being saved again.
                If DTable.Rows(0).IsNull("pohPaymentDate") Then
                    dtpPaymentDate.Value = Today
                    dtpPaymentDate.Checked = False
                Else
                    dtpPaymentDate.Value = DTable.Rows(0).Item("pohPaymentDate")
                    dtpPaymentDate.Checked = True
                End If
                If DTable.Rows(0).IsNull("pohAmount") Then
                    ' A null amount is shown as 0, which wp_Edit saves back as 0.
                    txtAmount.Text = 0
                Else
                    txtAmount.Text = DTable.Rows(0).Item("pohAmount")
                End If
                If DTable.Rows(0).IsNull("pohBank") Then
                    txtBankName.Text = ""
                Else
                    txtBankName.Text = DTable.Rows(0).Item("pohBank")
                End If
                If DTable.Rows(0).IsNull("pohBillingName") Then
                    txtBillingName.Text = ""
                Else
                    txtBillingName.Text = DTable.Rows(0).Item("pohBillingName")
                End If
                If DTable.Rows(0).IsNull("pohBillingAddress") Then
                    txtBillingAddress.Text = ""
                Else
                    txtBillingAddress.Text = DTable.Rows(0).Item("pohBillingAddress")
                End If
                If DTable.Rows(0).IsNull("pohDeliveryName") Then
                    txtDeliveryName.Text = ""
                Else
                    txtDeliveryName.Text = DTable.Rows(0).Item("pohDeliveryName")
                End If
                If DTable.Rows(0).IsNull("pohDeliveryAddress") Then
                    txtDeliveryAddress.Text = ""
                Else
                    txtDeliveryAddress.Text = DTable.Rows(0).Item("pohDeliveryAddress")
                End If
                If DTable.Rows(0).IsNull("pohRemarks") Then
                    txtRemarks.Text = ""
                Else
                    txtRemarks.Text = DTable.Rows(0).Item("pohRemarks")
                End If
                If DTable.Rows(0).IsNull("pohCustomerOrderNo") Then
                    txtCustomerOrderNo.Text = ""
                Else
                    txtCustomerOrderNo.Text = DTable.Rows(0).Item("pohCustomerOrderNo")
                End If
                If DTable.Rows(0).IsNull("pohOrderSeries") Then
                    txtPOSeries.Text = ""
                Else
                    txtPOSeries.Text = DTable.Rows(0).Item("pohOrderSeries")
                End If

                ' The cancellation labels are shown only when a cancelled date exists. The date
                ' and the reason are joined into one label on separate lines.
                If DTable.Rows(0).IsNull("pohCancelledDate") Then
                    lblCancelRemarks.Visible = False
                    lblCancelTitle.Visible = False
                Else
                    lblCancelRemarks.Visible = True
                    lblCancelTitle.Visible = True
                    lblCancelRemarks.Text = "Cancelled Date: " & DTable.Rows(0).Item("pohCancelledDate") & vbNewLine & "Cancelled Reason: " & vbNewLine & DTable.Rows(0).Item("pohCancelledReason")
                End If

            End If


            ' The lines are loaded whether or not the header row was found. The LEFT JOIN keeps
            ' lines whose product no longer matches, leaving proName null for them.
            WP_SQL = "SELECT poDetail.podID, poDetail.pohID, poDetail.proId, " & _
            "Product.proName, poDetail.podQty, poDetail.podRate, poDetail.podAmount, poDetail.podQtyDelivered " & _
             " FROM poDetail LEFT JOIN Product ON poDetail.proId = Product.proID " & _
             " WHERE poDetail.pohID = " & wl_PohID
            ' Fills the shared table that wp_Edit later walks, so the grid's add, edit and delete
            ' marks all act on this table.
            clsDataStore.Access.FillStatement(WP_SQL, odt_PODetails)

            ' Recomputes the order total from the freshly loaded lines.
            wp_TotalOrderAmount()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gc_ApplicationName)

        End Try

    End Sub
    ''' <summary>
    ''' Startup order matters: rights and the license date cap are applied first, then the data and
    ''' combos load, then the detail table and grid styles are set up, and finally the trial count
    ''' is shown.
    ''' </summary>
    Private Sub frmLocalBilling_PO_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Icon = My.Resources.GalbetiaLogo
            If bg_Laptop = False Then
                wp_CheckRightsOnLoad()
            Else
                If bg_Laptop = True Then
                    ' Toolbar items are disabled by their position (2, 6 and 8), so reordering
                    ' tsRBPO changes which buttons get locked when bg_Laptop is True.
                    tsRBPO.Items(2).Enabled = False
                    tsRBPO.Items(6).Enabled = False
                    tsRBPO.Items(8).Enabled = False
                    btnCancelRBPOrder.Enabled = False
                    tsbrbcancelpo.Enabled = False
                End If
            End If


            ' License types 0 and 4 get no cap. Every other type limits the order date to the
            ' license expiry date.
            If Not lg_LicenseType = 4 And Not lg_LicenseType = 0 Then
                dtpRBPODate.MaxDate = og_License.ExpiryDate
            End If

            ' These calls run in both branches above.
            wp_CheckRightsView()
            wp_CheckPOSeries()
            wp_Fill()
            wp_DataTable()
            wp_AddTableStyles()
            wp_TrialCount()


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gc_ApplicationName)
        End Try
    End Sub

    ''' <summary>
    ''' Starts a new entry: rights are rechecked unless bg_Laptop is set, the form is cleared, and
    ''' the grid selection is removed so no header row looks as if it is being edited.
    ''' </summary>
    Private Sub tsbNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbNew.Click
        Try
            If bg_Laptop = False Then
                wp_CheckRightsOnNew()
                wp_CheckRightsOnLoad()
            End If

            wp_Clear()
            grdRBPOHeader.ClearSelection()
            cboCustomer.Focus()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gc_ApplicationName)
        End Try
    End Sub

    Private Sub tsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSave.Click
        Dim VL_DeliveryCount, VL_Rst As Long
        Dim VC_MsgStr, VC_SQL As String
        Try

            'Lock Entries if limit exoceeds
            If lg_LicenseType = 0 Then
                ' With license type 0, every header of billing type 7 is counted, with no
                ' department or year filter. Saving is refused once the count reaches
                ' log_DataLock.
                VC_SQL = "SELECT COUNT(1) FROM poHeader WHERE pohBillingType_lstID = 7"
                VL_DeliveryCount = clsDataStore.Access.GetSingleValue(VC_SQL)
                If VL_DeliveryCount >= log_DataLock Then
                    VL_Rst = MsgBox("You have reached the maximum limit of 10 trial entries." & vbNewLine & "If you wish to purchase kindly mail us at sales@vendor.example" & vbNewLine & vbNewLine & "Do you wish to mail now ?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical, gc_ApplicationName)

                    ' Yes opens a mail link through wp_ProcessInfo. Either answer then leaves the
                    ' method without saving.
                    If VL_Rst = MsgBoxResult.Yes Then
                        VC_MsgStr = "mailto:sales@vendor.example" & " " & "contact@vendor.example?subject=Intersted to buy " & Product_Name & " " & Product_Edition & " Edition"
                        Cursor = Cursors.WaitCursor
                        Call wp_ProcessInfo(VC_MsgStr)
                        Cursor = Cursors.Arrow
                    End If
                    Exit Sub
                End If
            End If


            ' The rest runs only if validation passes. A wl_PohID of 0 means a new order for
            ' wp_Add, and any other value means an edit of that header.
            If wf_Isvalid() = True Then
                If wl_PohID = 0 Then
                    wp_Add()
                Else
                    wp_Edit()
                End If
                ' After a successful save the grid is refreshed, the form is cleared, and rights
                ' and the trial count are updated. An exception from wp_Edit skips all of this, so
                ' the user's input stays on screen.
                wp_FillGridPOHeader()

                wp_Clear()
                wp_CheckRightsOnLoad()
                wp_TrialCount()
                cboCustomer.Focus()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gc_ApplicationName)
        End Try
    End Sub

    ''' <summary>
    ''' The cursor is reset after the Try block, so it returns to the arrow even when report
    ''' generation fails.
    ''' </summary>
    Private Sub tsbPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPrint.Click
        Cursor = Cursors.WaitCursor
        Try
            wp_GetReport()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gc_ApplicationName)
        End Try
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Works like tsbSave_Click, but prints as well. wp_GetReport runs after the save and grid
    ''' refresh and before wp_Clear, so it still sees the saved order's form state.
    ''' </summary>
    Private Sub tsbSavePrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSavePrint.Click
        Dim VL_DeliveryCount, VL_Rst As Long
        Dim VC_MsgStr, VC_SQL As String
        Try
            'Lock Entries if limit exoceeds
            If lg_LicenseType = 0 Then
                VC_SQL = "SELECT COUNT(1) FROM poHeader WHERE pohBillingType_lstID = 7"
                VL_DeliveryCount = clsDataStore.Access.GetSingleValue(VC_SQL)
                ' This is the same trial limit as in tsbSave_Click. Reaching it ends the method
                ' before anything is saved or printed.
                If VL_DeliveryCount >= log_DataLock Then
                    VL_Rst = MsgBox("You have reached the maximum limit of 10 trial entries." & vbNewLine & "If you wish to purchase kindly mail us at sales@vendor.example" & vbNewLine & vbNewLine & "Do you wish to mail now ?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical, gc_ApplicationName)

                    If VL_Rst = MsgBoxResult.Yes Then
                        VC_MsgStr = "mailto:sales@vendor.example" & " " & "contact@vendor.example?subject=Intersted to buy " & Product_Name & " " & Product_Edition & " Edition"
                        Cursor = Cursors.WaitCursor
                        Call wp_ProcessInfo(VC_MsgStr)
                        Cursor = Cursors.Arrow
                    End If
                    Exit Sub
                End If
            End If


            If wf_Isvalid() = True Then
                If wl_PohID = 0 Then
                    wp_Add()
                Else
                    wp_Edit()
                End If
                wp_FillGridPOHeader()
                wp_GetReport()
                wp_Clear()
                wp_CheckRightsOnLoad()
                wp_TrialCount()
                cboCustomer.Focus()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gc_ApplicationName)
        End Try
    End Sub

    ''' <summary>
    ''' Delete logic is in wp_Delete, and any exception from it is shown here.
    ''' </summary>
    Private Sub tsbDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbDelete.Click
        Try
            wp_Delete()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gc_ApplicationName)
        End Try
    End Sub

    Private Sub tsbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClose.Click
        Try
            Me.Close()


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gc_ApplicationName)
        End Try
    End Sub

    ''' <summary>
    ''' Only the Enter key, character code 13, triggers the search. Every other key is left to
    ''' normal combo typing.
    ''' </summary>
    Private Sub cboCustomer_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboCustomer.KeyPress
        Cursor = Cursors.WaitCursor
        Try
            If Asc(e.KeyChar) = 13 Then
                wp_FillCboSearch(cboCustomer)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gc_ApplicationName)
        End Try
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' SelectionChangeCommitted fires only when the user commits a choice, not when code sets the
    ''' value. Code setting it, such as wp_Retrieve, therefore does not overwrite the address fields
    ''' through wp_RetrieveCusAdd.
    ''' </summary>
    Private Sub cboCustomer_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCustomer.SelectionChangeCommitted
        Try
            wl_CusID = cboCustomer.SelectedValue
            wp_RetrieveCusAdd()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gc_ApplicationName)
        End Try
    End Sub
    ''' <summary>
    ''' A single customer form is kept in ObjectForm.objfrmCustomer. If it already exists it is
    ''' brought to the front; otherwise a new one opens as an MDI child of frmMain.
    ''' </summary>
    Private Sub btnAddCus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddCus.Click
        Cursor = Cursors.WaitCursor
        Try
            If IsNothing(ObjectForm.objfrmCustomer) Then
                ObjectForm.objfrmCustomer = New frmCustomer
                ObjectForm.objfrmCustomer.MdiParent = frmMain
                ObjectForm.objfrmCustomer.Show()
            Else
                ObjectForm.objfrmCustomer.Focus()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gc_ApplicationName)
        End Try
        Cursor = Cursors.Arrow

    End Sub

End Class
End Namespace
