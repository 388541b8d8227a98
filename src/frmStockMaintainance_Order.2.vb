' Handles saving, clearing and deleting stock orders for a parent company on this form, backed by
' the oAccessTrans data layer. wf_Isvalid checks the header controls and the detail grid, marking
' each failing control on epSMOrder. wp_Add opens a transaction and writes one OrderHeader row
' built from the controls. It then writes an OrderDetail row for each live row of
' odt_OrderDetails, calls wp_AddParentPayment and wp_UpdateOdrNo, and commits. wp_Delete reverses
' the order's effect on the ParentCompany totals, removes its payments, header and details in one
' transaction, then refreshes the form. The methods share form-level state: wl_OrhID marks the
' loaded order, and wl_PcoID, wl_CusID, wd_FinalAmount and wl_OrderNo are also read or reset
' across them.
Option Explicit On
Imports Microsoft.VisualBasic
Imports Infragistics.Win.UltraWinGrid
Imports Microsoft.Office.Interop
Imports Infragistics.Win

Namespace Organizer
Partial Public Class frmStockMaintainance_Order
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region "Declarations"

#End Region

#Region "Custom Validations"

    ''' <summary>
    ''' Every check runs even after an earlier one fails, so all bad controls show their error icons
    ''' at once. Each failure also calls Focus, so the last failing control in this order ends up
    ''' with focus.
    ''' </summary>
    Private Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid

        Try
            ''''''''''''''''''Assume Valid
            wf_Isvalid = True
            '''''''''''''''''''''

            ''''''''''''''''''''''''''
            If IsNothing(cboParentCompany.SelectedValue) Then

                wf_Isvalid = False
                epSMOrder.SetError(cboParentCompany, "Please select a Parent Company to place an Order")
                cboParentCompany.Focus()

            Else
                ' Setting an empty message removes any error icon left from an earlier failed
                ' attempt.
                epSMOrder.SetError(cboParentCompany, "")

            End If

            ''''''''''''''''''''''''
            If Trim(txtBillingName.Text) = "" Then

                wf_Isvalid = False
                epSMOrder.SetError(txtBillingName, "Please enter the Billing Name")
                txtBillingName.Focus()

            Else
                epSMOrder.SetError(txtBillingName, "")

            End If

            ''''''''''''''''''''''''
            If grdSMOrderDetails.Rows.Count = 0 Then

                ' A grid with no rows means no products were entered, so the order is rejected.
                wf_Isvalid = False
                epSMOrder.SetError(grdSMOrderDetails, "Please enter the Products whose Order needs to be placed")
                grdSMOrderDetails.Focus()

            Else
                epSMOrder.SetError(grdSMOrderDetails, "")

            End If

            ''''''''''''''''''''''''
            If Not (Trim(txtChequeNo.Text) = "") And Not (IsNumeric(Trim(txtChequeNo.Text))) Then

                ' A blank cheque number is allowed; only non-blank text that is not numeric fails,
                ' e.g. "12A" is rejected while "" passes.
                wf_Isvalid = False
                epSMOrder.SetError(txtChequeNo, "Please enter the Cheque No. in numeric digits" + vbNewLine + _
                "Avoid use of characters")
                txtChequeNo.Focus()

            Else
                epSMOrder.SetError(txtChequeNo, "")

            End If

            ''''''''''''''''''''''''
            If Not (Trim(txtAmount.Text) = "") And Not (IsNumeric(Trim(txtAmount.Text))) Then

                ' Same rule as the cheque number: a blank amount passes, and wp_Add later stores
                ' it as 0.
                wf_Isvalid = False
                epSMOrder.SetError(txtAmount, "Please enter the Amount in numeric digits" + vbNewLine + _
                "Avoid use of characters")
                txtAmount.Focus()

            Else
                epSMOrder.SetError(txtAmount, "")

            End If

            ''''''''''''''''''''''''''
            If Not wf_Isvalid Then
                ' The flag stays True only if no check above set it to False. If an exception is
                ' caught instead, the function returns whatever value the flag held at that point.
                Return False
            Else

                Return True

            End If

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")

        End Try

    End Function

#End Region

#Region "transaction"

    ''' <summary>
    ''' Saves a new order. All writes share one transaction, so a failure at any step rolls back the
    ''' header, the details, the payment and the order-number update together.
    ''' </summary>
    Private Sub wp_Add() Implements ITransaction.wp_Add

        Dim StrSQLQuery As String
        Dim wl_DeliveryType As Long, wd_Amount As Double, wl_ChequeNo As Long
        Dim wc_DtpThisOdrDate As String, wc_DtpPayDate As String
        Dim wc_BankDet As String
        Dim wc_Remarks As String, wc_BillingName As String, wc_BillingAdd As String
        Dim wc_DeliveryName As String, wc_DeliveryAdd As String, wc_OrdNo As String
        ' Never assigned in this method, so its default of 0 is what goes into orhAmountPaid.
        Dim wc_AmountDue As Double
        Dim odr As DataRow

        Try
            ' The transaction starts before wp_GetOrderNo, and wl_OrderNo is read only after that
            ' call.
            oAccessTrans.BeginTransaction()

            ''''''''''''''''''''''''''''''''''''Get New Order No.
            wp_GetOrderNo()
            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

            ''''''''''''''''''''''''''''''Date Format
            wc_DtpThisOdrDate = "'" & Format(dtpSMOrderDate.Value.Date, "yyyy/MM/dd") & "'"
            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

            ''''''''''''''''''''''Parent Company
            If IsNothing(cboParentCompany.SelectedValue) Then
                ' wl_PcoID is a form-level field; 0 is stored when no parent company is selected.
                wl_PcoID = 0
            Else
                wl_PcoID = CLng(cboParentCompany.SelectedValue)
            End If
            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

            ''''''''''''''''''''''''customer; there is no customer as of now
            wl_CusID = 0
            ''''''''''''''''''''''''''''''''''''''''''''''''''''''

            ''''''''''''''''''''''''Payment Type
            If IsNothing(cboPaymentType.SelectedValue) Then
                ' This value fills orhPaymentType_lstID; it is 0 when no payment type is chosen.
                wl_DeliveryType = 0
            Else
                wl_DeliveryType = CLng(cboPaymentType.SelectedValue)
            End If

            ' When the picker is unchecked, the unquoted literal NULL is placed in the SQL, so the
            ' column gets a database null rather than a date.
            If dtpPaymentDate.Checked Then
                wc_DtpPayDate = "'" & Format(dtpPaymentDate.Value.Date, "yyyy/MM/dd") & "'"
            Else
                wc_DtpPayDate = "NULL"
            End If
            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

            ''''''''''''''''''Amount
            If Trim(txtAmount.Text) = "" Then
                wd_Amount = 0
            Else
                ' Blank text is mapped to 0 first because CDbl on an empty string would throw.
                wd_Amount = CDbl(Trim(txtAmount.Text))
            End If
            ''''''''''''''''''''''''''''''''''''''''''''''''''

            ''''''''''''''''''Cheque No
            If Trim(txtChequeNo.Text) = "" Then
                wl_ChequeNo = 0
            Else
                wl_ChequeNo = CLng(Trim(txtChequeNo.Text))
            End If
            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

            ''''''''''''''''''Bank Details
            If Trim(txtBankName.Text) = "" Then
                wc_BankDet = ""
            Else
                ' Each single quote is doubled so the text stays inside its single-quoted SQL
                ' literal, e.g. A'B becomes A''B. The same is done for every text field below.
                wc_BankDet = Trim(txtBankName.Text.Replace("'", "''"))
            End If
            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            ''''''''''''''''''remarks
            If Trim(txtRemarks.Text) = "" Then
                wc_Remarks = ""
            Else
                wc_Remarks = Trim(txtRemarks.Text.Replace("'", "''"))
            End If
            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            ''''''''''''Billing Name
            If Trim(txtBillingName.Text) = "" Then
                wc_BillingName = ""
            Else
                wc_BillingName = Trim(txtBillingName.Text.Replace("'", "''"))
            End If

            ''''''''''''Billing Address
            If Trim(txtBillingAddress.Text) = "" Then
                wc_BillingAdd = ""
            Else
                wc_BillingAdd = Trim(txtBillingAddress.Text.Replace("'", "''"))
            End If
            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            ''''''''''''Delivery Name
            If Trim(txtDeliveryName.Text) = "" Then
                wc_DeliveryName = ""
            Else
                wc_DeliveryName = Trim(txtDeliveryName.Text.Replace("'", "''"))
            End If

            ''''''''''''Delivery Address
            If Trim(txtDeliveryAddress.Text) = "" Then
                wc_DeliveryAdd = ""
            Else
                wc_DeliveryAdd = Trim(txtDeliveryAddress.Text.Replace("'", "''"))
            End If
            ''''''''''''''''''''''''''''''''''''''''
            ''''''''''''Company OrderNo
            If Trim(txtCompanyOrderNo.Text) = "" Then
                wc_OrdNo = ""
            Else
                wc_OrdNo = Trim(txtCompanyOrderNo.Text.Replace("'", "''"))
            End If
            ''''''''''''''''''''''''''''''''''''''''''''
            'Amount Billed
            If Trim(txtTotalAmount.Text) = "" Then
                ' wd_FinalAmount is form-level and is stored as orhAmountBilled; wp_Delete later
                ' subtracts txtTotalAmount from the company's billed total.
                wd_FinalAmount = 0
            Else
                wd_FinalAmount = CDbl(Trim(txtTotalAmount.Text))
            End If
            ''''''''''''''''''''''''''''''''''''''''''''''''''''''

            StrSQLQuery = "INSERT INTO OrderHeader(orhNumber,orhDate,pcoID,depID,cusId,orhPaymentType_lstID,orhPaymentDate,orhAmount,orhBank,orhPaymentNo," + _
            "orhBillingName,orhBillingAddress,orhDeliveryName,orhDeliveryAddress,orhBillingType_lstID,orhAmountBilled," + _
            "orhAmountPaid,orhRemarks,YearID,orhCompanyOrderNo) values(" + CStr(wl_OrderNo) + "," + wc_DtpThisOdrDate + "," + _
            CStr(wl_PcoID) + "," + CStr(ObjectForm.comm_lw_depID) + "," + CStr(wl_CusID) + "," + CStr(wl_DeliveryType) + _
            "," + wc_DtpPayDate + "," + CStr(wd_Amount) + ",'" + wc_BankDet + "'," + CStr(wl_ChequeNo) + ",'" + wc_BillingName + _
            "','" + wc_BillingAdd + "','" + wc_DeliveryName + "','" + wc_DeliveryAdd + "',2," + CStr(wd_FinalAmount) + "," + CStr(wc_AmountDue) + ",'" + _
            wc_Remarks & "'," & CStr(ObjectForm.comm_lw_YearID) & ",'" & wc_OrdNo & "')"

            ' The value returned by InsertStatement becomes wl_OrhID, which links every detail row
            ' below to this header. The billing type is fixed at 2 in the statement.
            wl_OrhID = oAccessTrans.InsertStatement(StrSQLQuery)

            For Each odr In odt_OrderDetails.Rows
                ' Rows flagged IsDeleted stay in the table but are skipped here, so products
                ' removed in the grid are never written.
                If odr.Item("IsDeleted") = False Then
                    StrSQLQuery = "INSERT INTO OrderDetail(orhID,proID,ordQty,ordQtyDelivered,ordRate,ordAmount) VALUES (" + CStr(wl_OrhID) + "," & odr.Item("proID") & "," & odr.Item("ordQty") & "," & odr.Item("ordQtyDelivered") & "," & odr.Item("ordRate") & "," & odr.Item("ordAmount") & ")"
                    oAccessTrans.InsertStatement(StrSQLQuery)
                End If
            Next
            ' Both calls run inside the open transaction, so their writes commit or roll back with
            ' the order.
            wp_AddParentPayment()

            wp_UpdateOdrNo()

            oAccessTrans.CommitTransaction()

            ' The new number is shown only after the commit succeeds.
            MsgBox("New Order No. " + CStr(wl_OrderNo), MsgBoxStyle.Information, " New Order No.")
        Catch ex As Exception
            ' After rollback, wl_OrhID is reset so the form does not treat the failed order as
            ' saved. Throw then passes the original exception to the caller.
            oAccessTrans.RollbackTransaction()
            wl_OrhID = 0
            Throw
        Finally
            ' The Finally block runs on success as well as failure. It therefore also zeroes the
            ' form-level wd_FinalAmount and wl_PcoID after every save, while wl_CusID keeps its
            ' value.
            StrSQLQuery = Nothing : wc_DtpThisOdrDate = Nothing : wc_DtpPayDate = Nothing
            wc_BankDet = Nothing : wc_BillingName = Nothing : wc_BillingAdd = Nothing
            wc_DeliveryName = Nothing : wc_DeliveryAdd = Nothing : wc_Remarks = Nothing : wc_OrdNo = Nothing
            wd_Amount = 0 : wd_FinalAmount = 0 : wl_ChequeNo = 0 : wl_DeliveryType = 0 : wl_PcoID = 0
        End Try

    End Sub

    ''' <summary>
    ''' Returns the form to the state of a new, unsaved order. The billing and delivery text boxes
    ''' are not cleared here.
    ''' </summary>
    Private Sub wp_Clear() Implements ITransaction.wp_Clear
        Try
            ' wl_OrhID = 0 is what wp_Delete checks to refuse deleting when no order is loaded.
            wl_OrhID = 0 : wl_PcoID = 0 : wl_CusID = 0
            odt_OrderDetails.Clear()
            txtCompanyOrderNo.Clear()
            txtChequeNo.Clear()
            txtAmount.Clear()
            txtBankName.Clear()
            txtRemarks.Clear()
            lblCancelRemarks.Visible = False
            lblCancelTitle.Visible = False
            ' The marker shows the order has no number yet; wp_Add assigns the real number at save
            ' time.
            txtSMOrderNo.Text = "<<NEW>>"
            txtTotalAmount.Text = "0"
            dtpPaymentDate.Value = Today
            ' With the picker unchecked, wp_Add writes NULL as the payment date unless the user
            ' checks it.
            dtpPaymentDate.Checked = False
            dtpSMOrderDate.Value = Today
            ' SelectedIndex is reset only when the list has items.
            If cboParentCompany.Items.Count > 0 Then
                cboParentCompany.SelectedIndex = -1
            End If
            If cboPaymentType.Items.Count > 0 Then
                cboPaymentType.SelectedIndex = -1
            End If
            ' These calls clear every error icon that wf_Isvalid can set.
            epSMOrder.SetError(cboParentCompany, "")
            epSMOrder.SetError(txtBillingName, "")
            epSMOrder.SetError(grdSMOrderDetails, "")
            epSMOrder.SetError(txtChequeNo, "")
            epSMOrder.SetError(txtAmount, "")
            lblDisplay.Text = ""
            ' Parent company selection is made editable again for the next order.
            cboParentCompany.Enabled = True

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the loaded order after confirmation, and only when wf_CheckReceQty reports 0.
    ''' Otherwise the message near the end explains that goods were already received.
    ''' </summary>
    Private Sub wp_Delete() Implements ITransaction.wp_Delete

        Dim wcoll_TrialDelete As New Collection
        Dim StrSQLQuery As String
        Dim wd_PCOAmountTotal As Double, wd_PAPAmount As Double, wd_PCOAmountPaid As Double

        Try

            If wl_OrhID = 0 Then
                MsgBox("Please select an Order to Delete", MsgBoxStyle.Exclamation, "ORGANiZER")
                Exit Sub
            End If

            If MessageBox.Show("Are you sure you want to Delete this Order ?", "About to Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then


                '''''''''''''''''Check if Dispatch voucher has been used
                If wf_CheckReceQty() = 0 Then

                    '''''''''fETCH THE sm transacted amount
                    Try
                        ' Reads and updates on ParentCompany share one transaction, so the company
                        ' totals and the deleted rows stay consistent if any step fails.
                        oAccessTrans.BeginTransaction()
                        '''''''''''Subtract orders from Parent Company that are cancelled
                        StrSQLQuery = "SELECT pcoBilledAmount FROM ParentCompany WHERE pcoID = " + CStr(wl_PcoID)
                        wd_PCOAmountTotal = CDbl(oAccessTrans.GetSingleValue(StrSQLQuery))
                        StrSQLQuery = "SELECT pcoBilledAmountPaid FROM ParentCompany WHERE pcoID = " + CStr(wl_PcoID)
                        wd_PCOAmountPaid = CDbl(oAccessTrans.GetSingleValue(StrSQLQuery))


                        StrSQLQuery = "SELECT Sum (ppaAmount) FROM ParentPayment WHERE orhID = " + CStr(wl_OrhID)
                        ' SUM returns NULL when the order has no payments, which is mapped to 0.
                        ' IIf evaluates both branches, so the query runs twice.
                        wd_PAPAmount = CDbl(IIf(IsDBNull(oAccessTrans.GetSingleValue(StrSQLQuery)), 0, oAccessTrans.GetSingleValue(StrSQLQuery)))

                        ' Example: a company paid total of 5000 with 1200 in payments for this
                        ' order leaves 3800.
                        wd_PCOAmountPaid = wd_PCOAmountPaid - wd_PAPAmount

                        '''''''Net paid amount after deduction
                        StrSQLQuery = "UPDATE ParentCompany SET pcoBilledAmountPaid = " + CStr(wd_PCOAmountPaid) + " WHERE pcoID = " + CStr(wl_PcoID)
                        oAccessTrans.UpdateStatement(StrSQLQuery)
                        '''''''''Delete the PAyment Receipts 
                        oAccessTrans.UpdateStatement("delete From  ParentPayment WHERE orhID = " + CStr(wl_OrhID))

                        ' The order total is subtracted from the billed amount only while the
                        ' cancel label is hidden. When it is shown, the billed total is written
                        ' back unchanged, e.g. 10000 billed with a 2500 order gives 7500 only in
                        ' the hidden case.
                        If lblCancelRemarks.Visible = False Then
                            wd_PCOAmountTotal -= CDbl(Trim(txtTotalAmount.Text))
                        End If
                        StrSQLQuery = "UPDATE ParentCompany SET pcoBilledAmount = " + CStr(wd_PCOAmountTotal) + " WHERE pcoID = " + CStr(wl_PcoID)
                        oAccessTrans.UpdateStatement(StrSQLQuery)
                        ' This writes the same paid value already stored by the earlier update.
                        StrSQLQuery = "UPDATE ParentCompany SET pcoBilledAmountPaid = " + CStr(wd_PCOAmountPaid) + " WHERE pcoID = " + CStr(wl_PcoID)
                        oAccessTrans.UpdateStatement(StrSQLQuery)

                        StrSQLQuery = "DELETE FROM OrderHeader WHERE orhID = " + CStr(wl_OrhID)
                        oAccessTrans.DeleteStatement(StrSQLQuery)
                        StrSQLQuery = "DELETE FROM OrderDetail WHERE orhID = " + CStr(wl_OrhID)
                        oAccessTrans.DeleteStatement(StrSQLQuery)

                        oAccessTrans.CommitTransaction()
                        ' Runs only after a successful commit, so the form reloads, resets and
                        ' recounts after the rows are gone.
                        wp_Fill()
                        wp_Clear()
                        wp_TrialCount()

                        cboParentCompany.Focus()

                    Catch ex As Exception
                        ' The inner handler rolls back only the delete transaction and shows the
                        ' error, so the outer handler does not see it.
                        oAccessTrans.RollbackTransaction()
                        MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
                    End Try
                Else
                    MsgBox("Goods already received for the selected Order." + vbCrLf + _
                    "Order cannot be Deleted.", MsgBoxStyle.Exclamation, "Order cannot be Deleted.")
                End If

            End If

        Catch ex As Exception
            ' The outer handler covers failures outside the inner transaction block, such as in
            ' the receipt check or the confirmation step.
            oAccessTrans.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            wcoll_TrialDelete = Nothing : StrSQLQuery = Nothing : wd_PCOAmountTotal = Nothing
        End Try

    End Sub

#End Region

End Class
End Namespace
