' Validates, saves, resets and deletes purchase orders for this form, with the form's controls as
' the only input. wf_isValid checks the controls and marks each failure on epRBPO. wp_Add writes
' one poHeader row and one poDetail row for each live line of odt_PODetails, all in a single
' OAccessTrans transaction. wp_Delete removes the PO held in wl_PohID, but only when no delivery
' challan depends on it. wp_Clear resets the controls and sets wl_PohID to 0, which is the value
' wp_Delete reads as "no PO selected".
Imports SpinsoKey
Namespace Organizer
Partial Public Class frmRetailBilling_PO
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region "Functions"

    ''' <summary>
    ''' Every check runs even after an earlier one fails, so all errors appear at once and focus
    ''' ends on the last failing control in check order. Each passing check clears its own error
    ''' mark, so a corrected field loses its icon on the next call.
    ''' </summary>
    Private Function wf_isValid() As Boolean Implements ITransaction.wf_Isvalid
        Try

            wf_isValid = True

            If IsNothing(cboCustomer.SelectedValue) Then
                wf_isValid = False
                epRBPO.SetError(cboCustomer, "Please select a Customer to place a PO")
                cboCustomer.Focus()
            Else
                epRBPO.SetError(cboCustomer, "")
            End If

            ' The PO series is required only while its text box is visible, so a hidden series box
            ' never blocks saving.
            If txtPOSeries.Visible = True And Trim(txtPOSeries.Text) = "" Then
                wf_isValid = False
                epRBPO.SetError(txtPOSeries, "Please enter the PO Series")
                txtPOSeries.Focus()
            Else
                epRBPO.SetError(txtPOSeries, "")
            End If

            If Trim(txtBillingName.Text) = "" Then
                wf_isValid = False
                epRBPO.SetError(txtBillingName, "Please enter the Billing Name for PO")
                txtBillingName.Focus()
            Else
                epRBPO.SetError(txtBillingName, "")
            End If

            If Trim(txtBillingAddress.Text) = "" Then
                wf_isValid = False
                epRBPO.SetError(txtBillingAddress, "Please enter the Billing Address for PO")
                txtBillingAddress.Focus()
            Else
                epRBPO.SetError(txtBillingAddress, "")
            End If

            If grdRBPODetails.Rows.Count = 0 Then
                wf_isValid = False
                epRBPO.SetError(grdRBPODetails, "Please enter the Products whose Order needs to be placed")
                grdRBPODetails.Focus()
            Else
                epRBPO.SetError(grdRBPODetails, "")
            End If

            ' A blank cheque number passes, and only non-blank text that IsNumeric rejects fails.
            ' IsNumeric also accepts values such as "12.5", which wp_Add then converts to a Long.
            If Trim(txtChequeNo.Text) <> "" And IsNumeric(Trim(txtChequeNo.Text)) = False Then
                wf_isValid = False
                epRBPO.SetError(txtChequeNo, "Please enter the Cheque No. in numeric digits" & ControlChars.CrLf & "Avoid use of characters")
                txtChequeNo.Focus()
            Else
                epRBPO.SetError(txtChequeNo, "")
            End If

            ' The amount follows the same rule as the cheque number: blank is allowed and becomes
            ' 0 in wp_Add.
            If Trim(txtAmount.Text) <> "" And IsNumeric(Trim(txtAmount.Text)) = False Then
                wf_isValid = False
                epRBPO.SetError(txtAmount, "Please enter the Amount in numeric digits" & ControlChars.CrLf & "Avoid use of characters")
                txtAmount.Focus()
            Else
                epRBPO.SetError(txtAmount, "")
            End If

            ' On any failure the function leaves here returning False; otherwise it returns True.
            If wf_isValid = False Then
                wf_isValid = False
                Exit Function
            End If
            wf_isValid = True
        Catch oExcep As Exception
            ' Exceptions are only shown to the user and not rethrown, so the caller sees whatever
            ' value had been set before the error.
            MsgBox(oExcep.Message, MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "ORGANiZER")
        End Try
    End Function

    'Add records
    Private Sub wp_Add() Implements ITransaction.wp_Add
        Dim ls_PayDate As String
        Dim ls_SQL As String
        Dim ls_OrderDate As String
        Dim ll_PayType As Long
        Dim ll_ChequeNo As Long
        Dim lAmount As Double
        Dim ls_BankName As String
        Dim ls_BillingName As String
        Dim ls_BillingAddress As String
        Dim ls_DelName As String
        Dim ls_DelAdd As String
        Dim ls_Remarks As String
        Dim ls_CusOrderNo As String
        Dim ls_Series As String
        Dim row As DataRow

        Try
            ''''begin transaction
            OAccessTrans.BeginTransaction()

            ' This runs inside the transaction before anything else, and wl_OrderNo is read after
            ' it, both in the header insert and in the final message.
            wp_GetPurchaseOrderNo()
            ' Dates go into the SQL as quoted 'yyyy/MM/dd' literals built from the date part only,
            ' so the time of day is dropped.
            ls_OrderDate = "'" & Format(dtpRBPODate.Value.Date, "yyyy/MM/dd") & "'"
            ' An unchecked payment date is written as an unquoted SQL NULL rather than a date
            ' literal.
            If dtpPaymentDate.Checked = True Then
                ls_PayDate = "'" & Format(dtpPaymentDate.Value.Date, "yyyy/MM/dd") & "'"
            Else
                ls_PayDate = "NULL"
            End If


            ' wf_isValid has already required a customer, so SelectedValue is expected to hold a
            ' value here.
            wl_CusID = cboCustomer.SelectedValue

            If Trim(txtBillingName.Text) = "" Then
                ls_BillingName = ""
            Else
                ' Single quotes are doubled before the text is placed in a quoted SQL literal, so
                ' it's becomes it''s. The result is trimmed after the replacement.
                ls_BillingName = Trim(txtBillingName.Text.Replace("'", "''"))
            End If

            If Trim(txtBillingAddress.Text) = "" Then
                ls_BillingAddress = ""
            Else
                ls_BillingAddress = Trim(txtBillingAddress.Text.Replace("'", "''"))
            End If

            If Trim(txtDeliveryName.Text) = "" Then
                ls_DelName = ""
            Else
                ls_DelName = Trim(txtDeliveryName.Text.Replace("'", "''"))
            End If

            If Trim(txtDeliveryAddress.Text) = "" Then
                ls_DelAdd = ""
            Else
                ls_DelAdd = Trim(txtDeliveryAddress.Text.Replace("'", "''"))
            End If
            If Trim(txtPOSeries.Text) = "" Then
                ls_Series = ""
            Else
                ls_Series = Trim(txtPOSeries.Text.Replace("'", "''"))
            End If
            ' With no payment type selected, 0 is stored in pohPaymentType_lstID.
            If IsNothing(cboPaymentType.SelectedValue) Then
                ll_PayType = 0
            Else
                ll_PayType = cboPaymentType.SelectedValue
            End If

            If Trim(txtChequeNo.Text) = "" Then
                ll_ChequeNo = 0
            Else
                ' The trimmed text is converted implicitly to Long. This depends on the numeric
                ' check in wf_isValid; non-numeric text would throw here and roll the transaction
                ' back.
                ll_ChequeNo = Trim(txtChequeNo.Text)
            End If

            If Trim(txtAmount.Text) = "" Then
                lAmount = 0
            Else
                ' The trimmed text is converted implicitly to Double. A blank amount was already
                ' turned into 0 above.
                lAmount = Trim(txtAmount.Text)
            End If

            If Trim(txtBankName.Text) = "" Then
                ls_BankName = ""
            Else
                ls_BankName = Trim(txtBankName.Text.Replace("'", "''"))
            End If

            If Trim(txtRemarks.Text) = "" Then
                ls_Remarks = ""
            Else
                ls_Remarks = Trim(txtRemarks.Text.Replace("'", "''"))
            End If

            If Trim(txtCustomerOrderNo.Text) = "" Then
                ls_CusOrderNo = ""
            Else
                ls_CusOrderNo = Trim(txtCustomerOrderNo.Text.Replace("'", "''"))
            End If

            'New Insertion Qry as changed to make changes in Dc Creation Invoice Generation Regarding PayDate,PayType,Cheque No.,Bank Name,Amt,CusOrderNo
            ls_SQL = "INSERT INTO poHeader(pohNumber,pohDate,cusID,depID,pohPaymentType_lstID,pohPaymentNo,pohPaymentDate,pohAmount,pohBank,pohBillingName,pohBillingAddress,pohDeliveryName,pohDeliveryAddress,pohBillingType_lstID,pohRemarks,pohCustomerOrderNo,YearID,pohOrderSeries) VALUES(" & _
                     wl_OrderNo & "," & ls_OrderDate & "," & wl_CusID & "," & comm_lw_depID & "," & ll_PayType & "," & _
                     ll_ChequeNo & "," & ls_PayDate & "," & lAmount & ",'" & ls_BankName & "','" & ls_BillingName & "','" & ls_BillingAddress & "','" & ls_DelName & "','" & ls_DelAdd & "',7,'" & ls_Remarks & "', '" & ls_CusOrderNo & "'," & comm_lw_YearID & ",'" & ls_Series & "')"
            ''''insert record into POHeader
            wl_PohID = OAccessTrans.InsertStatement(ls_SQL)

            ' The value returned by the header insert is kept in wl_PohID and used as the pohID of
            ' every detail row. The header also gets billing type 7, comm_lw_depID and
            ' comm_lw_YearID.
            For Each row In odt_PODetails.Rows
                ' Rows flagged IsDeleted stay in the table but are skipped, so only live grid
                ' lines are inserted.
                If row("IsDeleted") = False Then
                    ' Quantity, delivered quantity, rate and amount are concatenated without
                    ' quotes, so they must hold numeric values.
                    ls_SQL = "INSERT INTO poDetail(pohID,proId,podQty,podQtyDelivered,podRate,podAmount) VALUES (" & wl_PohID & "," & row("ProID") & "," & "" & row("PodQty") & "," & row("PodQtyDelivered") & "," & "" & row("PodRate") & "," & row("PodAmount") & ")"
                    OAccessTrans.InsertStatement(ls_SQL)
                End If
            Next

            'Update Purchase Order
            wp_UpdatePurchaseOrder()

            ''''end transaction
            OAccessTrans.CommitTransaction()

            ' The new number is shown only after the commit, so it appears only for a PO that was
            ' fully saved.
            MsgBox("New PO No. " & wl_OrderNo, MsgBoxStyle.Information, "RB - New Purchase Order No.")

        Catch oExcep As Exception
            ' The rollback undoes the header, any detail rows and the work of
            ' wp_UpdatePurchaseOrder together. The exception then goes on to the caller.
            OAccessTrans.RollbackTransaction()
            ' The header insert was rolled back, so the next save must insert again, not edit it.
            wl_PohID = 0
            Throw
        Finally
            ls_SQL = Nothing
            ls_OrderDate = Nothing
            ls_PayDate = Nothing
            ls_BankName = Nothing
            ls_BillingName = Nothing
            ls_BillingAddress = Nothing
            ls_DelName = Nothing
            ls_DelAdd = Nothing
            ls_Remarks = Nothing
            ls_CusOrderNo = Nothing
            ls_Series = Nothing
            ll_PayType = Nothing
            ll_ChequeNo = Nothing
            lAmount = Nothing
            row = Nothing
        End Try
    End Sub

    'Clear function
    Private Sub wp_Clear() Implements ITransaction.wp_Clear
        Try
            ' A zero wl_PohID tells wp_Delete that no saved PO is loaded.
            wl_PohID = 0
            ''''clear data table
            odt_PODetails.Clear()

            ''''''''''clear text boxes
            txtBillingName.Clear()
            txtBillingAddress.Clear()
            txtDeliveryName.Clear()
            txtDeliveryAddress.Clear()
            txtCustomerOrderNo.Clear()
            txtChequeNo.Clear()
            txtAmount.Clear()
            txtBankName.Clear()
            txtRemarks.Clear()
            txtTotalAmount.Clear()
            txtPOSeries.Clear()
            lblCancelRemarks.Visible = False
            lblCancelTitle.Visible = False
            ' The payment date is reset and unchecked, so the next save writes NULL unless the
            ' user checks it again.
            dtpPaymentDate.Value = Today
            dtpPaymentDate.Checked = False
            dtpRBPODate.Value = Today
            ' SelectedIndex is set to -1 only when the combo has items, leaving no customer or
            ' payment type selected.
            If cboCustomer.Items.Count > 0 Then cboCustomer.SelectedIndex = -1
            If cboPaymentType.Items.Count > 0 Then cboPaymentType.SelectedIndex = -1
            ' The customer combo is enabled again here, so a fresh PO can choose any customer.
            cboCustomer.Enabled = True
            ' The <<NEW>> marker and a total of 0 show an unsaved PO.
            txtRBPONo.Text = "<<NEW>>"
            txtTotalAmount.Text = "0"
            ''''clear error provider
            epRBPO.SetError(cboCustomer, "")
            epRBPO.SetError(txtPOSeries, "")
            epRBPO.SetError(txtBillingName, "")
            epRBPO.SetError(txtBillingAddress, "")
            epRBPO.SetError(grdRBPODetails, "")
            epRBPO.SetError(txtChequeNo, "")
            epRBPO.SetError(txtAmount, "")
            lblDisplay.Text = ""
            ' The customer list is refilled last, after its selection and enabled state have been
            ' reset.
            wp_FillComboCus()
        Catch oExcep As Exception
            MsgBox(oExcep.Message, MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "ORGANiZER")
        End Try
    End Sub

    'delete function
    Private Sub wp_Delete() Implements ITransaction.wp_Delete
        Dim oCollection As New Collection
        Dim ls_sql As String
        Try

            ' A zero wl_PohID, as set by wp_Clear, means there is nothing to delete.
            If wl_PohID = 0 Then
                MsgBox("Please select the PO to Delete", MsgBoxStyle.Exclamation, "ORGANiZER")
                Exit Sub
            End If

            If MessageBox.Show("Are you sure you want to Delete this PO ?", "About to Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

                ' The query counts delivery challans that reference this PO and is handed to
                ' CanDeleteStatements. The branch below treats False as "a challan exists".
                oCollection.Add("SELECT count(dchID) FROM dcHeader WHERE pohID = " & wl_PohID)

                If clsDataStore.Access.CanDeleteStatements(oCollection) = True Then

                    ' A second check follows: deletion goes ahead only when wf_CheckLBDC returns
                    ' 0.
                    If wf_CheckLBDC() = 0 Then
                        ' Header and details are deleted in one transaction, so either both go or
                        ' neither does.
                        OAccessTrans.BeginTransaction()
                        'delete from poHeader
                        ls_sql = "DELETE FROM poHeader WHERE pohID = " & wl_PohID
                        OAccessTrans.DeleteStatement(ls_sql)

                        'delete from poDetail
                        ls_sql = "DELETE FROM poDetail WHERE pohID = " & wl_PohID
                        OAccessTrans.DeleteStatement(ls_sql)
                        OAccessTrans.CommitTransaction()

                        ' After the commit the form reloads through wp_Fill, then resets with
                        ' wp_Clear (which zeroes wl_PohID), then calls wp_TrialCount.
                        wp_Fill()
                        wp_Clear()
                        wp_TrialCount()
                        cboCustomer.Focus()
                    Else
                        MsgBox("Delivery Challan already generated for the selected PO." & ControlChars.CrLf & "Please Cancel the Delivery Challan.", MsgBoxStyle.Exclamation, "PO cannot be cancelled.")
                    End If
                Else
                    MsgBox("Delivery Challan already generated for the selected PO." & ControlChars.CrLf & "Please delete the Delivery Challan.", MsgBoxStyle.Exclamation, "PO cannot be deleted")
                End If
            End If
        Catch oExcep As Exception
            ' Any exception rolls back the transaction and is only shown, not rethrown, so the
            ' caller is not told the delete failed.
            OAccessTrans.RollbackTransaction()
            MsgBox(oExcep.Message, MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "ORGANiZER")
        Finally
            oCollection = Nothing
            ls_sql = Nothing
        End Try
    End Sub

#End Region


End Class
End Namespace
