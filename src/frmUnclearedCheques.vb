' Lists payments not yet flagged as cleared whose cheque date is on or before the date from
' ClsValueParser.GetdbDate, or has no cheque date, and lets the user mark one as cleared. Clicking
' a grid row copies that payment's ids, bill type and amount into form-level fields and shows the
' customer's name. The clear button then reads only those fields. In one transaction it flags the
' payment, adds the amount to the customer's paid total and adds it to the matching bill header's
' paid total. After that it reloads and restyles the grid. So a row click must come before each
' clear, and every grid refill must be followed by column styling.
Namespace Organizer
Public Class frmUnclearedCheques
    Implements ITransaction
#Region "Global"
    ''' <summary>
    ''' These five fields are written only by the grid's CellClick handler and read by the clearing
    ''' path, so they always describe the last row clicked successfully.
    ''' </summary>
    Dim wl_CusID As Long
    Dim wl_PayID As Long
    ''' <summary>
    ''' A nonzero value also serves as the selection flag that btnCleared checks; it is reset to 0
    ''' after a clear and whenever a row click fails.
    ''' </summary>
    Dim wl_BillID As Long
    Dim wl_BillType As Long
    Dim wd_Amount As Double

    ''' <summary>
    ''' Passed to ModLogin.wf_CheckModuleRights and read straight afterwards to decide whether
    ''' btnCleared is enabled.
    ''' </summary>
    Dim wb_Add As Boolean
    Dim wb_Edit As Boolean

    ''' <summary>
    ''' One transaction object shared by wp_ClearPayment and every update helper, so all their reads
    ''' and writes run inside the same transaction.
    ''' </summary>
    Dim OAccessTrans As New clsDataStore.Access.Transaction
#End Region

#Region "Interfaces"
    ''' <summary>
    ''' The interface members from here to wp_Edit have empty bodies; only wp_Fill and wp_Retrieve
    ''' do any work.
    ''' </summary>
    Private Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
    End Function
    Private Sub wp_Add() Implements ITransaction.wp_Add
    End Sub
    Private Sub wp_Clear() Implements ITransaction.wp_Clear
    End Sub
    Private Sub wp_Delete() Implements ITransaction.wp_Delete
    End Sub
    Private Sub wp_Edit() Implements ITransaction.wp_Edit
    End Sub
    Private Sub wp_Fill() Implements ITransaction.wp_Fill
        Dim ls_SQLString As String
        Try
            ' Four SELECTs are joined by UNION ALL, one per bill type: 1 and 7 join BillHeader, 2
            ' joins BillHeaderNonStock and 3 joins BillHeaderService. A union takes its column
            ' names from the first SELECT, so the third query's nbihID still comes back as bihID,
            ' which CellClick reads by name. The column order must match in all four SELECTs and
            ' in wp_AddTblStyles. LEFT JOINs keep payments with no matching customer, bill or type
            ' row, with nulls in those columns. The ORDER BY sorts the whole union.
            ls_SQLString = "SELECT p.payId, cus.cusID, bh.bihID, p.payBillType, cus.cusName, bh.bihNumber, bh.bihDate, " & _
                         "c.lstName as Type, p.payChequeNumber, p.PayChequeDate, " & _
                         "p.payBankName, p.payAmount " & _
                         " FROM ((Payment AS p LEFT JOIN Customer AS cus ON p.cusID = cus.cusID) " & _
                         " LEFT JOIN BillHeader AS bh ON p.bihId = bh.bihId) " & _
                         " LEFT JOIN sysChild AS c ON p.payPaymentType_lstID = c.lstID " & _
                         " WHERE p.payBillType=1 AND p.payIsCleared=0 " & _
                         " AND ( p.PayChequeDate<=" & ClsValueParser.GetdbDate & " OR p.paychequedate IS NULL)" & _
                         " UNION ALL " & _
                         "SELECT p.payId, cus.cusID, bh.bihID, p.payBillType, cus.cusName, bh.bihNumber, bh.bihDate, " & _
                         "c.lstName as Type, p.payChequeNumber, " & _
                         " p.PayChequeDate, p.payBankName, p.payAmount " & _
                         " FROM ((Payment AS p LEFT JOIN Customer AS cus ON p.cusID = cus.cusID) " & _
                         " LEFT JOIN BillHeader AS bh ON p.bihId = bh.bihId) " & _
                         " LEFT JOIN sysChild AS c ON p.payPaymentType_lstID = c.lstID " & _
                         " WHERE  p.payBillType=7 AND p.payIsCleared=0 " & _
                         " AND ( p.PayChequeDate<=" & ClsValueParser.GetdbDate & " OR p.paychequedate IS NULL)" & _
                         " UNION ALL " & _
                         "SELECT p.payID, cus.cusID, bh.nbihID, p.payBillType, cus.cusName, " & _
                         "bh.nbihNumber, bh.nbihDate, c.lstName as Type, " & _
                         "p.payChequeNumber, p.payChequeDate, p.payBankName , p.payAmount  " & _
                         "FROM (((Payment as p  Left Join Customer as cus on p.cusID= cus.cusID) " & _
                         " LEFT JOIN BillHeaderNonStock as bh on p.bihId = bh.nbihId) " & _
                         " LEFT JOIN sysChild as c on p.payPaymentType_lstId = c.lstId) " & _
                         " WHERE  p.payBillType = 2 AND p.payIsCleared=0 " & _
                         " AND ( p.PayChequeDate<=" & ClsValueParser.GetdbDate & " OR p.paychequedate IS NULL)" & _
                         " UNION ALL " & _
                         "SELECT p.payID, cus.cusID, bh.bhsID, p.payBillType, cus.cusName, bh.bhsNumber, bh.bhsDate, " & _
                         "c.lstName as Type, " & _
                         " p.payChequeNumber, p.payChequeDate, p.payBankName , p.payAmount  FROM" & _
                         " (((Payment as p Left Join Customer as cus on p.cusID= cus.cusID) " & _
                         " LEFT JOIN BillHeaderService as bh on p.bihId= bh.bhsId) " & _
                         " LEFT JOIN sysChild as c on p.payPaymentType_lstId = c.lstId) " & _
                         "WHERE p.payIsCleared=0 " & _
                         " AND p.payBillType = 3 " & _
                         " AND ( p.PayChequeDate<=" & ClsValueParser.GetdbDate & " OR p.paychequedate IS NULL)" & _
                         " ORDER BY p.payChequeDate"
            ' Rebinding replaces the grid's contents, so callers run wp_AddTblStyles right after
            ' this to re-apply the hidden columns and the headers.
            grdUnclearedCheques.DataSource = clsDataStore.Access.FillStatement(ls_SQLString)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ls_SQLString = Nothing
        End Try
    End Sub
    Private Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
        Dim ls_SQLString As String
        Dim ltable As New DataTable
        Try
            ' wl_CusID comes from the last row click; the name is shown so the user can see which
            ' customer's cheque is selected.
            ls_SQLString = "SELECT  cusName FROM Customer Where CusID =" & wl_CusID
            lblDisplay.Text = clsDataStore.Access.GetSingleValue(ls_SQLString)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub
#End Region

#Region "Form Events"
    Private Sub frmUnclearedCheques_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Icon = My.Resources.GalbetiaLogo

            ' On a laptop the clear button is always disabled, whatever the rights; otherwise the
            ' rights check decides.
            If ModLogin.bg_Laptop = False Then
                wp_CheckRightsOnLoad()
            ElseIf ModLogin.bg_Laptop = True Then
                btnCleared.Enabled = False
            End If
            ' The fill must come first, because wp_AddTblStyles addresses columns 0 to 11 by
            ' position and those exist only after binding.
            wp_Fill()
            wp_AddTblStyles()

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
    Private Sub grdUnclearedCheques_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdUnclearedCheques.CellClick
        Try
            ' The values are read from CurrentRow by column name. A null cell, for example a
            ' payment with no matching bill, fails the conversion to Long or Double and goes to
            ' the Catch. Fields assigned before that cell keep their new values.
            If grdUnclearedCheques.RowCount > 0 Then
                wl_PayID = grdUnclearedCheques.Item("payID", grdUnclearedCheques.CurrentRow.Index).Value
                wl_BillID = grdUnclearedCheques.Item("bihID", grdUnclearedCheques.CurrentRow.Index).Value
                wl_BillType = grdUnclearedCheques.Item("payBillType", grdUnclearedCheques.CurrentRow.Index).Value
                wl_CusID = grdUnclearedCheques.Item("cusID", grdUnclearedCheques.CurrentRow.Index).Value
                wd_Amount = grdUnclearedCheques.Item("payAmount", grdUnclearedCheques.CurrentRow.Index).Value
                wp_Retrieve()
            End If
        Catch ex As Exception
            ' Resetting the bill id makes btnCleared refuse to clear after a failed row read, even
            ' though some other fields may already have changed.
            wl_BillID = 0
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub
    Private Sub btnCleared_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCleared.Click
        Try
            ' Nothing is cleared until a row click has set a nonzero bill id.
            If wl_BillID <> 0 Then
                wp_ClearPayment()
                wp_Fill()
                wp_AddTblStyles()
                ' Nothing for a Long is 0, so the next clear needs a fresh row click.
                wl_BillID = Nothing
            Else
                MsgBox("Please select a record to update the Payment Details!", MsgBoxStyle.Exclamation, "ORGANiZER")
            End If
            ' The customer name is blanked whether or not a clear took place.
            lblDisplay.Text = ""
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub
    Private Sub frmUnclearedCheques_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            ' Drops the shared ObjectForm reference so it no longer points at this form once it
            ' closes.
            ObjectForm.objfrmUnclearedCheques = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub
#End Region

#Region "General Procedures"
    ''' <summary>
    ''' Styling works by column position, in the SELECT order of wp_Fill. Columns 0 to 3 are the
    ''' payment id, customer id, bill id and bill type; they stay hidden but are still read by
    ''' CellClick. Columns 4 to 11 get a header, a width, read-only cells and left alignment.
    ''' </summary>
    Private Sub wp_AddTblStyles()
        Try

            With grdUnclearedCheques
                .Columns(0).Visible = False
                .Columns(1).Visible = False
                .Columns(2).Visible = False
                .Columns(3).Visible = False
                .Columns(4).HeaderText = "Name"

                .Columns(4).Width = 100
                .Columns(4).Resizable = DataGridViewTriState.True
                .Columns(4).ReadOnly = True
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(5).HeaderText = "Invoice"

                .Columns(5).Width = 50
                .Columns(5).Resizable = DataGridViewTriState.True
                .Columns(5).ReadOnly = True
                .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(6).HeaderText = "Bill Date"

                .Columns(6).Width = 100
                .Columns(6).Resizable = DataGridViewTriState.True
                .Columns(6).ReadOnly = True
                .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(7).HeaderText = "Payment Type"

                .Columns(7).Width = 100
                .Columns(7).Resizable = DataGridViewTriState.True
                .Columns(7).ReadOnly = True
                .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(8).HeaderText = "Cheque No."

                .Columns(8).Width = 100
                .Columns(8).Resizable = DataGridViewTriState.True
                .Columns(8).ReadOnly = True
                .Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(9).HeaderText = "Cheque Date"

                .Columns(9).Width = 100
                .Columns(9).Resizable = DataGridViewTriState.True
                .Columns(9).ReadOnly = True
                .Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(10).HeaderText = "Bank Name"

                .Columns(10).Width = 100
                .Columns(10).Resizable = DataGridViewTriState.True
                .Columns(10).ReadOnly = True
                .Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(11).HeaderText = "Amount"

                .Columns(11).Width = 100
                .Columns(11).Resizable = DataGridViewTriState.True
                .Columns(11).ReadOnly = True
                .Columns(11).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub
    ''' <summary>
    ''' The order is: begin, flag the payment, update the customer total, update the bill header
    ''' total, commit. The helpers rethrow, so a failure in any step rolls back all of the writes.
    ''' The error is shown here and not rethrown, so btnCleared still refills the grid afterwards.
    ''' </summary>
    Private Sub wp_ClearPayment()
        Try
            OAccessTrans.BeginTransaction()
            Dim ls_SQLString As String = "UPDATE Payment SET payIsCleared = 1 " & _
                                          "WHERE payID = " & wl_PayID
            OAccessTrans.UpdateStatement(ls_SQLString)
            wp_UpdateCustomerPayment()
            wp_UpdateHeaderPayment()
            OAccessTrans.CommitTransaction()
        Catch ex As Exception
            OAccessTrans.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub
    ''' <summary>
    ''' Read-add-write inside the transaction: a stored cusBilledAmountPaid of 1200.5 plus wd_Amount
    ''' 300.25 is rounded to two places and written as 1500.75. The invariant culture keeps a '.'
    ''' decimal point in the SQL text whatever the user's locale.
    ''' </summary>
    Private Sub wp_UpdateCustomerPayment()
        Dim ls_SQLString As String
        Dim wd_BilledAmountPaid As Double
        Try
            ls_SQLString = "SELECT cusBilledAmountPaid FROM Customer WHERE cusID = " & wl_CusID
            wd_BilledAmountPaid = CDbl(OAccessTrans.GetSingleValue(ls_SQLString))
            wd_BilledAmountPaid = Math.Round(wd_BilledAmountPaid + wd_Amount, 2)
            ls_SQLString = "UPDATE Customer SET cusBilledAmountPaid = " & wd_BilledAmountPaid.ToString(System.Globalization.CultureInfo.InvariantCulture) & _
                            " WHERE cusID = " & wl_CusID
            OAccessTrans.UpdateStatement(ls_SQLString)

        Catch ex As Exception
            ' Rethrowing lets wp_ClearPayment roll back the payment flag written before this step.
            Throw ex
        Finally
            ls_SQLString = Nothing
            wd_BilledAmountPaid = 0
        End Try
    End Sub
    Private Sub wp_UpdateHeaderPayment()

        Try
            ' The stored bill type chooses which header table gets the amount. The grid query
            ' returns only types 1, 2, 3 and 7. A type not listed would update no header while the
            ' payment and customer changes still commit.
            Select Case wl_BillType
                Case 1
                    wp_UpdateLocalBillPayment()
                Case 2
                    wp_UpdateNonStockBillPayment()
                Case 3
                    wp_UpdateServiceBillPament()
                Case 7
                    wp_UpdateRetailBillPayment()
            End Select

        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Type 1: the same read-add-round-write as the customer update, applied to
    ''' BillHeader.bihAmountPaid for the selected bill.
    ''' </summary>
    Private Sub wp_UpdateLocalBillPayment()
        Dim ls_SQLString As String
        Dim wd_AmountPaid As Double
        Try
            ls_SQLString = "SELECT bihAmountPaid FROM BillHeader WHERE bihID = " & wl_BillID
            wd_AmountPaid = CDbl(OAccessTrans.GetSingleValue(ls_SQLString))
            wd_AmountPaid = Math.Round(wd_AmountPaid + wd_Amount, 2)
            ls_SQLString = "UPDATE BillHeader SET bihAmountPaid = " & wd_AmountPaid.ToString(System.Globalization.CultureInfo.InvariantCulture) & _
                            " WHERE bihID = " & wl_BillID
            OAccessTrans.UpdateStatement(ls_SQLString)
        Catch ex As Exception
            Throw ex
        Finally
            wd_AmountPaid = 0
            ls_SQLString = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Type 2: wl_BillID holds the value of the grid's bihID column, which for this bill type came
    ''' from BillHeaderNonStock.nbihID.
    ''' </summary>
    Private Sub wp_UpdateNonStockBillPayment()
        Try
            Dim ls_SQLString As String
            Dim wd_AmountPaid As Double

            ls_SQLString = "SELECT nbihAmountPaid FROM BillHeaderNonStock WHERE nbihID = " & wl_BillID
            wd_AmountPaid = CDbl(OAccessTrans.GetSingleValue(ls_SQLString))
            wd_AmountPaid = Math.Round(wd_AmountPaid + wd_Amount, 2)
            ls_SQLString = "UPDATE BillHeaderNonStock SET nbihAmountPaid = " & wd_AmountPaid.ToString(System.Globalization.CultureInfo.InvariantCulture) & _
                            " WHERE nbihID = " & wl_BillID
            OAccessTrans.UpdateStatement(ls_SQLString)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Type 7: this updates the same BillHeader table and column with the same statements as the
    ''' type 1 method.
    ''' </summary>
    Private Sub wp_UpdateRetailBillPayment()
        Dim ls_SQLString As String
        Dim wd_AmountPaid As Double
        Try
            ls_SQLString = "SELECT bihAmountPaid FROM BillHeader WHERE bihID = " & wl_BillID
            wd_AmountPaid = CDbl(OAccessTrans.GetSingleValue(ls_SQLString))
            wd_AmountPaid = Math.Round(wd_AmountPaid + wd_Amount, 2)
            ls_SQLString = "UPDATE BillHeader SET bihAmountPaid = " & wd_AmountPaid.ToString(System.Globalization.CultureInfo.InvariantCulture) & _
                            " WHERE bihID = " & wl_BillID
            OAccessTrans.UpdateStatement(ls_SQLString)
        Catch ex As Exception
            Throw ex
        Finally
            ls_SQLString = Nothing
            wd_AmountPaid = 0
        End Try
    End Sub
    ''' <summary>
    ''' Type 3: the amount is added to BillHeaderService.bhsAmountPaid, keyed by bhsID, taken from
    ''' the grid's bihID column.
    ''' </summary>
    Private Sub wp_UpdateServiceBillPament()
        Dim ls_SQLString As String
        Dim wd_AmountPaid As Double
        Try
            ls_SQLString = "SELECT bhsAmountPaid FROM BillHeaderService WHERE bhsID = " & wl_BillID
            wd_AmountPaid = CDbl(OAccessTrans.GetSingleValue(ls_SQLString))
            wd_AmountPaid = Math.Round(wd_AmountPaid + wd_Amount, 2)
            ls_SQLString = "UPDATE BillHeaderService SET bhsAmountPaid = " & wd_AmountPaid.ToString(System.Globalization.CultureInfo.InvariantCulture) & _
                            " WHERE bhsID = " & wl_BillID
            OAccessTrans.UpdateStatement(ls_SQLString)
        Catch ex As Exception
            Throw ex
        Finally
            wd_AmountPaid = 0
            ls_SQLString = Nothing
        End Try

    End Sub
    ''' <summary>
    ''' A profile id of -1 skips the check and leaves btnCleared's enabled state unchanged.
    ''' Otherwise either the add right or the edit right for module 26 is enough to enable the
    ''' button.
    ''' </summary>
    Private Sub wp_CheckRightsOnLoad()
        Try
            If ModLogin.log_ProfileID <> -1 Then
                ModLogin.wf_CheckModuleRights(26, wb_Add, wb_Edit)
                If wb_Add = True Or wb_Edit = True Then
                    btnCleared.Enabled = True
                Else
                    btnCleared.Enabled = False
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub
#End Region

End Class
End Namespace
