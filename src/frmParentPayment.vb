Namespace Organizer
''' <summary>
''' Payments to a parent company against its Stock Maintenance orders (OrderHeader billing type
''' 2). The billed side is kept by frmStockMaintainance_Order (wp_AddParentPayment,
''' wp_EditParentPayment and wp_RetParentPayment raise pcoBilledAmount when an order is saved);
''' this form keeps the paid side: each payment is a ParentPayment row that raises the order's
''' orhAmountPaid and the company's pcoBilledAmountPaid, which is what cancelling an order takes
''' back (the sum of its ParentPayment rows).
''' </summary>
Public Class frmParentPayment
    Implements ITransaction

#Region "Common Variables"
    ''' <summary>
    ''' Company picked in grdParentCompany. Its key is used by wp_Retrieve and wp_Add.
    ''' </summary>
    Private wl_PcoID As Long
    ''' <summary>
    ''' Order picked in grdOrders. 0 means none, which a company click sets and which makes
    ''' wf_Isvalid refuse.
    ''' </summary>
    Private wl_OrhID As Long
    ''' <summary>
    ''' Balance of the picked order, rounded to 2 places; it is the upper limit for a payment
    ''' amount.
    ''' </summary>
    Private wd_AmountBalance As Double

    'Rights Variables
    Private wb_Add As Boolean
    Private wb_Edit As Boolean
    Private wb_Delete As Boolean

    ''' <summary>
    ''' One transaction object serves the whole form. Each wp_Add call begins it and then either
    ''' commits or rolls it back.
    ''' </summary>
    Dim OAccessTrans As New clsDataStore.Access.Transaction
#End Region

#Region "Interfaces"

    ''' <summary>
    ''' An order must be picked; the amount is required, above 0 and not above the order's
    ''' balance; the payment type is required.
    ''' </summary>
    Private Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
        ' If an exception is caught, the function ends with its default False, so nothing is
        ' saved.
        Try
            If wl_OrhID = 0 Then
                MsgBox("Please select an Order to pay", MsgBoxStyle.Exclamation, "ORGANiZER")
                Return False
            End If
            ' IsNumeric runs first, so CDbl never sees non-numeric text. For example "abc" and "0"
            ' are both rejected.
            If Not IsNumeric(Trim(txtAmount.Text)) OrElse CDbl(Trim(txtAmount.Text)) <= 0 Then
                MsgBox("Please enter the Amount", MsgBoxStyle.Exclamation, "ORGANiZER")
                txtAmount.Focus()
                Return False
            End If
            ' Both sides are rounded to cents before comparing. With a balance of 150.00, 150.00
            ' passes and 150.01 is refused.
            If Math.Round(CDbl(Trim(txtAmount.Text)), 2) > Math.Round(wd_AmountBalance, 2) Then
                MsgBox("Amount cannot be more than the Balance Amount " & Format(wd_AmountBalance, "0.00"), MsgBoxStyle.Exclamation, "ORGANiZER")
                txtAmount.Focus()
                Return False
            End If
            ' SelectedValue is Nothing when SelectedIndex is -1, which is how Load and wp_Clear
            ' leave the combo.
            If IsNothing(cboPaymentType.SelectedValue) Then
                MsgBox("Please select the Payment Type", MsgBoxStyle.Exclamation, "ORGANiZER")
                cboPaymentType.Focus()
                Return False
            End If
            Return True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Function

    ''' <summary>
    ''' The payment row, the order's paid amount and the company's paid total change in one
    ''' transaction. A payment without a cheque number (cash) is stored as cleared.
    ''' </summary>
    Private Sub wp_Add() Implements ITransaction.wp_Add
        Dim ls_SQL As String
        Dim ld_Amount As Double
        Dim lo_ChequeDate As Object
        Try
            ' The amount is rounded once, and that same value feeds all three writes, so the
            ' payment row, the order total and the company total stay equal.
            ld_Amount = Math.Round(CDbl(Trim(txtAmount.Text)), 2)
            If dtpChequeDate.Checked Then
                lo_ChequeDate = dtpChequeDate.Value.Date
            Else
                ' An unchecked date picker passes Nothing for ppaChequeDate instead of its
                ' displayed date.
                lo_ChequeDate = Nothing
            End If

            ' The transaction starts before the first statement, so a failure in any of the three
            ' writes rolls back the ones already made.
            OAccessTrans.BeginTransaction()
            ls_SQL = "INSERT INTO ParentPayment (orhID, pcoID, ppaPaymentType_lstID, ppaChequeNumber, ppaChequeDate, " & _
                     "ppaBankName, ppaAmount, ppaIsCleared) VALUES (?, ?, ?, ?, ?, ?, ?, ?)"
            ' The last value is the cleared flag, True exactly when the trimmed cheque number is
            ' empty. For example, txtChequeNo "" stores True.
            OAccessTrans.InsertStatement(ls_SQL, wl_OrhID, wl_PcoID, CLng(cboPaymentType.SelectedValue), Trim(txtChequeNo.Text), _
                                         lo_ChequeDate, Trim(txtBankName.Text), ld_Amount, Trim(txtChequeNo.Text) = "")
            ls_SQL = "UPDATE OrderHeader SET orhAmountPaid = orhAmountPaid + ? WHERE orhID = ?"
            OAccessTrans.UpdateStatement(ls_SQL, ld_Amount, wl_OrhID)
            ls_SQL = "UPDATE ParentCompany SET pcoBilledAmountPaid = pcoBilledAmountPaid + ? WHERE pcoID = ?"
            OAccessTrans.UpdateStatement(ls_SQL, ld_Amount, wl_PcoID)
            OAccessTrans.CommitTransaction()
        Catch ex As Exception
            ' wp_Add reports a failure only through this message. btnAddPayment_Click still clears
            ' and refills the form afterwards.
            OAccessTrans.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ls_SQL = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' The picked company, order and balance are left alone, so btnAddPayment_Click can select the
    ''' same order again after refilling.
    ''' </summary>
    Private Sub wp_Clear() Implements ITransaction.wp_Clear
        cboPaymentType.SelectedIndex = -1
        txtChequeNo.Text = ""
        dtpChequeDate.Checked = False
        txtBankName.Text = ""
        txtAmount.Text = ""
    End Sub

    ' Parent payments are only added here.
    Private Sub wp_Delete() Implements ITransaction.wp_Delete
    End Sub
    Private Sub wp_Edit() Implements ITransaction.wp_Edit
    End Sub

    ''' <summary>
    ''' Parent companies with their billed, paid and balance totals.
    ''' </summary>
    Private Sub wp_Fill() Implements ITransaction.wp_Fill
        Try
            ' Balance is computed in SQL as billed minus paid. pcoID is hidden but kept, because
            ' the company click reads it by column name.
            grdParentCompany.DataSource = clsDataStore.Access.FillStatement("SELECT pcoID, pcoName AS Name, pcoBilledAmount AS BilledAmount, " & _
                "pcoBilledAmountPaid AS PaidAmount, (pcoBilledAmount - pcoBilledAmountPaid) AS Balance FROM ParentCompany ORDER BY pcoName")
            grdParentCompany.Columns("pcoID").Visible = False
            ' No company shows as picked until the user clicks one.
            grdParentCompany.ClearSelection()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' The chosen company's Stock Maintenance orders that are not cancelled, and the payments of
    ''' the chosen order.
    ''' </summary>
    Private Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
        Try
            lblDisplay.Text = clsDataStore.Access.GetSingleValue("SELECT pcoName FROM ParentCompany WHERE pcoID = ?", wl_PcoID)
            ' The Balance column computed here is what grdOrders_CellClick and btnAddPayment_Click
            ' read into wd_AmountBalance.
            grdOrders.DataSource = clsDataStore.Access.FillStatement("SELECT orhID, orhNumber AS OrderNo, orhDate AS OrderDate, " & _
                "orhCompanyOrderNo AS CompanyOrderNo, orhAmountBilled AS AmountBilled, orhAmountPaid AS AmountPaid, " & _
                "(orhAmountBilled - orhAmountPaid) AS Balance FROM OrderHeader WHERE pcoID = ?" & _
                " AND orhBillingType_lstID = 2 AND orhCancelledDate IS NULL ORDER BY orhNumber DESC", wl_PcoID)
            grdOrders.Columns("orhID").Visible = False
            ' The LEFT JOIN keeps payments whose type has no sysChild row, showing an empty type.
            ' After a company click wl_OrhID is 0, so this queries orhID 0.
            grdPaymentDetails.DataSource = clsDataStore.Access.FillStatement("SELECT p.ppaID, c.lstName AS PaymentType, " & _
                "p.ppaChequeNumber AS ChequeNo, p.ppaChequeDate AS ChequeDate, p.ppaBankName AS BankName, p.ppaAmount AS Amount, " & _
                "p.ppaIsCleared AS IsCleared FROM ParentPayment AS p LEFT JOIN sysChild AS c ON p.ppaPaymentType_lstID = c.lstID " & _
                "WHERE p.orhID = ? ORDER BY p.ppaID", wl_OrhID)
            grdPaymentDetails.Columns("ppaID").Visible = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

#End Region

#Region "Control Events"

    Private Sub frmParentPayment_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Icon = My.Resources.GalbetiaLogo
            ' Only active entries of the fixed parent id are offered. SelectedIndex -1 leaves no
            ' type preselected, so wf_Isvalid forces a choice.
            cboPaymentType.DataSource = clsDataStore.Access.FillStatement("SELECT lstID,lstName FROM sysChild WHERE pstID = 23 AND lstIsActive = ? ORDER BY lstName", True)
            cboPaymentType.DisplayMember = "lstName"
            cboPaymentType.ValueMember = "lstID"
            cboPaymentType.SelectedIndex = -1
            ' On a desktop with a real profile, the module rights decide. Otherwise the add right
            ' is simply the opposite of laptop mode: a desktop with profile -1 may add, and a
            ' laptop may not.
            If bg_Laptop = False And log_ProfileID <> -1 Then
                wf_CheckModuleRights(27, wb_Add, wb_Edit, wb_Delete)
            Else
                wb_Add = Not bg_Laptop
            End If
            wp_Fill()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub grdParentCompany_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdParentCompany.CellClick
        Try
            If grdParentCompany.RowCount > 0 Then
                ' A new company drops any picked order and balance and disables adding until an
                ' order is clicked.
                wl_PcoID = grdParentCompany("pcoID", grdParentCompany.CurrentRow.Index).Value
                wl_OrhID = 0
                wd_AmountBalance = 0
                btnAddPayment.Enabled = False
                wp_Retrieve()
                grdOrders.ClearSelection()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub grdOrders_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdOrders.CellClick
        Try
            If grdOrders.RowCount > 0 Then
                wl_OrhID = grdOrders("orhID", grdOrders.CurrentRow.Index).Value
                ' The balance is taken from the clicked row. wp_Retrieve then lists that order's
                ' payments, and the amount box is prefilled with the full balance, for example
                ' 1200.5 shows as "1200.50".
                wd_AmountBalance = Math.Round(CDbl(grdOrders("Balance", grdOrders.CurrentRow.Index).Value), 2)
                wp_Retrieve()
                btnAddPayment.Enabled = wb_Add
                txtAmount.Text = Format(wd_AmountBalance, "0.00")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub btnAddPayment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddPayment.Click
        Dim aRow As DataGridViewRow
        Try
            If wf_Isvalid() Then
                wp_Add()
                wp_Clear()
                ' Refill and pick the same company and order again, with the new balance.
                wp_Fill()
                wp_Retrieve()
                ' wl_OrhID survives wp_Clear, so this finds the paid order again and reloads its
                ' reduced balance, against which a second payment is checked. If no row matches,
                ' wd_AmountBalance keeps its earlier value.
                For Each aRow In grdOrders.Rows
                    If wl_OrhID = aRow.Cells("orhID").Value Then
                        aRow.Selected = True
                        wd_AmountBalance = Math.Round(CDbl(aRow.Cells("Balance").Value), 2)
                        Exit For
                    End If
                Next
            End If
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

    Private Sub frmParentPayment_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            ' Releases the reference kept in ObjectForm so it no longer points at this closed
            ' form.
            ObjectForm.objfrmParentPayment = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

#End Region

End Class
End Namespace
