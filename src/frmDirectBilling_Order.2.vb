Namespace Organizer
Partial Public Class frmDirectBilling_Order
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region "User Defined Data Type"

#End Region

#Region "ITransaction"

    ''' <summary>
    ''' Runs every check even after one fails, so all bad fields get an error mark at once, and
    ''' focus ends on the last failing control in the order parent company, customer, billing name,
    ''' grid, cheque no., amount. For example, with no customer and an amount of "12a", both
    ''' controls are marked and focus lands on txtAmount. If an exception is caught, the result is
    ''' whatever value had been set before it was thrown.
    ''' </summary>
    Private Function wf_IsValid() As Boolean Implements ITransaction.wf_Isvalid
        Try
            wf_IsValid = True
            If IsNothing(cboParentCompany.SelectedValue) = True Then
                wf_IsValid = False
                epDBOrder.SetError(cboParentCompany, "Please select a Parent Company to place an Order")
                cboParentCompany.Focus()
            Else
                ' Setting an empty message removes the error mark left over from an earlier failed
                ' check.
                epDBOrder.SetError(cboParentCompany, "")
            End If
            If IsNothing(cboCustomer.SelectedValue) = True Then
                wf_IsValid = False
                epDBOrder.SetError(cboCustomer, "Please select a Customer to place an Order")
                cboCustomer.Focus()
            Else
                epDBOrder.SetError(cboCustomer, "")
            End If
            If Trim(txtBillingName.Text) = "" Then
                wf_IsValid = False
                epDBOrder.SetError(txtBillingName, "Please enter the Billing Name")
                txtBillingName.Focus()
            Else
                epDBOrder.SetError(txtBillingName, "")
            End If
            If grdOrderDetails.Rows.Count = 0 Then
                wf_IsValid = False
                epDBOrder.SetError(grdOrderDetails, "Please enter the Products whose Order needs to be placed")
                grdOrderDetails.Focus()
            Else
                epDBOrder.SetError(grdOrderDetails, "")
            End If
            ' Cheque no. and amount are optional; they are only checked when they hold text, and
            ' then they must pass IsNumeric.
            If (Trim(txtChequeNo.Text) <> "") And Not IsNumeric(Trim(txtChequeNo.Text)) Then
                wf_IsValid = False
                epDBOrder.SetError(txtChequeNo, "Please enter the Cheque No. in numeric digits" & vbNewLine & "Avoid use of characters")
                txtChequeNo.Focus()
            Else
                epDBOrder.SetError(txtChequeNo, "")
            End If
            If (Trim(txtAmount.Text) <> "") And Not IsNumeric(Trim(txtAmount.Text)) Then
                wf_IsValid = False
                epDBOrder.SetError(txtAmount, "Please enter the Amount in numeric digits" & vbNewLine & "Avoid use of characters")
                txtAmount.Focus()
            Else
                epDBOrder.SetError(txtAmount, "")
            End If
            ' Returns False as soon as any check has failed; the result is only set to True again
            ' when every check passed.
            If wf_IsValid = False Then
                wf_IsValid = False
                Exit Function
            End If
            wf_IsValid = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Function

    ''' <summary>
    ''' Saves a new order: one OrderHeader row and one OrderDetail row per line still in
    ''' odt_OrderDetails, all in a single transaction. On any error the transaction is rolled back,
    ''' wl_OrhID is reset to 0 and the exception is rethrown to the caller, so the form keeps its
    ''' entered data.
    ''' </summary>
    Private Sub wp_Add() Implements ITransaction.wp_Add
        Dim ls_SQL As String
        Dim ls_DpyDate As String
        Dim ll_PcoID As Int64
        Dim ll_CusID As Int64
        Dim ll_PayID As Int64
        Dim ll_ChqNo As Int64
        Dim ls_BanNam As String
        Dim ls_CusNam As String
        Dim ls_PayDat As String
        Dim ls_BilAdr As String
        Dim ls_DelNam As String
        Dim ls_DelAdr As String
        Dim ls_Remark As String
        Dim ls_CpyNo As String
        Dim ldb_Amount As Double
        Dim ldb_TotAmt As Double
        Try
            oAccessTrans.BeginTransaction()
            ' Called inside the transaction and before the SQL is built, because wl_OrderNo is
            ' written into the header and shown in the message at the end.
            wp_GetOrderNo()
            ' Dates are written as quoted 'yyyy/MM/dd' literals, so the value goes straight into
            ' the SQL text.
            ls_DpyDate = "'" & Format(dtpOrderDate.Value.Date, "yyyy/MM/dd") & "'"
            If IsNothing(cboParentCompany.SelectedValue) = True Then
                ll_PcoID = 0
            Else
                ll_PcoID = CType(cboParentCompany.SelectedValue, Int64)
            End If
            If IsNothing(cboCustomer.SelectedValue) = True Then
                ll_CusID = 0
            Else
                ll_CusID = CType(cboCustomer.SelectedValue, Int64)
            End If
            If IsNothing(cboPaymentType.SelectedValue) = True Then
                ll_PayID = 0
            Else
                ll_PayID = CType(cboPaymentType.SelectedValue, Int64)
            End If
            ' An unchecked payment date is stored as SQL NULL, unquoted, rather than as an empty
            ' string.
            If dtpPaymentDate.Checked = True Then
                ls_PayDat = "'" & Format(dtpPaymentDate.Value.Date, "yyyy/MM/dd") & "'"
            Else
                ls_PayDat = "NULL"
            End If
            ' Blank numeric fields become 0; non-blank ones are converted from the text that
            ' wf_IsValid has already checked with IsNumeric.
            If Trim(txtAmount.Text) = "" Then
                ldb_Amount = 0
            Else
                ldb_Amount = CType(Trim(txtAmount.Text), Double)
            End If
            If Trim(txtChequeNo.Text) = "" Then
                ll_ChqNo = 0
            Else
                ll_ChqNo = CType(Trim(txtChequeNo.Text), Int64)
            End If
            If Trim(txtBankName.Text) = "" Then
                ls_BanNam = ""
            Else
                ' Single quotes are doubled so the text can sit inside a quoted SQL literal; for
                ' example, Joe's Store is written as 'Joe''s Store'.
                ls_BanNam = Trim(txtBankName.Text.Replace("'", "''"))
            End If
            If Trim(txtRemarks.Text) = "" Then
                ls_Remark = ""
            Else
                ls_Remark = Trim(txtRemarks.Text.Replace("'", "''"))
            End If
            If Trim(txtBillingName.Text) = "" Then
                ls_CusNam = ""
            Else
                ls_CusNam = Trim(txtBillingName.Text.Replace("'", "''"))
            End If
            If Trim(txtBillingAddress.Text) = "" Then
                ls_BilAdr = ""
            Else
                ls_BilAdr = Trim(txtBillingAddress.Text.Replace("'", "''"))
            End If
            If Trim(txtDeliveryName.Text) = "" Then
                ls_DelNam = ""
            Else
                ls_DelNam = Trim(txtDeliveryName.Text.Replace("'", "''"))
            End If
            If Trim(txtDeliveryAddress.Text) = "" Then
                ls_DelAdr = ""
            Else
                ls_DelAdr = Trim(txtDeliveryAddress.Text.Replace("'", "''"))
            End If
            If Trim(txtCompanyOrderNo.Text) = "" Then
                ls_CpyNo = ""
            Else
                ls_CpyNo = Trim(txtCompanyOrderNo.Text.Replace("'", "''"))
            End If
            If Trim(txtTotalAmount.Text) = "" Then
                ldb_TotAmt = 0
            Else
                ldb_TotAmt = CType(Trim(txtTotalAmount.Text), Double)
            End If
            ' The billing type column is fixed at 1, and the total amount is written to both the
            ' billed and the paid columns.
            ls_SQL = "INSERT INTO OrderHeader(orhNumber,orhDate,pcoID,depID,cusId,orhPaymentType_lstID,orhPaymentDate," & _
                     "orhAmount,orhBank,orhPaymentNo,orhBillingName,orhBillingAddress,orhDeliveryName,orhDeliveryAddress," & _
                     "orhBillingType_lstID,orhAmountBilled,orhAmountPaid,orhRemarks,orhCompanyOrderNo,YearID)" & _
                     " VALUES(" & _
                     wl_OrderNo & "," & _
                     ls_DpyDate & "," & _
                     ll_PcoID & "," & _
                     ObjectForm.comm_lw_depID & "," & _
                     ll_CusID & "," & _
                     ll_PayID & "," & _
                     ls_PayDat & "," & _
                     ldb_Amount & ",'" & _
                     ls_BanNam & "'," & _
                     ll_ChqNo & ",'" & _
                     ls_CusNam & "','" & _
                     ls_BilAdr & "','" & _
                     ls_DelNam & "','" & _
                     ls_DelAdr & "'," & _
                     "1," & _
                     ldb_TotAmt & "," & _
                     ldb_TotAmt & ",'" & _
                     ls_Remark & "','" & _
                     ls_CpyNo & "'," & _
                     ObjectForm.comm_lw_YearID & ")"
            ' The value returned by InsertStatement is kept as the header ID and used as orhID for
            ' every detail row below. wp_Delete later relies on it to find the order.
            wl_OrhID = oAccessTrans.InsertStatement(ls_SQL)
            For Each loRow As DataRow In odt_OrderDetails.Rows
                ' Grid lines flagged IsDeleted are kept in the table but skipped here, so only
                ' live lines are saved.
                If loRow("IsDeleted") = False Then
                    ls_SQL = "INSERT INTO OrderDetail(orhID,proID,ordQty,ordQtyDelivered,ordRate,ordAmount)" & _
                             " VALUES (" & _
                             wl_OrhID & "," & _
                             loRow("proID") & "," & _
                             "" & loRow("ordQty") & "," & _
                             loRow("ordQtyDelivered") & "," & _
                             "" & loRow("ordRate") & "," & _
                             loRow("ordAmount") & ")"
                    oAccessTrans.InsertStatement(ls_SQL)
                End If
            Next
            ' Runs before the commit, so the order number update is rolled back along with the
            ' header and details if anything fails.
            wp_UpdateOdrNo()
            oAccessTrans.CommitTransaction()
            MsgBox("New Order No. " & wl_OrderNo, MsgBoxStyle.Information, "DB - New Order No.")
        Catch ex As Exception
            ' Resetting wl_OrhID to 0 keeps the form from treating the failed insert as a saved
            ' order.
            oAccessTrans.RollbackTransaction()
            wl_OrhID = 0
            Throw
        Finally
            ' Clears the locals whether the save succeeded or failed.
            ls_SQL = Nothing
            ls_DpyDate = Nothing
            ls_PayDat = Nothing
            ls_BanNam = Nothing
            ls_CusNam = Nothing
            ls_BilAdr = Nothing
            ls_DelNam = Nothing
            ls_DelAdr = Nothing
            ls_Remark = Nothing
            ls_CpyNo = Nothing
            ldb_Amount = 0
            ldb_TotAmt = 0
            ll_ChqNo = 0
            ll_PayID = 0
            ll_CusID = 0
            ll_PcoID = 0
        End Try
    End Sub

    ''' <summary>
    ''' Puts the form back into new-order mode: the header ID goes to 0, the detail table and text
    ''' fields are emptied, both dates are set to today, combos show no selection, and all error
    ''' marks are removed. Because wl_OrhID is 0 afterwards, wp_Delete refuses to run until another
    ''' order is loaded.
    ''' </summary>
    Private Sub wp_Clear() Implements ITransaction.wp_Clear
        Try
            wl_OrhID = 0
            ' Clears the rows of the bound detail table rather than replacing it, so anything
            ' bound to odt_OrderDetails keeps the same table.
            odt_OrderDetails.Clear()
            txtBillingName.Clear()
            txtBillingAddress.Clear()
            txtDeliveryName.Clear()
            txtDeliveryAddress.Clear()
            txtCompanyOrderNo.Clear()
            txtChequeNo.Clear()
            txtAmount.Clear()
            txtBankName.Clear()
            txtRemarks.Clear()
            lblCancelRemarks.Visible = False
            lblCancelTitle.Visible = False
            txtOrderNo.Text = "<<NEW>>"
            txtTotalAmount.Text = "0"
            dtpPaymentDate.Value = Today
            ' The payment date is left unchecked, so wp_Add stores NULL unless the user ticks it.
            dtpPaymentDate.Checked = False
            dtpOrderDate.Value = Today
            ' SelectedIndex is only reset when the combo has items.
            If cboParentCompany.Items.Count > 0 Then
                cboParentCompany.SelectedIndex = -1
            End If
            If cboCustomer.Items.Count > 0 Then
                cboCustomer.SelectedIndex = -1
            End If
            If cboPaymentType.Items.Count > 0 Then
                cboPaymentType.SelectedIndex = -1
            End If
            epDBOrder.SetError(cboParentCompany, "")
            epDBOrder.SetError(cboCustomer, "")
            epDBOrder.SetError(txtBillingName, "")
            epDBOrder.SetError(grdOrderDetails, "")
            epDBOrder.SetError(txtChequeNo, "")
            epDBOrder.SetError(txtAmount, "")
            ' Both combos are re-enabled here, so they can be picked again for a new order.
            cboCustomer.Enabled = True
            cboParentCompany.Enabled = True
            lblDisplay.Text = ""
            ' The customer list is reloaded last, after the combo selections have been cleared.
            wp_FillComboCus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the loaded order and its detail lines. It needs a loaded order (wl_OrhID not 0), the
    ''' user's confirmation, and wf_CheckReceQty returning 0, which the message below ties to no
    ''' goods having been received.
    ''' </summary>
    Private Sub wp_Delete() Implements ITransaction.wp_Delete
        Dim loCol As New Collection
        Dim ls_SQL As String
        Try
            If (wl_OrhID = 0) Then
                MsgBox("Please select an Order to Delete", MsgBoxStyle.Exclamation, "ORGANiZER")
                Exit Sub
            End If
            ' Answering No leaves the order and the form unchanged.
            If MessageBox.Show("Are you sure you want to Delete this Order ?", "About to Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                If (wf_CheckReceQty() = 0) Then
                    oAccessTrans.BeginTransaction()
                    ' Header and detail rows are removed in the same transaction, so either both
                    ' are deleted or neither is.
                    ls_SQL = "DELETE FROM OrderHeader WHERE orhID = " & wl_OrhID
                    oAccessTrans.DeleteStatement(ls_SQL)
                    ls_SQL = "DELETE FROM OrderDetail WHERE orhID = " & wl_OrhID
                    oAccessTrans.DeleteStatement(ls_SQL)
                    oAccessTrans.CommitTransaction()
                    ' After the commit the form is cleared, then wp_Fill and wp_TrialCount are
                    ' called, and focus goes back to the first input.
                    wp_Clear()
                    wp_Fill()
                    wp_TrialCount()
                    cboParentCompany.Focus()
                Else
                    MsgBox("Goods already received for the selected Order." & _
                           vbNewLine & "Order cannot be Deleted.", MsgBoxStyle.Exclamation, "Order cannot be Deleted.")
                End If
            End If
        Catch ex As Exception
            ' Any error rolls back the transaction and is only shown to the user; unlike wp_Add,
            ' nothing is rethrown.
            oAccessTrans.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            loCol = Nothing
            ls_SQL = Nothing
        End Try
    End Sub

#End Region

End Class
End Namespace
