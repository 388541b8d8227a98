''' <summary>
''' Drives the customer and parent payment screens from the main window's menu against freshly
''' seeded data, then checks the stored paid amounts and what the grids show. OpenCustomerPayment
''' seeds one customer owing 1000 on a single service bill, opens the screen and selects that
''' customer and bill. Pay then fills and saves the payment details dialog for the selected bill. On
''' the cheque path the test goes on to the uncleared cheques screen, where clearing the cheque is
''' what moves its amount into the paid totals. The parent payment test types its values straight
''' into its own form, with no dialog.
''' </summary>
Public Class PaymentsTests

    ' A customer who owes 1000 on a service bill, and the payment modes Cash (101) and Cheque (102).
    Private Shared Function OpenCustomerPayment() As frmCustomerPayment
        FreshDatabase()
        clsDataStore.Access.InsertStatement("INSERT INTO Customer (cusID, cusName, cusBilledAmount, cusBilledAmountPaid, CusIsActive) VALUES (1, 'Ravi Traders', 1000, 0, 1)")
        ' The bill is dated today and owes its full 1000 to customer 1, the same as the customer's
        ' billed amount, so the bill and the customer paid totals can be checked side by side.
        clsDataStore.Access.InsertStatement("INSERT INTO BillHeaderService (bhsID, bhsNumber, bhsDate, cusID, depID, YearID, bhsAmountBilled, bhsAmountPaid) VALUES (1, 1, '" & Format(Today, "yyyy/MM/dd") & "', 1, 100, 6, 1000, 0)")
        clsDataStore.Access.InsertStatement("INSERT INTO sysChild (lstID, pstID, lstName, lstIsActive) VALUES (101, 23, 'Cash', 1)")
        clsDataStore.Access.InsertStatement("INSERT INTO sysChild (lstID, pstID, lstName, lstIsActive) VALUES (102, 23, 'Cheque', 1)")
        ow_Main.tsmiCustomerPayment.PerformClick()
        Application.DoEvents()
        Dim lo_Form As frmCustomerPayment = objfrmCustomerPayment
        ' Picks the only customer row and then its only pending bill, so Pay adds its payments to
        ' bill 1.
        ClickRow(lo_Form.grdCustomerList, 0)
        ClickRow(lo_Form.grdPendingPayment, 0)
        Return lo_Form
    End Function

    ' Adds a payment to the picked bill through the details dialog; a refused one is closed.
    Private Shared Sub Pay(ByVal Form As frmCustomerPayment, ByVal Amount As String, Optional ByVal ChequeNo As String = "")
        ' The handler is set up before the add button is clicked, so it can fill the dialog that
        ' the click opens. An empty ChequeNo makes a cash payment (101) with the cheque date
        ' unchecked, while any other value makes a cheque payment (102) dated yesterday.
        OnDialog(Of frmPaymentDetails)(Sub(d)
                                           d.cboPaymentType.SelectedValue = If(ChequeNo = "", 101L, 102L)
                                           d.txtChequeNo.Text = ChequeNo
                                           d.dtpChequeDate.Checked = (ChequeNo <> "")
                                           d.dtpChequeDate.Value = Today.AddDays(-1)
                                           d.txtAmount.Text = Amount
                                           d.tsbSave.PerformClick()
                                           ' A refused save leaves the dialog open, and closing it
                                           ' here lets the test carry on.
                                           If d.Visible Then d.Close()
                                       End Sub)
        Form.btnAddPayment.PerformClick()
        Application.DoEvents()
    End Sub

    <Fact>
    Public Sub ACashPaymentLowersTheBalanceAndAChequeDoesSoWhenCleared()
        Dim lo_Form As frmCustomerPayment = OpenCustomerPayment()
        ' Cash counts at once, so 400 of the 1000 is paid on both the bill and the customer.
        Pay(lo_Form, "400")
        Assert.Equal(400.0, CDbl(Scalar("SELECT bhsAmountPaid FROM BillHeaderService WHERE bhsID = 1")))
        Assert.Equal(400.0, CDbl(Scalar("SELECT cusBilledAmountPaid FROM Customer WHERE cusID = 1")))

        ' The bill is picked again before the second payment, with 600 still owing.
        ClickRow(lo_Form.grdPendingPayment, 0)
        Pay(lo_Form, "500", "123456")
        ' Both payments are stored against bill 1, yet the bill still shows only 400 paid, so the
        ' 500 cheque is held back until it is cleared.
        Assert.Equal(2L, CLng(Scalar("SELECT COUNT(*) FROM Payment WHERE bihID = 1 AND payBillType = 3")))
        Assert.Equal(400.0, CDbl(Scalar("SELECT bhsAmountPaid FROM BillHeaderService WHERE bhsID = 1")))
        lo_Form.Close()

        ow_Main.tsmiUnclearedCheques.PerformClick()
        Application.DoEvents()
        Dim lo_Uncleared As frmUnclearedCheques = objfrmUnclearedCheques
        Assert.Equal(1, lo_Uncleared.grdUnclearedCheques.Rows.Count)
        Assert.Equal("123456", lo_Uncleared.grdUnclearedCheques.Rows(0).Cells("payChequeNumber").Value)
        ClickRow(lo_Uncleared.grdUnclearedCheques, 0)
        lo_Uncleared.btnCleared.PerformClick()
        Application.DoEvents()
        ' Clearing the cheque empties the uncleared list and adds its 500, giving 400 + 500 = 900
        ' on the bill and on the customer.
        Assert.Equal(0, lo_Uncleared.grdUnclearedCheques.Rows.Count)
        Assert.Equal(900.0, CDbl(Scalar("SELECT bhsAmountPaid FROM BillHeaderService WHERE bhsID = 1")))
        Assert.Equal(900.0, CDbl(Scalar("SELECT cusBilledAmountPaid FROM Customer WHERE cusID = 1")))
        lo_Uncleared.Close()
    End Sub

    <Fact>
    Public Sub APaymentAboveTheBalanceOrWithoutAmountIsRefused()
        Dim lo_Form As frmCustomerPayment = OpenCustomerPayment()
        ' 1000.01 is one hundredth over the 1000.00 balance, so it is refused with a message that
        ' quotes the balance to two decimals.
        Pay(lo_Form, "1000.01")
        Assert.Contains("Amount cannot be more than the Balance Amount 1000.00", Messages)
        Pay(lo_Form, "")
        Assert.Contains("Please enter the Amount", Messages)
        ' Neither refused attempt writes a Payment row or changes the bill's paid amount.
        Assert.Equal(0L, CLng(Scalar("SELECT COUNT(*) FROM Payment")))
        Assert.Equal(0.0, CDbl(Scalar("SELECT bhsAmountPaid FROM BillHeaderService WHERE bhsID = 1")))
        lo_Form.Close()
    End Sub

    <Fact>
    Public Sub AParentPaymentIsRecordedAgainstAnOrderAndFoundAgain()
        FreshDatabase()
        clsDataStore.Access.InsertStatement("INSERT INTO ParentCompany (pcoID, pcoName, pcoBilledAmount, pcoBilledAmountPaid, pcoIsActive) VALUES (1, 'Cool Air Ltd', 2000, 0, 1)")
        clsDataStore.Access.InsertStatement("INSERT INTO OrderHeader (orhID, orhNumber, orhDate, pcoID, depID, YearID, orhBillingType_lstID, orhAmountBilled, orhAmountPaid) VALUES (1, 1, '" & Format(Today, "yyyy/MM/dd") & "', 1, 100, 6, 2, 2000, 0)")
        clsDataStore.Access.InsertStatement("INSERT INTO sysChild (lstID, pstID, lstName, lstIsActive) VALUES (102, 23, 'Cheque', 1)")
        ow_Main.tsmiParentPayment.PerformClick()
        Application.DoEvents()
        Dim lo_Form As frmParentPayment = objfrmParentPayment
        ClickRow(lo_Form.grdParentCompany, 0)
        ClickRow(lo_Form.grdOrders, 0)
        ' On the parent form the payment mode, cheque number and amount are entered directly, and
        ' Cheque (102) is the only mode seeded for this test.
        lo_Form.cboPaymentType.SelectedValue = 102L
        lo_Form.txtChequeNo.Text = "778899"

        ' 2500 is more than the order's 2000 balance, so nothing is saved and the same form is
        ' used again for a valid amount.
        lo_Form.txtAmount.Text = "2500"
        lo_Form.btnAddPayment.PerformClick()
        Assert.Contains("Amount cannot be more than the Balance Amount 2000.00", Messages)
        Assert.Equal(0L, CLng(Scalar("SELECT COUNT(*) FROM ParentPayment")))

        lo_Form.txtAmount.Text = "750"
        lo_Form.btnAddPayment.PerformClick()
        Application.DoEvents()
        ' This cheque counts straight away: 750 is paid on the order and on the company, and the
        ' order row's balance drops to 2000 - 750 = 1250.
        Assert.Equal(750.0, CDbl(Scalar("SELECT orhAmountPaid FROM OrderHeader WHERE orhID = 1")))
        Assert.Equal(750.0, CDbl(Scalar("SELECT pcoBilledAmountPaid FROM ParentCompany WHERE pcoID = 1")))
        Assert.Equal(1, lo_Form.grdPaymentDetails.Rows.Count)
        Assert.Equal("778899", lo_Form.grdPaymentDetails.Rows(0).Cells("ChequeNo").Value)
        Assert.Equal(1250.0, CDbl(lo_Form.grdOrders.Rows(0).Cells("Balance").Value))
        lo_Form.Close()
    End Sub
End Class
