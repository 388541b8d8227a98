' Lets a user see customers who owe money, the bills behind each balance and the payments recorded
' against a chosen bill, and then add, clear or delete a payment. Clicks drive a chain of shared
' fields: a customer row sets wl_CusID, a bill row sets wl_BillID, ws_BillType and the bill
' amounts, and a payment row sets wl_PayID, wd_Amount and wb_PayIsCleared. Clear and delete
' therefore act on whatever rows were clicked last, in that order. Clearing a payment marks it
' cleared and, inside one transaction, adds its amount to the customer's paid total and to the
' paid column of the bill's header table; deleting a cleared payment subtracts that amount again,
' while deleting an uncleared one only removes the row. Buttons follow rights loaded once at form
' load, all editing buttons stay disabled when bg_Laptop is True, and after each change the grids
' are re-queried so balances shown come from the database.
Imports System.Windows.Forms.DataGridView
Imports System.Windows.Forms.DataGridViewComboBoxColumn

Namespace Organizer
''' <summary>
''' The w-prefixed fields below are the selection state shared between the grid click handlers,
''' which write them, and the payment routines, which read them; none of them is reset when a
''' different grid row is clicked, except ws_BillType on a customer click.
''' </summary>
Public Class frmCustomerPayment
    Implements Organizer.ITransaction
    '* Comments: This form is use to manipulate in Customer Payments.

#Region "Common Variables"

    'Variables
    Public wl_CusID As Long
    ''' <summary>
    ''' Key of the bill row last clicked in grdPendingPayment; which header table it belongs to
    ''' (BillHeader, BillHeaderNonStock or BillHeaderService) is decided only by ws_BillType, so the
    ''' two must always be set together.
    ''' </summary>
    Private wl_BillID As Long
    ''' <summary>
    ''' Key of the Payment row last clicked in grdPaymentDetails; the clear and delete statements
    ''' use it as their only WHERE condition.
    ''' </summary>
    Private wl_PayID As Long
    ''' <summary>
    ''' Holds "None", "Local", "Retail", "Non-Stock" or "Service", taken from the Type column of the
    ''' pending-bill grid; it picks the header table in the update, delete and validation routines
    ''' and the payBillType code through wf_GetBillType.
    ''' </summary>
    Private ws_BillType As String
    ''' <summary>
    ''' Copied from the clicked bill row and rounded to two places, as are the two fields after it;
    ''' only wd_AmountBalance is passed on, as the balance handed to the payment dialog.
    ''' </summary>
    Private wd_AmountBilled As Double
    Private wd_AmountPaid As Double
    Private wd_AmountBalance As Double
    ''' <summary>
    ''' Amount of the clicked payment; clearing adds it to the customer and header paid totals, and
    ''' deleting a cleared payment subtracts it, so both directions move the totals by the same
    ''' figure.
    ''' </summary>
    Private wd_Amount As Double
    ''' <summary>
    ''' Cleared flag of the clicked payment as the grid showed it; it disables btnCleared for an
    ''' already cleared payment and decides whether a delete must also reverse the paid totals.
    ''' </summary>
    Private wb_PayIsCleared As Boolean

    'Rights Variables
    Private wb_Add As Boolean
    ''' <summary>
    ''' Filled by wf_CheckModuleRights at load for every profile except -1; wb_Add gates
    ''' btnAddPayment after a bill click and wb_Delete gates btnDelete after a payment click, while
    ''' profile -1 bypasses these flags and gets the buttons enabled directly.
    ''' </summary>
    Private wb_Edit As Boolean
    Private wb_Delete As Boolean
    Private wb_Print As Boolean
    Private wb_Cancel As Boolean

#End Region


#Region "Transation Variables"
    ''' <summary>
    ''' One transaction object reused for every clear, delete and recalculation, so the SELECT and
    ''' UPDATE of each read-modify-write helper go through the same object between BeginTransaction
    ''' and CommitTransaction or RollbackTransaction.
    ''' </summary>
    Dim OAccessTrans As New clsDataStore.Access.Transaction
#End Region

    Private Function wf_Isvalid() As Boolean Implements Organizer.ITransaction.wf_Isvalid

    End Function

    Private Sub wp_Add() Implements Organizer.ITransaction.wp_Add

    End Sub

    Private Sub wp_Clear() Implements Organizer.ITransaction.wp_Clear

    End Sub

    Private Sub wp_Delete() Implements Organizer.ITransaction.wp_Delete

    End Sub

    Private Sub wp_Edit() Implements Organizer.ITransaction.wp_Edit

    End Sub

    ''' <summary>
    ''' Fills the customer grid and then styles it by column index, so both queries it can run must
    ''' return the same nine columns in the same order. A caller that sets the public wl_CusID
    ''' before the form loads gets only that customer, for example wl_CusID = 12 yields at most one
    ''' row, and none at all when that customer's balance is not above zero; with wl_CusID left at 0
    ''' the show-all checkbox decides which customers appear.
    ''' </summary>
    Private Sub wp_Fill() Implements Organizer.ITransaction.wp_Fill
        Try
            If wl_CusID <> 0 Then
                wp_FillGridCustomer_CusID(wl_CusID)
            Else
                wp_FillGridCustomer()
            End If
            wp_AddTableStyles()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Puts the name of the customer in wl_CusID into lblDisplay; the customer click calls it last,
    ''' after the bill and payment grids are filled, so the label names the customer whose bills are
    ''' listed.
    ''' </summary>
    Private Sub wp_Retrieve() Implements Organizer.ITransaction.wp_Retrieve
        Dim str_sql As String
        Dim str_CusName As String
        Try
            ' The id is appended as a number, so a wl_CusID of 0 simply matches no customer and
            ' the label gets whatever GetSingleValue returns for no row.
            str_sql = "SELECT  cusName FROM Customer Where CusID =" & wl_CusID
            str_CusName = clsDataStore.Access.GetSingleValue(str_sql)
            lblDisplay.Text = str_CusName
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            str_sql = Nothing
            str_CusName = Nothing
        End Try
    End Sub

#Region "Control Events"

    ''' <summary>
    ''' Load sets the icon, shows Recalculate only for profile -1, applies rights or the bg_Laptop
    ''' lockout, and only then fills the customer grid, so rights flags are known before any click
    ''' handler can read them.
    ''' </summary>
    Private Sub frmCustomerPayment_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Me.Icon = My.Resources.GalbetiaLogo
            ' Profile -1 is the only profile that sees btnRecalculate; every other profile has it
            ' hidden for the life of the form.
            If (log_ProfileID = -1) Then
                btnRecalculate.Visible = True
            Else
                btnRecalculate.Visible = False
            End If

            'Check Rights
            If bg_Laptop = False Then
                ' Rights are loaded before the control-edition step and before wp_Fill; on the
                ' bg_Laptop path they are never loaded, so all wb_ flags stay False there.
                wp_CheckRightsOnLoad()
                wp_SetControlEdition()
            Else
                If bg_Laptop = True Then
                    ' With bg_Laptop set, the four editing buttons are disabled here, and every
                    ' later click handler repeats the same lockout instead of consulting the
                    ' rights flags.
                    btnAddPayment.Enabled = False
                    btnCleared.Enabled = False
                    btnDelete.Enabled = False
                    btnRecalculate.Enabled = False
                End If
            End If

            'Fill The Page
            wp_Fill()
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
    ''' Re-queries the customer list whenever the checkbox flips. Unlike wp_FillGridCustomer, whose
    ''' checked query has no WHERE, the checked query here leaves out customers whose billed amount
    ''' is zero, so the list can differ depending on which of the two last ran.
    ''' </summary>
    Private Sub chkbxCusShowAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkbxCusShowAll.CheckedChanged
        Dim str_sqlShowAll As String = ""
        Try
            'Show All Customers
            Try
                If chkbxCusShowAll.CheckState = CheckState.Checked Then
                    ' When checked, this lists every customer whose billed amount is not zero.
                    ' When unchecked, it lists only customers with a positive balance. The cell
                    ' click reads "cusID" (the column name as the table declares it: SQLite names a plain
                    ' column so, and Mono matches grid column names case-sensitively), so each query here
                    ' must keep that column.
                    str_sqlShowAll = "SELECT cusId, cusName, cusContactPerson, cusBilledAmount, cusBilledAmountPaid, (cusBilledAmount - cusBilledAmountPaid) as Balance,cusTelephone, cusFax, cusEmail  FROM Customer WHERE cusBilledAmount<>0 ORDER BY cusName ASC"
                ElseIf chkbxCusShowAll.CheckState = CheckState.Unchecked Then
                    str_sqlShowAll = "SELECT cusId, cusName, cusContactPerson,cusBilledAmount, cusBilledAmountPaid, (cusBilledAmount - cusBilledAmountPaid) as Balance,cusTelephone, cusFax, cusEmail FROM Customer WHERE (cusBilledAmount - cusBilledAmountPaid) > 0 ORDER BY cusName ASC"
                End If
                grdCustomerList.DataSource = clsDataStore.Access.FillStatement(str_sqlShowAll)
                ' Clearing the selection leaves no customer looking picked, so the bill and
                ' payment grids only change once the user actually clicks a row.
                grdCustomerList.ClearSelection()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
            End Try
        Finally
            str_sqlShowAll = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Makes the clicked customer current and rebuilds the bill and payment grids for them. The
    ''' payment grid is refilled before any bill is picked, using the old wl_BillID with ws_BillType
    ''' reset to "None", which wf_GetBillType turns into payBillType = 0. All three editing buttons
    ''' are disabled so nothing can act on a bill or payment of the previous customer. The arrow
    ''' cursor is restored after the Try, so it comes back even when a step fails.
    ''' </summary>
    Private Sub grdCustomerList_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdCustomerList.CellClick
        Me.Cursor = Windows.Forms.Cursors.WaitCursor
        Try
            If grdCustomerList.RowCount > 0 Then
                ' The cell value comes back as Object and is converted to Long on assignment; the
                ' hidden first column is still readable by name even though it is not visible.
                wl_CusID = grdCustomerList("cusID", grdCustomerList.CurrentRow.Index).Value
                ws_BillType = "None"
                ' Checked asks for mode 2, every uncancelled bill; unchecked asks for mode 1, only
                ' bills whose paid amount differs from the billed amount.
                If chkbxAllPendigPayment.CheckState = CheckState.Checked Then
                    wp_FillGridPendingPayment(2)
                ElseIf chkbxAllPendigPayment.CheckState = CheckState.Unchecked Then
                    wp_FillGridPendingPayment(1)
                End If
                wp_FillGridPayDetails()
                ' Column styling runs after both grids have been given their new data sources,
                ' because the styles are set by column index on the columns of the current source.
                wp_AddTblPendingPay()
                btnAddPayment.Enabled = False
                btnCleared.Enabled = False
                btnDelete.Enabled = False
                wp_Retrieve()


            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Windows.Forms.Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Makes the clicked bill current. The pending grid comes from a UNION, whose column names are
    ''' those of its first SELECT, so the "bihID" cell also carries nbihId or bhsId for Non-Stock
    ''' and Service rows, and ws_BillType tells them apart. Amounts are rounded to two places, for
    ''' example a Balance of 150.456 becomes 150.46. The payment grid is then refilled for this
    ''' bill, and btnAddPayment follows wb_Add, or stays disabled under bg_Laptop.
    ''' </summary>
    Private Sub grdPendingPayment_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdPendingPayment.CellClick
        Try
            If grdPendingPayment.RowCount > 0 Then
                wl_BillID = grdPendingPayment("bihID", grdPendingPayment.CurrentRow.Index).Value
                ' The Type cell holds the literal label from the pending query ('Local', 'Retail',
                ' 'Non-Stock' or 'Service'), which is exactly the set of strings the Select Case
                ' blocks and wf_GetBillType compare against.
                ws_BillType = grdPendingPayment("Type", grdPendingPayment.CurrentRow.Index).Value
                wd_AmountBilled = Math.Round(grdPendingPayment("bihAmountBilled", grdPendingPayment.CurrentRow.Index).Value, 2)
                wd_AmountPaid = Math.Round(grdPendingPayment("bihAmountPaid", grdPendingPayment.CurrentRow.Index).Value, 2)
                wd_AmountBalance = Math.Round(grdPendingPayment("Balance", grdPendingPayment.CurrentRow.Index).Value, 2)
                wp_FillGridPayDetails()
                If Not bg_Laptop Then
                    wp_CheckRightsOnPendingPayment()
                ElseIf bg_Laptop Then
                    btnAddPayment.Enabled = False
                    btnCleared.Enabled = False
                    btnDelete.Enabled = False
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Makes the clicked payment current for the clear and delete buttons. btnCleared is enabled
    ''' only for a payment not yet cleared; the rights check that follows touches only btnDelete, so
    ''' that cleared-state decision survives unless bg_Laptop disables all three. Focus moves to
    ''' btnCleared so a keyboard user can clear the payment directly.
    ''' </summary>
    Private Sub grdPaymentDetails_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdPaymentDetails.CellClick
        Try
            If grdPaymentDetails.RowCount > 0 Then
                wl_PayID = grdPaymentDetails("payID", grdPaymentDetails.CurrentRow.Index).Value
                wd_Amount = grdPaymentDetails("payAmount", grdPaymentDetails.CurrentRow.Index).Value
                ' payIsCleared is read from the grid as it was filled, so wb_PayIsCleared reflects
                ' the database at the last refill, not at the moment of a later delete.
                wb_PayIsCleared = grdPaymentDetails("payIsCleared", grdPaymentDetails.CurrentRow.Index).Value
                If wb_PayIsCleared = True Then
                    btnCleared.Enabled = False
                Else
                    btnCleared.Enabled = True
                End If
                If Not bg_Laptop Then
                    wp_CheckRightsOnPaymentDetails()
                ElseIf bg_Laptop Then
                    btnAddPayment.Enabled = False
                    btnCleared.Enabled = False
                    btnDelete.Enabled = False
                End If
                btnCleared.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Switches the bill list between mode 2 (all uncancelled bills) and mode 1 (bills not fully
    ''' paid), then refills the payment grid for the still-current wl_BillID and ws_BillType and
    ''' restyles both grids on their new columns.
    ''' </summary>
    Private Sub chkbxAllPendigPayment_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkbxAllPendigPayment.CheckedChanged
        Try
            If chkbxAllPendigPayment.CheckState = CheckState.Checked Then
                wp_FillGridPendingPayment(2)
            ElseIf chkbxAllPendigPayment.CheckState = CheckState.Unchecked Then
                wp_FillGridPendingPayment(1)
            End If
            wp_FillGridPayDetails()
            wp_AddTblPendingPay()
            grdPaymentDetails.ClearSelection()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Opens frmPaymentDetails for the current customer and bill, passing the balance shown in the
    ''' grid. Before opening, wf_paymentvaildation re-reads the bill from the database and refuses a
    ''' bill whose balance is now exactly zero. After the dialog closes, all three grids are
    ''' refilled and the rows matching wl_CusID, wl_BillID and the dialog's PayID are selected
    ''' again, so the user sees the same customer, bill and new payment highlighted.
    ''' </summary>
    Private Sub btnAddPayment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddPayment.Click
        Dim objfrmpaymentdetail As New frmPaymentDetails
        Dim aRow As DataGridViewRow

        Try
            objfrmpaymentdetail.CustomerID = wl_CusID
            objfrmpaymentdetail.BillID = wl_BillID
            objfrmpaymentdetail.BillType = ws_BillType
            objfrmpaymentdetail.BalanceAmount = wd_AmountBalance
            ' For ws_BillType "None" no case in the validation matches and it returns True; that
            ' path is normally unreachable because a customer click disables btnAddPayment until a
            ' bill row re-enables it.
            If wf_paymentvaildation() = True Then
                'Add the details
                objfrmpaymentdetail.ShowDialog()

                'Refill Grid
                wp_FillGridCustomer()
                If chkbxAllPendigPayment.CheckState = CheckState.Checked Then
                    wp_FillGridPendingPayment(2)
                ElseIf chkbxAllPendigPayment.CheckState = CheckState.Unchecked Then
                    wp_FillGridPendingPayment(1)
                End If
                wp_FillGridPayDetails()


                ' Each loop compares the stored id with the cell value, selects the first match
                ' and stops; when a row has dropped out of the refilled grid, for example a bill
                ' now fully paid in mode 1, nothing is selected in that grid.
                For Each aRow In grdCustomerList.Rows
                    If wl_CusID = aRow.Cells("cusID").Value Then
                        aRow.Selected = True
                        Exit For
                    End If
                Next

                For Each aRow In grdPendingPayment.Rows
                    If wl_BillID = aRow.Cells("bihID").Value Then
                        aRow.Selected = True
                        Exit For
                    End If
                Next

                For Each aRow In grdPaymentDetails.Rows
                    ' PayID is read from the dialog after it closes; it is compared against every
                    ' payment row of the refilled grid to pick out the payment just entered.
                    If objfrmpaymentdetail.PayID = aRow.Cells("payID").Value Then
                        aRow.Selected = True
                        Exit For
                    End If
                Next
            Else

                ' Clearing the bill selection forces the user to click the bill again, which
                ' reloads its amounts before another attempt.
                grdPendingPayment.ClearSelection()
                MsgBox("Please Select the bill to payment", MsgBoxStyle.Critical, "ORGANiZER")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            objfrmpaymentdetail = Nothing
            aRow = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Clears the selected payment through wp_ClearPayment, then disables Cleared and Delete
    ''' because the payment selection they relied on is no longer current after the grids are
    ''' refilled.
    ''' </summary>
    Private Sub btnCleared_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCleared.Click
        Try
            wp_ClearPayment()
            btnCleared.Enabled = False
            btnDelete.Enabled = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            ' Deletion only proceeds on Yes; Button1, the Yes button, is the default, so pressing
            ' Enter confirms.
            If MessageBox.Show("Are you sure you want to Delete this Payment ?", "About to Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question, System.Windows.Forms.MessageBoxDefaultButton.Button1) = System.Windows.Forms.DialogResult.Yes Then
                wp_DeletePayment()
                btnCleared.Enabled = False
                btnDelete.Enabled = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the stored billed and paid totals of the current customer from the bill and payment
    ''' tables, then refreshes the customer list so the corrected balance appears.
    ''' </summary>
    Private Sub btnRecalculate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRecalculate.Click
        Try
            wp_AmountBilled()
            wp_FillGridCustomer()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Builds the customer search from a base query chosen by the show-all checkbox, with a
    ''' "contains" condition on cusName added by ClsConditionBuilder when a name is typed. The
    ''' checked base has no WHERE at all, the unchecked one keeps only positive balances, and ORDER
    ''' BY is appended after GetQuery so it follows whatever WHERE the builder produced.
    ''' </summary>
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Dim str_sqlSearch As String = "", aconb As ClsConditionBuilder = New ClsConditionBuilder

        Try
            'Show All Customers
            Try
                If chkbxCusShowAll.CheckState = CheckState.Checked Then
                    str_sqlSearch = "SELECT cusId, cusName, cusContactPerson, cusTelephone, cusFax, cusEmail,cusBilledAmount, cusBilledAmountPaid, (cusBilledAmount - cusBilledAmountPaid) as Balance FROM Customer"
                ElseIf chkbxCusShowAll.CheckState = CheckState.Unchecked Then
                    str_sqlSearch = "SELECT cusId, cusName, cusContactPerson, cusTelephone, cusFax, cusEmail,cusBilledAmount, cusBilledAmountPaid, (cusBilledAmount - cusBilledAmountPaid) as Balance FROM Customer WHERE (cusBilledAmount - cusBilledAmountPaid) > 0"
                End If

                aconb.BaseQuery = str_sqlSearch

                If txtSCusName.Text <> "" Then
                    'Check for Special Characters
                    If HasSpecialChr(txtSCusName.Text) Then
                        epCustomerPayment.SetError(txtSCusName, "A search string cannot contain any of the following characters:" & vbCrLf & "',*,[,]")
                        Exit Sub
                    Else
                        ' Setting an empty error string removes any earlier error marker from the
                        ' text box once the input is acceptable.
                        epCustomerPayment.SetError(txtSCusName, "")
                        ' The last argument and the Nothing second value are passed straight to
                        ' ClsConditionBuilder.Add; only the column, operator, type and search text
                        ' are defined by this form.
                        aconb.Add("cusName", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSCusName.Text, Nothing, True)
                    End If
                Else
                    epCustomerPayment.SetError(txtSCusName, "")
                End If

                str_sqlSearch = aconb.GetQuery()
                str_sqlSearch += " ORDER BY CusName"
                grdCustomerList.DataSource = clsDataStore.Access.FillStatement(str_sqlSearch)

                grdCustomerList.ClearSelection()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
            End Try
        Finally
            str_sqlSearch = Nothing
            aconb = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Only collapses the search group; the customer grid keeps the results of the last search.
    ''' </summary>
    Private Sub btnexit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnexit.Click
        Try
            uegbPaySearch.Expanded = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Resets the objfrmCustomerPayment variable, declared outside this class, when the form
    ''' closes.
    ''' </summary>
    Private Sub frmCustomerPayment_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            objfrmCustomerPayment = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Re-queries the customer list after a payment is added, cleared or deleted, or totals are
    ''' recalculated. Checked shows every customer; unchecked shows only a positive balance, for
    ''' example billed 500 and paid 500 gives Balance 0 and that customer disappears. Both queries
    ''' keep the nine-column order that wp_AddTableStyles expects.
    ''' </summary>
    Private Sub wp_FillGridCustomer()
        Dim str_sqlShowAll As String = ""
        Try
            'Show All Customers
            Try
                If chkbxCusShowAll.CheckState = CheckState.Checked Then
                    str_sqlShowAll = "SELECT cusId, cusName, cusContactPerson, cusBilledAmount,cusBilledAmountPaid, (cusBilledAmount - cusBilledAmountPaid) AS Balance, cusTelephone, cusFax, cusEmail  FROM Customer ORDER BY cusName ASC"
                ElseIf chkbxCusShowAll.CheckState = CheckState.Unchecked Then
                    str_sqlShowAll = "SELECT cusId, cusName, cusContactPerson,cusBilledAmount, cusBilledAmountPaid,(cusBilledAmount - cusBilledAmountPaid) AS Balance, cusTelephone, cusFax, cusEmail  FROM Customer WHERE (cusBilledAmount - cusBilledAmountPaid) > 0 ORDER BY cusName ASC"
                End If
                grdCustomerList.DataSource = clsDataStore.Access.FillStatement(str_sqlShowAll)

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
            End Try
        Finally
            str_sqlShowAll = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Styles the customer grid purely by position: 0 is the hidden id, then name, contact, billed,
    ''' paid, balance, telephone, fax and email. Any query feeding this grid must return at least
    ''' nine columns in that order, or the index lookups fail and the catch shows the error.
    ''' </summary>
    Private Sub wp_AddTableStyles()
        Try
            With grdCustomerList
                .Columns.Item(0).Visible = False 'CusID
                'Customer List
                .Columns.Item(1).HeaderText = "Name"
                .Columns.Item(1).Width = 100
                .Columns.Item(1).Resizable = DataGridViewTriState.True
                .Columns.Item(1).ReadOnly = True
                .Columns.Item(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Item(2).HeaderText = "Contact Person"
                .Columns.Item(2).Width = 150
                .Columns.Item(2).Resizable = DataGridViewTriState.True
                .Columns.Item(2).ReadOnly = True
                .Columns.Item(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Item(3).HeaderText = "Billed Amount"
                .Columns.Item(3).Width = 168
                .Columns.Item(3).Resizable = DataGridViewTriState.True
                .Columns.Item(3).ReadOnly = True
                .Columns.Item(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Item(4).HeaderText = "Paid Amount"
                .Columns.Item(4).Width = 100
                .Columns.Item(4).Resizable = DataGridViewTriState.True
                .Columns.Item(4).ReadOnly = True
                .Columns.Item(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Item(5).HeaderText = "Balance Amount"
                .Columns.Item(5).Width = 150
                .Columns.Item(5).Resizable = DataGridViewTriState.True
                .Columns.Item(5).ReadOnly = True
                .Columns.Item(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Item(6).HeaderText = "Telephone"
                .Columns.Item(6).Width = 88
                .Columns.Item(6).Resizable = DataGridViewTriState.True
                .Columns.Item(6).ReadOnly = True
                .Columns.Item(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                ' When lg_Edition is 3 the Fax column is hidden instead of styled; every other
                ' edition shows it.
                Select Case lg_Edition
                    Case 3
                        .Columns.Item(7).Visible = False 'Fax
                    Case Else
                        .Columns.Item(7).HeaderText = "Fax"
                        .Columns.Item(7).Width = 95
                        .Columns.Item(7).Resizable = DataGridViewTriState.True
                        .Columns.Item(7).ReadOnly = True
                        .Columns.Item(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                End Select

                .Columns.Item(8).HeaderText = "Email ID"
                .Columns.Item(8).Width = 95
                .Columns.Item(8).Resizable = DataGridViewTriState.True
                .Columns.Item(8).ReadOnly = True
                .Columns.Item(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Styles both the pending-bill grid and the payment grid by position. The pending columns
    ''' follow the UNION in wp_FillGridPendingPayment (id, Type, number, date, department, billed,
    ''' paid, balance), and the payment columns follow wp_FillGridPayDetails (id, date, type name,
    ''' amount, cheque number, cheque date, bank, cleared flag). So both grids must already hold
    ''' their data before this runs.
    ''' </summary>
    Private Sub wp_AddTblPendingPay()
        Try
            With grdPendingPayment
                .Columns.Item(0).Visible = False 'bihId

                Select Case lg_Edition
                End Select
                .Columns.Item(1).HeaderText = "Bill Type"
                .Columns.Item(1).Width = 70
                .Columns.Item(1).Resizable = DataGridViewTriState.True
                .Columns.Item(1).ReadOnly = True
                .Columns.Item(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Item(2).HeaderText = "Invoice"
                .Columns.Item(2).Width = 60
                .Columns.Item(2).Resizable = DataGridViewTriState.True
                .Columns.Item(2).ReadOnly = True
                .Columns.Item(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Item(3).HeaderText = "Bill Date"
                .Columns.Item(3).Width = 80
                .Columns.Item(3).Resizable = DataGridViewTriState.True
                .Columns.Item(3).ReadOnly = True
                .Columns.Item(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Item(4).HeaderText = "Company"
                .Columns.Item(4).Width = 120
                .Columns.Item(4).Resizable = DataGridViewTriState.True
                .Columns.Item(4).ReadOnly = True
                .Columns.Item(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Item(5).HeaderText = "Billed Amount"
                .Columns.Item(5).Width = 100
                .Columns.Item(5).Resizable = DataGridViewTriState.True
                .Columns.Item(5).ReadOnly = True
                .Columns.Item(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Item(6).HeaderText = "Paid Amount"
                .Columns.Item(6).Width = 100
                .Columns.Item(6).Resizable = DataGridViewTriState.True
                .Columns.Item(6).ReadOnly = True
                .Columns.Item(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Item(7).HeaderText = "Balance Amount"
                .Columns.Item(7).Width = 108
                .Columns.Item(7).Resizable = DataGridViewTriState.True
                .Columns.Item(7).ReadOnly = True
                .Columns.Item(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            End With
            With grdPaymentDetails

                .Columns.Item(0).Visible = False 'Pay_ID
                .Columns.Item(1).HeaderText = "Payment Date"
                .Columns.Item(1).Width = 100
                .Columns.Item(1).Resizable = DataGridViewTriState.True
                .Columns.Item(1).ReadOnly = True
                .Columns.Item(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Item(2).HeaderText = "Type"
                .Columns.Item(2).Width = 60
                .Columns.Item(2).Resizable = DataGridViewTriState.True
                .Columns.Item(2).ReadOnly = True
                .Columns.Item(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Item(3).HeaderText = "Amount"
                .Columns.Item(3).Width = 80
                .Columns.Item(3).Resizable = DataGridViewTriState.True
                .Columns.Item(3).ReadOnly = True
                .Columns.Item(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Item(4).HeaderText = "Cheque No."
                .Columns.Item(4).Width = 100
                .Columns.Item(4).Resizable = DataGridViewTriState.True
                .Columns.Item(4).ReadOnly = True
                .Columns.Item(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Item(5).HeaderText = "Cheque Date"
                .Columns.Item(5).Width = 100
                .Columns.Item(5).Resizable = DataGridViewTriState.True
                .Columns.Item(5).ReadOnly = True
                .Columns.Item(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Item(6).HeaderText = "Bank"
                .Columns.Item(6).Width = 100
                .Columns.Item(6).Resizable = DataGridViewTriState.True
                .Columns.Item(6).ReadOnly = True
                .Columns.Item(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Item(7).HeaderText = "Is Cleared"
                .Columns.Item(7).Width = 97
                .Columns.Item(7).Resizable = DataGridViewTriState.True
                .Columns.Item(7).ReadOnly = True
                .Columns.Item(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    ''' <summary>
    ''' Builds the bill list of the current customer as a UNION ALL of four parts: BillHeader rows
    ''' with billing type 2 labelled Local, BillHeader rows with billing type 7 labelled Retail,
    ''' non-stock bills and service bills. Cancelled bills are always excluded; mode 1 also drops
    ''' bills whose paid amount equals the billed amount. For example a bill billed 1000 and paid
    ''' 400 shows Balance 600 in both modes, while one billed 1000 and paid 1000 appears only in
    ''' mode 2.
    ''' </summary>
    Private Sub wp_FillGridPendingPayment(ByVal Query As Long)
        Dim str_sql As String = ""

        Try
            Select Case Query
                ' Only 1 and 2 build a query; every caller in this form passes one of those two
                ' values.
                Case 1 To 2
                    Select Case Query
                        Case 1
                            ' The first three parts reach the customer through DcHeader and
                            ' PoHeader; because Po.cusID is tested in the WHERE, a bill without a
                            ' matching DC and PO row is left out despite the LEFT JOINs. Service
                            ' bills carry cusID themselves.
                            str_sql = "SELECT b.bihId,'Local' as Type, b.bihNumber, b.bihDate, d.depName, b.bihAmountBilled, b.bihAmountPaid, (b.bihAmountBilled-b.bihAmountPaid) AS Balance " + _
                            "FROM ((BillHeader AS b LEFT JOIN Department AS d ON b.depID = d.depID) LEFT JOIN DcHeader AS dc ON b.dchID = dc.dchID) LEFT JOIN PoHeader AS Po ON dc.pohID = Po.pohID " + _
                            "WHERE (Po.cusID = " & wl_CusID & " AND b.bihCancelledDate Is Null AND b.bihAmountPaid <> b.bihAmountBilled) AND bihBillingType_lstID = 2 " + _
                            "UNION ALL " + _
                            "SELECT b.bihId,'Retail' as Type, b.bihNumber, b.bihDate, d.depName, b.bihAmountBilled, b.bihAmountPaid, (b.bihAmountBilled-b.bihAmountPaid) AS Balance " + _
                            "FROM ((BillHeader AS b LEFT JOIN Department AS d ON b.depID = d.depID) LEFT JOIN DcHeader AS dc ON b.dchID = dc.dchID) LEFT JOIN PoHeader AS Po ON dc.pohID = Po.pohID " + _
                            "WHERE (Po.cusID = " & wl_CusID & " AND b.bihCancelledDate Is Null AND b.bihAmountPaid <> b.bihAmountBilled) AND bihBillingType_lstID = 7 " + _
                            "UNION ALL " + _
                            "SELECT b.nbihId,'Non-Stock' as Type, b.nbihNumber,b.nbihDate, d.depName,b.nbihAmountBilled, b.nbihAmountPaid, (b.nbihAmountBilled - b.nbihAmountPaid) as Balance  " + _
                            "FROM (((BillHeaderNonStock as b LEFT JOIN Department as d   On b.depId = d.depID)  " + _
                            "LEFT JOIN DcHeaderNonStock  AS dc ON b.ndchID = dc.ndchID) LEFT JOIN  PoHeaderNonStock as Po On dc.npohID = po.npohID) WHERE po.cusID = " & wl_CusID & " AND b.nbihCancelledDate IS NULL AND b.nbihAmountPaid <> b.nbihAmountBilled " + _
                            "UNION ALL " + _
                            "SELECT b.bhsId,'Service' as Type, b.bhsNumber, b.bhsDate, d.depName, b.bhsAmountBilled, b.bhsAmountPaid, (b.bhsAmountBilled - b.bhsAmountPaid) as Balance  " + _
                            "FROM (BillHeaderService as b LEFT JOIN Department as d   On b.depId = d.depID)  " + _
                            "WHERE b.cusID = " & wl_CusID & " AND bhsCancelledDate IS NULL AND b.bhsAmountPaid <> b.bhsAmountBilled"
                        Case 2
                            str_sql = "SELECT b.bihId,'Local' as Type, b.bihNumber, b.bihDate, d.depName, b.bihAmountBilled, b.bihAmountPaid, (b.bihAmountBilled-b.bihAmountPaid) AS Balance " + _
                              "FROM ((BillHeader AS b LEFT JOIN Department AS d ON b.depID = d.depID) LEFT JOIN DcHeader AS dc ON b.dchID = dc.dchID) LEFT JOIN PoHeader AS Po ON dc.pohID = Po.pohID " + _
                              "WHERE Po.cusID = " & wl_CusID & " AND b.bihCancelledDate Is Null AND bihBillingType_lstID = 2 " + _
                              "UNION ALL " + _
                              "SELECT b.bihId,'Retail' as Type, b.bihNumber, b.bihDate, d.depName, b.bihAmountBilled, b.bihAmountPaid, (b.bihAmountBilled-b.bihAmountPaid) AS Balance " + _
                              "FROM ((BillHeader AS b LEFT JOIN Department AS d ON b.depID = d.depID) LEFT JOIN DcHeader AS dc ON b.dchID = dc.dchID) LEFT JOIN PoHeader AS Po ON dc.pohID = Po.pohID " + _
                              "WHERE Po.cusID = " & wl_CusID & " AND b.bihCancelledDate Is Null AND bihBillingType_lstID = 7 " + _
                              "UNION ALL " + _
                              "SELECT b.nbihId,'Non-Stock' as Type, b.nbihNumber,b.nbihDate, d.depName,b.nbihAmountBilled, b.nbihAmountPaid, (b.nbihAmountBilled - b.nbihAmountPaid) as Balance  " + _
                              "FROM (((BillHeaderNonStock as b LEFT JOIN Department as d   On b.depId = d.depID)  LEFT JOIN DcHeaderNonStock  as dc ON b.ndchID = dc.ndchID) LEFT JOIN  PoHeaderNonStock as Po On dc.npohID = po.npohID) WHERE po.cusID = " & wl_CusID & " AND b.nbihCancelledDate is Null " + _
                              "UNION ALL " + _
                              "SELECT b.bhsId,'Service' as Type, b.bhsNumber, b.bhsDate, d.depName, b.bhsAmountBilled, b.bhsAmountPaid, (b.bhsAmountBilled - b.bhsAmountPaid) as Balance  " + _
                              "FROM (BillHeaderService as b LEFT JOIN  Department as d   On b.depId = d.depID)  " + _
                              "Where b.cusID = " & wl_CusID & " AND bhsCancelledDate is Null"
                    End Select


                End Select
            grdPendingPayment.DataSource = clsDataStore.Access.FillStatement(str_sql)
            ' An empty result disables btnAddPayment; a non-empty one leaves it as it was, since
            ' only a bill click enables it.
            If grdPendingPayment.Rows.Count = 0 Then
                btnAddPayment.Enabled = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            str_sql = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Lists the payments of the current bill and customer, turning the payment type id into its
    ''' name through sysChild; the LEFT JOIN keeps payments whose type has no match, with an empty
    ''' Type. The same Payment.bihID column is compared for every bill kind, and payBillType from
    ''' wf_GetBillType tells the kinds apart, so a service bill with id 17 gives bihID = 17 AND
    ''' payBillType = 3.
    ''' </summary>
    Private Sub wp_FillGridPayDetails()
        Dim str_sql As String
        Try
            str_sql = "SELECT Payment.payId, Payment.payDate, sysChild.lstName as Type, Payment.payAmount, Payment.payChequeNumber, Payment.PayChequeDate, " + _
                  "Payment.payBankName, Payment.payIsCleared " + _
                  "FROM Payment LEFT JOIN sysChild ON Payment.payPaymentType_lstID = sysChild.lstID " + _
                  "WHERE bihID = " & wl_BillID & " AND cusID = " & wl_CusID & " AND payBillType = " & wf_GetBillType() & ""
            grdPaymentDetails.DataSource = clsDataStore.Access.FillStatement(str_sql)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            str_sql = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Maps the bill-type label to the code stored in Payment.payBillType: None 0, Local 1,
    ''' Non-Stock 2, Service 3, Retail 7. A label outside this list leaves the function at its
    ''' default value of 0.
    ''' </summary>
    Private Function wf_GetBillType() As Long
        Try
            Select Case ws_BillType
                Case "None"
                    wf_GetBillType = 0
                Case "Local"
                    wf_GetBillType = 1
                Case "Non-Stock"
                    wf_GetBillType = 2
                Case "Service"
                    wf_GetBillType = 3
                Case "Retail"
                    wf_GetBillType = 7
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Function

    ''' <summary>
    ''' Clears the selected payment in one transaction: mark the Payment row cleared, add wd_Amount
    ''' to the customer's paid total, then add it to the bill header's paid column. A failure in any
    ''' step reaches the Catch, which rolls back all three. For example a payment of 250 on a Local
    ''' bill with 750 paid moves bihAmountPaid to 1000, and a customer paid total of 3000 becomes
    ''' 3250.
    ''' </summary>
    Private Sub wp_ClearPayment()
        Dim str_sql As String
        Try
            OAccessTrans.BeginTransaction()

            'Update Payment Field
            str_sql = "UPDATE Payment SET payIsCleared = 1 WHERE payID = " & wl_PayID
            OAccessTrans.UpdateStatement(str_sql)

            ' The customer and header helpers rethrow their errors instead of showing them, which
            ' is what lets this Catch roll back the whole clear.
            wp_UpdateCusPayment()
            wp_UpdateHeaderPayment()

            OAccessTrans.CommitTransaction()
            ' After the commit the bill type returns to "None" and wl_CusID to 0, so the refills
            ' below query customer 0 and payBillType 0. The pending and payment grids come back
            ' empty until another customer is clicked.
            ws_BillType = "None"
            wl_CusID = Nothing

            wp_FillGridCustomer()
            ' The bill list is refilled in mode 2 whatever the pending-payment checkbox shows.
            wp_FillGridPendingPayment(2)
            wp_FillGridPayDetails()

        Catch ex As Exception
            OAccessTrans.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the selected payment in one transaction. Only a cleared payment had been added to
    ''' the customer and header totals, so only then are they reduced by wd_Amount. Unlike clearing,
    ''' wl_CusID and ws_BillType are kept, so the refilled grids still show the same customer and
    ''' bill, with the bill list in mode 2.
    ''' </summary>
    Private Sub wp_DeletePayment()
        Dim str_sqlDel As String
        Try
            OAccessTrans.BeginTransaction()

            'Delete Payment
            str_sqlDel = "DELETE FROM Payment WHERE payID = " & wl_PayID
            OAccessTrans.DeleteStatement(str_sqlDel)


            'Updating Customer and Header if Cleared
            If wb_PayIsCleared = True Then
                wp_DeleteCusPayment()
                wp_DeleteHeaderPayment()
            End If

            OAccessTrans.CommitTransaction()

            'Refill the Screen
            wp_FillGridCustomer()
            wp_FillGridPendingPayment(2)
            wp_FillGridPayDetails()
        Catch ex As Exception
            OAccessTrans.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            str_sqlDel = Nothing

        End Try
    End Sub

    ''' <summary>
    ''' Read-modify-write of Customer.cusBilledAmountPaid through OAccessTrans: read the current
    ''' total, add wd_Amount, round to two places, write it back. For example 3000 + 250 = 3250. The
    ''' caller must already have begun the transaction, and errors are rethrown so that caller can
    ''' roll back.
    ''' </summary>
    Private Sub wp_UpdateCusPayment()
        Dim str_sql As String
        Dim ld_CusBilledAmountPaid As Double
        Try
            str_sql = "SELECT cusBilledAmountPaid FROM Customer WHERE cusID = " & wl_CusID
            ld_CusBilledAmountPaid = OAccessTrans.GetSingleValue(str_sql)
            ld_CusBilledAmountPaid = Math.Round(ld_CusBilledAmountPaid + wd_Amount, 2)
            str_sql = "UPDATE Customer SET cusBilledAmountPaid = " & ld_CusBilledAmountPaid & " WHERE cusID = " & wl_CusID
            OAccessTrans.UpdateStatement(str_sql)
        Catch ex As Exception
            Throw ex
        Finally
            str_sql = Nothing
            ld_CusBilledAmountPaid = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Sends the header update to the routine for the current bill type. For "None" or any other
    ''' label no case matches and no header row changes, though the caller has already updated the
    ''' customer total.
    ''' </summary>
    Private Sub wp_UpdateHeaderPayment()
        Dim ex As Exception
        Try
            Select Case ws_BillType
                Case "Local"
                    wp_UpdateLocalBillPayment()
                Case "Non-Stock"
                    wp_UpdateNonStockBillPayment()
                Case "Service"
                    wp_UpdateServiceBillPament()
                Case "Retail"
                    wp_UpdateRetailBillPayment()
            End Select
        Catch ex
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Adds wd_Amount to BillHeader.bihAmountPaid of bill wl_BillID, rounded to two places, inside
    ''' the caller's transaction; for example 750 + 250 = 1000.
    ''' </summary>
    Private Sub wp_UpdateLocalBillPayment()
        Dim str_sql As String
        Dim ld_LBBillAmountPaid As Double
        Dim ex As Exception
        Try
            'Update Header when Cleared
            str_sql = "SELECT bihAmountPaid FROM BillHeader WHERE bihID = " & wl_BillID
            ld_LBBillAmountPaid = OAccessTrans.GetSingleValue(str_sql)
            ld_LBBillAmountPaid = Math.Round(ld_LBBillAmountPaid + wd_Amount, 2)
            str_sql = "UPDATE BillHeader SET bihAmountPaid = " & ld_LBBillAmountPaid & " WHERE bihID = " & wl_BillID
            OAccessTrans.UpdateStatement(str_sql)
        Catch ex
            Throw ex
        Finally
            str_sql = Nothing
            ld_LBBillAmountPaid = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Same read, add, round and write as the Local routine, on BillHeaderNonStock.nbihAmountPaid
    ''' keyed by nbihID.
    ''' </summary>
    Private Sub wp_UpdateNonStockBillPayment()
        Dim ld_NSBillAmountPaid As Double
        Try
            Dim str_sql As String
            str_sql = "SELECT nbihAmountPaid FROM BillHeaderNonStock WHERE nbihID = " & wl_BillID
            ld_NSBillAmountPaid = OAccessTrans.GetSingleValue(str_sql)
            ld_NSBillAmountPaid = Math.Round(ld_NSBillAmountPaid + wd_Amount, 2)
            str_sql = "UPDATE BillHeaderNonStock SET nbihAmountPaid = " & ld_NSBillAmountPaid & " WHERE nbihID = " & wl_BillID
            OAccessTrans.UpdateStatement(str_sql)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Retail bills live in BillHeader like Local ones, so this performs the same update on
    ''' bihAmountPaid; the two bill types differ only in their billing type id.
    ''' </summary>
    Private Sub wp_UpdateRetailBillPayment()
        Dim str_sql As String
        Dim ld_BillAmountPaid As Double
        Try
            'Updating Customer and Header if Cleared
            str_sql = "SELECT bihAmountPaid FROM BillHeader WHERE bihID = " & wl_BillID
            ld_BillAmountPaid = OAccessTrans.GetSingleValue(str_sql)
            ld_BillAmountPaid = Math.Round(ld_BillAmountPaid + wd_Amount, 2)
            str_sql = "UPDATE BillHeader SET bihAmountPaid = " & ld_BillAmountPaid & " WHERE bihID = " & wl_BillID
            OAccessTrans.UpdateStatement(str_sql)

        Catch ex As Exception
            Throw ex
        Finally
            str_sql = Nothing
            ld_BillAmountPaid = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Adds wd_Amount to BillHeaderService.bhsAmountPaid of bill wl_BillID, rounded to two places,
    ''' inside the caller's transaction.
    ''' </summary>
    Private Sub wp_UpdateServiceBillPament()
        Dim str_sql As String
        Dim ld_SBBillAmountPaid As Double
        Try
            'Updating Customer and Header if Cleareds
            str_sql = "SELECT bhsAmountPaid FROM BillHeaderService WHERE bhsID = " & wl_BillID
            ld_SBBillAmountPaid = OAccessTrans.GetSingleValue(str_sql)
            ld_SBBillAmountPaid = Math.Round(ld_SBBillAmountPaid + wd_Amount, 2)
            str_sql = "UPDATE BillHeaderService SET bhsAmountPaid = " & ld_SBBillAmountPaid & " WHERE bhsID = " & wl_BillID
            OAccessTrans.UpdateStatement(str_sql)
        Catch ex As Exception
            Throw ex
        Finally
            str_sql = Nothing
            ld_SBBillAmountPaid = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Reverse of wp_UpdateCusPayment: subtracts wd_Amount from Customer.cusBilledAmountPaid and
    ''' rounds, for example 3250 - 250 = 3000; errors are rethrown so the delete can roll back.
    ''' </summary>
    Private Sub wp_DeleteCusPayment()
        Dim str_sqlCustomer As String
        Dim ld_CusBilledAmountPaid As Double
        Try
            str_sqlCustomer = "SELECT cusBilledAmountPaid FROM Customer WHERE cusID = " & wl_CusID
            ld_CusBilledAmountPaid = OAccessTrans.GetSingleValue(str_sqlCustomer)
            ld_CusBilledAmountPaid = Math.Round(ld_CusBilledAmountPaid - wd_Amount, 2)
            str_sqlCustomer = "UPDATE Customer SET cusBilledAmountPaid = " & ld_CusBilledAmountPaid & " WHERE cusID = " & wl_CusID
            OAccessTrans.UpdateStatement(str_sqlCustomer)
        Catch ex As Exception
            Throw ex
        Finally
            str_sqlCustomer = Nothing
            ld_CusBilledAmountPaid = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Sends the header reversal to the routine for the current bill type; for "None" or any other
    ''' label no header row changes.
    ''' </summary>
    Private Sub wp_DeleteHeaderPayment()
        Dim ex As Exception
        Try
            Select Case ws_BillType
                Case "Local"
                    wp_DeleteLBBillPayment()
                Case "Non-Stock"
                    wp_DeleteNSBillPayment()
                Case "Service"
                    wp_DeleteServiceBillPayment()
                Case "Retail"
                    wp_DeleteRBBillPayment()
            End Select
        Catch ex
            Throw ex
        End Try


    End Sub

    ''' <summary>
    ''' Subtracts wd_Amount from BillHeader.bihAmountPaid of the Local bill, rounded to two places;
    ''' for example 1000 - 250 = 750.
    ''' </summary>
    Private Sub wp_DeleteLBBillPayment()
        Dim str_sqlBillHeader As String
        Dim ld_BillAmountPaid As Double
        Try
            str_sqlBillHeader = "SELECT bihAmountPaid FROM BillHeader WHERE bihID = " & wl_BillID
            ld_BillAmountPaid = OAccessTrans.GetSingleValue(str_sqlBillHeader)
            ld_BillAmountPaid = Math.Round(ld_BillAmountPaid - wd_Amount, 2)
            str_sqlBillHeader = "UPDATE BillHeader SET bihAmountPaid = " & ld_BillAmountPaid & " WHERE bihID = " & wl_BillID
            OAccessTrans.UpdateStatement(str_sqlBillHeader)
        Catch ex As Exception
            Throw ex
        Finally
            str_sqlBillHeader = Nothing
            ld_BillAmountPaid = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Subtracts wd_Amount from BillHeaderNonStock.nbihAmountPaid, rounded to two places, inside
    ''' the caller's transaction.
    ''' </summary>
    Private Sub wp_DeleteNSBillPayment()
        Dim str_sqlBillHeader As String
        Dim ld_NSBillAmountPaid As Double
        Try
            str_sqlBillHeader = "SELECT nbihAmountPaid FROM BillHeaderNonStock WHERE nbihID = " & wl_BillID
            ld_NSBillAmountPaid = OAccessTrans.GetSingleValue(str_sqlBillHeader)
            ld_NSBillAmountPaid = Math.Round(ld_NSBillAmountPaid - wd_Amount, 2)
            str_sqlBillHeader = "UPDATE BillHeaderNonStock SET nbihAmountPaid = " & ld_NSBillAmountPaid & " WHERE nbihID = " & wl_BillID
            OAccessTrans.UpdateStatement(str_sqlBillHeader)
        Catch ex As Exception
            Throw ex
        Finally
            str_sqlBillHeader = Nothing
            ld_NSBillAmountPaid = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Subtracts wd_Amount from BillHeaderService.bhsAmountPaid, rounded to two places, inside the
    ''' caller's transaction.
    ''' </summary>
    Private Sub wp_DeleteServiceBillPayment()
        Dim str_sqlBillHeader As String
        Dim ld_SBBillAmountPaid As Double

        Try
            str_sqlBillHeader = "SELECT bhsAmountPaid FROM BillHeaderService WHERE bhsID = " & wl_BillID
            ld_SBBillAmountPaid = OAccessTrans.GetSingleValue(str_sqlBillHeader)
            ld_SBBillAmountPaid = Math.Round(ld_SBBillAmountPaid - wd_Amount, 2)
            str_sqlBillHeader = "UPDATE BillHeaderService SET bhsAmountPaid = " & ld_SBBillAmountPaid & " WHERE bhsID = " & wl_BillID
            OAccessTrans.UpdateStatement(str_sqlBillHeader)
        Catch ex As Exception
            Throw ex
        Finally
            str_sqlBillHeader = Nothing
            ld_SBBillAmountPaid = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Same reversal as the Local routine, since Retail bills are stored in BillHeader too.
    ''' </summary>
    Private Sub wp_DeleteRBBillPayment()
        Dim str_sqlBillHeader As String
        Dim ld_BillAmountPaid As Double

        Try
            str_sqlBillHeader = "SELECT bihAmountPaid FROM BillHeader WHERE bihID = " & wl_BillID
            ld_BillAmountPaid = OAccessTrans.GetSingleValue(str_sqlBillHeader)
            ld_BillAmountPaid = Math.Round(ld_BillAmountPaid - wd_Amount, 2)
            str_sqlBillHeader = "UPDATE BillHeader SET bihAmountPaid = " & ld_BillAmountPaid & " WHERE bihID = " & wl_BillID
            OAccessTrans.UpdateStatement(str_sqlBillHeader)

        Catch ex As Exception
            Throw ex
        Finally
            str_sqlBillHeader = Nothing
            ld_BillAmountPaid = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds both stored totals of customer wl_CusID from source rows instead of adjusting them.
    ''' Billed is the sum over uncancelled bills in BillHeader (Local and Retail together),
    ''' BillHeaderNonStock and BillHeaderService, and paid is the sum of cleared payments. For
    ''' example bills of 1000 and 500 plus a cancelled 200, a service bill of 300 and cleared
    ''' payments of 900 give billed 1800 and paid 900. Errors are shown here rather than rethrown,
    ''' so the customer list is refreshed anyway.
    ''' </summary>
    Private Sub wp_AmountBilled()
        Dim str_sql As String
        Dim ld_AmountBilled As Double
        Dim ld_AmountPaid As Double
        Try

            str_sql = " SELECT Sum(BillHeader.bihAmountBilled) AS AmountBilled " & _
                         "FROM BillHeader " & _
                         "WHERE cusID=" & wl_CusID & " " & _
                         "AND bihCancelledDate IS NULL"

            ' SUM over no rows returns NULL, which becomes 0 here; IIf evaluates both of its
            ' arguments, so each of these lookups runs its query twice.
            ld_AmountBilled = IIf(IsDBNull(OAccessTrans.GetSingleValue(str_sql)), 0, OAccessTrans.GetSingleValue(str_sql))

            str_sql = " SELECT sum(BillHeaderNonStock.nbihAmountBilled)AS AmountBilled " & _
                         "FROM BillHeaderNonStock " & _
                         "WHERE CusID= " & wl_CusID & " AND nbihCancelledDate IS NULL"
            ld_AmountBilled += IIf(IsDBNull(OAccessTrans.GetSingleValue(str_sql)), 0, OAccessTrans.GetSingleValue(str_sql))


            str_sql = " SELECT Sum(BillHeaderService.bhsAmountBilled)AS AmountBilled " & _
                         " FROM BillHeaderService " & _
                         "WHERE CusID= " & wl_CusID & " AND bhsCancelledDate IS NULL"
            ld_AmountBilled += IIf(IsDBNull(OAccessTrans.GetSingleValue(str_sql)), 0, OAccessTrans.GetSingleValue(str_sql))

            str_sql = "SELECT Sum(Payment.payAmount) AS PaidAmount " & _
                      "FROM Payment  WHERE payIsCleared=True AND CusID=" & wl_CusID
            ld_AmountPaid = IIf(IsDBNull(OAccessTrans.GetSingleValue(str_sql)), 0, OAccessTrans.GetSingleValue(str_sql))

            ' Both columns are overwritten in one statement, so any drift left by earlier
            ' incremental updates is replaced by the freshly summed figures.
            str_sql = "UPDATE Customer SET CusBilledAmount = " & ld_AmountBilled & " , CusBilledAmountPaid = " & ld_AmountPaid & " WHERE CusID = " & wl_CusID
            OAccessTrans.UpdateStatement(str_sql)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            str_sql = Nothing
            ld_AmountBilled = Nothing
            ld_AmountPaid = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Loads the single customer wl_CusID into the grid, and only when their balance is above zero;
    ''' otherwise the grid is empty. The query reads the field rather than the CusID argument, and
    ''' wp_Fill passes that same field.
    ''' </summary>
    Private Sub wp_FillGridCustomer_CusID(ByVal CusID As Long)
        Dim str_sql As String
        
        Try
            str_sql = "SELECT cusId, cusName, cusContactPerson, cusBilledAmount, cusBilledAmountPaid,(cusBilledAmount - cusBilledAmountPaid) AS Balance,  cusTelephone, cusFax, cusEmail " & _
                      "FROM Customer  WHERE (cusBilledAmount - cusBilledAmountPaid) > 0 AND CusID = " + wl_CusID.ToString
            grdCustomerList.DataSource = clsDataStore.Access.FillStatement(str_sql)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally

            str_sql = Nothing

        End Try
    End Sub

#Region "Access Level"

    ''' <summary>
    ''' Loads add, edit, print and delete rights for module 25 into the wb_ flags, passed in that
    ''' order. Profile -1 skips the lookup, and the other rights methods then enable its buttons
    ''' directly.
    ''' </summary>
    Private Sub wp_CheckRightsOnLoad()
        Try
            If log_ProfileID <> -1 Then
                wf_CheckModuleRights(25, wb_Add, wb_Edit, wb_Print, wb_Delete)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' After a bill click: with wb_Add, only btnAddPayment is enabled, and Cleared and Delete are
    ''' switched off because no payment of this bill is selected yet. Without it, all three are
    ''' disabled. Profile -1 only gets btnAddPayment enabled; Cleared and Delete stay as they were.
    ''' </summary>
    Private Sub wp_CheckRightsOnPendingPayment()
        Try
            If log_ProfileID <> -1 Then
                If wb_Add = True Then
                    btnCleared.Enabled = False
                    btnDelete.Enabled = False
                    btnAddPayment.Enabled = True
                Else
                    btnCleared.Enabled = False
                    btnDelete.Enabled = False
                    btnAddPayment.Enabled = False
                End If
            Else
                btnAddPayment.Enabled = True
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' After a payment click, enables btnDelete from wb_Delete, or always for profile -1;
    ''' btnCleared is left as the click handler set it from the cleared flag.
    ''' </summary>
    Private Sub wp_CheckRightsOnPaymentDetails()
        Try
            If log_ProfileID <> -1 Then
                If wb_Delete = True Then
                    btnDelete.Enabled = True
                Else
                    btnDelete.Enabled = False
                End If
            Else
                btnDelete.Enabled = True
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

#End Region

#Region "Set Control Edition"

    Private Sub wp_SetControlEdition()
        Try
            Select Case lg_Edition
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

#End Region

#Region "Payment Validation"
    ''' <summary>
    ''' Re-reads the billed and paid amounts of the current bill from its header table, not from the
    ''' grid, and returns False when the balance is exactly zero, so a bill paid off since the grid
    ''' was filled is refused. A negative balance, where paid exceeds billed, still passes. For
    ''' example billed 1000 and paid 1000 gives 0 and returns False, while billed 1000 and paid
    ''' 999.5 gives 0.5 and returns True.
    ''' </summary>
    Private Function wf_paymentvaildation() As Boolean
        Dim str_sql As String
        Dim ld_AmtBilled As Double
        Dim ld_AmtPaid As Double
        Dim ld_AmtBalance As Double
        wf_paymentvaildation = True
        Try
            Select Case ws_BillType
                Case "Local"
                    ' Local and Retail both read BillHeader by bihID; the two cases differ only in
                    ' the order they fetch the billed and paid amounts, which does not change the
                    ' result.
                    str_sql = "SELECT bihAmountBilled FROM BillHeader WHERE bihID = " & wl_BillID
                    ld_AmtBilled = clsDataStore.Access.GetSingleValue(str_sql)
                    str_sql = "SELECT bihAmountPaid FROM BillHeader WHERE bihID = " & wl_BillID
                    ld_AmtPaid = clsDataStore.Access.GetSingleValue(str_sql)
                    ld_AmtBalance = ld_AmtBilled - ld_AmtPaid
                    If ld_AmtBalance = 0.0 Then
                        wf_paymentvaildation = False
                    End If


                Case "Non-Stock"
                    str_sql = "SELECT nbihAmountPaid FROM BillHeaderNonStock WHERE nbihId = " & wl_BillID
                    ld_AmtPaid = clsDataStore.Access.GetSingleValue(str_sql)
                    str_sql = "SELECT nbihAmountBilled FROM BillHeaderNonStock WHERE nbihId = " & wl_BillID
                    ld_AmtBilled = clsDataStore.Access.GetSingleValue(str_sql)
                    ld_AmtBalance = ld_AmtBilled - ld_AmtPaid
                    If ld_AmtBalance = 0.0 Then
                        wf_paymentvaildation = False
                    End If


                Case "Service"
                    str_sql = "SELECT bhsAmountPaid FROM BillHeaderService WHERE bhsID = " & wl_BillID
                    ld_AmtPaid = clsDataStore.Access.GetSingleValue(str_sql)
                    str_sql = "SELECT bhsAmountBilled FROM BillHeaderService WHERE bhsID = " & wl_BillID
                    ld_AmtBilled = clsDataStore.Access.GetSingleValue(str_sql)
                    ld_AmtBalance = ld_AmtBilled - ld_AmtPaid
                    If ld_AmtBalance = 0.0 Then
                        wf_paymentvaildation = False
                    End If
                Case "Retail"
                    str_sql = "SELECT bihAmountPaid FROM BillHeader WHERE bihID = " & wl_BillID
                    ld_AmtPaid = clsDataStore.Access.GetSingleValue(str_sql)
                    str_sql = "SELECT bihAmountBilled FROM BillHeader WHERE bihID = " & wl_BillID
                    ld_AmtBilled = clsDataStore.Access.GetSingleValue(str_sql)
                    ld_AmtBalance = ld_AmtBilled - ld_AmtPaid
                    If ld_AmtBalance = 0.0 Then
                        wf_paymentvaildation = False
                    End If
            End Select
            If wf_paymentvaildation = False Then
                wf_paymentvaildation = False
                Exit Function
            Else
                wf_paymentvaildation = True
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Function
#End Region


End Class
End Namespace
