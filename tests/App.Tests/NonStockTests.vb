Imports System.Reflection

''' <summary>
''' Non - Stock: PO, DC and Bill, run through the forms as the menu opens them. Dialogs shown with
''' ShowDialog are answered by the action queued for their type.
''' </summary>
Public Class NonStockTests
    ''' <summary>
    ''' FIFO queue of dialog type and the action that answers it, filled by OnDialog and emptied by
    ''' AnswerDialog; the Idle handler stays attached only while the queue is non-empty.
    ''' </summary>
    Private ReadOnly wo_Pending As New List(Of KeyValuePair(Of Type, Action(Of Form)))

    Private Sub OnDialog(Of T As Form)(ByVal Act As Action(Of T))
        ' Attaches only when the queue goes from empty to non-empty, so the handler is never
        ' attached twice; AnswerDialog detaches it once the queue empties.
        If wo_Pending.Count = 0 Then AddHandler Application.Idle, AddressOf AnswerDialog
        ' Wraps the typed action in one that casts the form back to T, so a single list can hold
        ' answers for different dialog types.
        wo_Pending.Add(New KeyValuePair(Of Type, Action(Of Form))(GetType(T), Sub(f) Act(CType(f, T))))
    End Sub

    Private Sub AnswerDialog(ByVal sender As Object, ByVal e As EventArgs)
        ' Idle fires inside the modal loop of ShowDialog, so a waiting dialog is visible here.
        ' Only the head of the queue is matched, so answers must be queued in the order the
        ' dialogs appear.
        Dim lo_Form As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) wo_Pending.Count > 0 AndAlso f.Visible AndAlso f.GetType() Is wo_Pending(0).Key)
        If lo_Form Is Nothing Then Exit Sub
        Dim lo_Act = wo_Pending(0).Value
        ' The entry is removed, and the handler detached if the queue is now empty, before acting.
        ' An action that opens a nested dialog raises Idle again, and it must then match the next
        ' entry, not this one.
        wo_Pending.RemoveAt(0)
        If wo_Pending.Count = 0 Then RemoveHandler Application.Idle, AddressOf AnswerDialog
        lo_Act(lo_Form)
    End Sub

    ''' <summary>
    ''' Prints through the given toolbar button and returns the text of the report viewer.
    ''' </summary>
    Private Function PrintText(ByVal Button As ToolStripButton) As String
        ' Captured by the answer below; it stays Nothing if no viewer dialog ever appears.
        Dim ls_Text As String = Nothing
        ' Queued before the click because the viewer is shown modally inside PerformClick. Closing
        ' it ends the modal loop so the click returns; each print here is expected through this
        ' one viewer form type.
        OnDialog(Of frmReportLB_PO)(Sub(r)
                                        ls_Text = r.rptViewer.Text
                                        r.Close()
                                    End Sub)
        Button.PerformClick()
        Application.DoEvents()
        Return ls_Text
    End Function

    ''' <summary>
    ''' A fresh database with a customer, two products and a tax, behind the main window shown as
    ''' the program shows it (its children load only then).
    ''' </summary>
    Private Sub Start()
        FreshDatabase()
        ' The main window is shared between tests, so children left open by an earlier test are
        ' closed first.
        For Each lo_Child In ow_Main.MdiChildren
            lo_Child.Close()
        Next
        ' Customer 'Ravi Traders' gives the billing address, MG Road; the rates 100 and 250 and
        ' the 18% added VAT give the amounts the tests check.
        clsDataStore.Access.InsertStatement("INSERT INTO Customer (cusName, cusAddress, CusIsActive) VALUES ('Ravi Traders', 'MG Road', 1)")
        clsDataStore.Access.InsertStatement("INSERT INTO ProductNonStock (nproName, nproRate, nproIsActive) VALUES ('Copper pipe', 100, 1)")
        clsDataStore.Access.InsertStatement("INSERT INTO ProductNonStock (nproName, nproRate, nproIsActive) VALUES ('Gas refill', 250, 1)")
        clsDataStore.Access.InsertStatement("INSERT INTO Tax (taxName, taxPercentage, taxAddDeduct, taxIsActive) VALUES ('VAT', 18, 1, 1)")
    End Sub

    ''' <summary>
    ''' A PO for the customer: 5 x Copper pipe at 100 and 2 x Gas refill at 250.
    ''' </summary>
    Private Function MakePO() As frmNonStock_PO
        ow_Main.tsmiNSPPO.PerformClick()
        Application.DoEvents()
        Dim lo_PO As frmNonStock_PO = objfrmNSPurchaseOrder
        Pick(lo_PO.cboCustomer, 1L)
        ' Each pair is a product id and a quantity: 5 x 100 = 500 plus 2 x 250 = 500, the 1000
        ' checked later.
        For Each lo_Line In {({1L, "5"}), ({2L, "2"})}
            ' Queued before btnAdd opens the product dialog modally. The For Each variable is new
            ' on each pass, and the action runs during that pass's click.
            OnDialog(Of frmNSPOProductNonStock)(Sub(d)
                                                    Pick(d.cboNonStockProduct, lo_Line(0))
                                                    d.txtQuantity.Text = lo_Line(1)
                                                    d.tsbSave.PerformClick()
                                                End Sub)
            lo_PO.btnAdd.PerformClick()
        Next
        lo_PO.tsbSave.PerformClick()
        Application.DoEvents()
        Return lo_PO
    End Function

    ''' <summary>
    ''' A DC of the PO that delivers 2 of the 5 pipes only.
    ''' </summary>
    Private Function MakeDC() As frmNonStock_DC
        ow_Main.tsmiNSPDC.PerformClick()
        Application.DoEvents()
        Dim lo_DC As frmNonStock_DC = objfrmNSDeliveryChallan
        Pick(lo_DC.cboPONumber, 1L)
        OnDialog(Of frmNSQtyDelivered)(Sub(d)
                                           d.txtDeliveredQty.Text = "2"
                                           d.tsbSave.PerformClick()
                                       End Sub)
        ' Clicking the first detail row, the 5 Copper pipes, opens the queued quantity dialog.
        ' Delivering 2 leaves 3 open.
        ClickRow(lo_DC.grdNSDCdetails, 0)
        lo_DC.tsbSave.PerformClick()
        Application.DoEvents()
        Return lo_DC
    End Function

    ''' <summary>
    ''' A bill of the DC: the rate confirmed, VAT 18% and one term.
    ''' </summary>
    Private Function MakeBill() As frmNonStock_Bill
        ow_Main.tsmiNSPBill.PerformClick()
        Application.DoEvents()
        Dim lo_Bill As frmNonStock_Bill = objfrmNSBill
        Pick(lo_Bill.cboDCNumber, 1L)
        ' The rate dialog is queued before the row click that opens it; the bill line is 2
        ' delivered pipes x 100 = 200.
        OnDialog(Of frmNSConfirmRate)(Sub(d) d.tsbSave.PerformClick())
        ClickRow(lo_Bill.grdNSBDetails, 0)
        ' Picks tax id 1, VAT 18%, saves and closes: 200 x 18% = 36 tax, so 236 is billed.
        OnDialog(Of frmNSTaxDetails)(Sub(d)
                                         Pick(d.cboTax, 1L)
                                         d.tsbSave.PerformClick()
                                         d.tsbClose.PerformClick()
                                     End Sub)
        lo_Bill.btnTax.PerformClick()
        OnDialog(Of frmNSTermsandConditions)(Sub(d)
                                                 d.txtTermsandConditions.Text = "Payment within 30 days"
                                                 d.tsbSave.PerformClick()
                                                 d.tsbClose.PerformClick()
                                             End Sub)
        lo_Bill.btnTermsAndCondition.PerformClick()
        lo_Bill.tsbSave.PerformClick()
        Application.DoEvents()
        Return lo_Bill
    End Function

    <Fact>
    Public Sub APurchaseOrderWithTwoLinesIsNumberedFromLastNoAndPrinted()
        Start()
        Dim lo_PO = MakePO()
        Assert.Contains("New PO No. 1", Messages)
        ' The LastNo row of type 8 counts POs; after the first one it holds 1.
        Assert.Equal(1L, Scalar("SELECT lnoLastNumber FROM LastNo WHERE lnoType_lstID = 8"))
        Assert.Equal(1000.0, Scalar("SELECT SUM(npodAmount) FROM poDetailNonStock WHERE npohID = 1"))
        Assert.Equal("MG Road", Scalar("SELECT npohBillingAddress FROM poHeaderNonStock"))
        ' Selecting the header row loads its two lines and their total into the form.
        ClickRow(lo_PO.grdNSPPOHeader, 0)
        Assert.Equal(2, lo_PO.grdNSPPODetails.RowCount)
        Assert.Equal("1000", lo_PO.txtTotalAmount.Text)
        ' The viewer text must carry the record selection for PO 1.
        Assert.Contains("{NSPO_Header.npohID} = 1", PrintText(lo_PO.tsbPrint))
        lo_PO.Close()
    End Sub

    <Fact>
    Public Sub ADeliveryChallanDeliversPartOfThePOAndIsPrinted()
        Start()
        MakePO().Close()
        Dim lo_DC = MakeDC()
        Assert.Contains("New DC No. 1", Messages)
        ' Only the pipe line took the delivered 2; the gas line stays at 0.
        Assert.Equal(2L, Scalar("SELECT npodQtyDelivered FROM poDetailNonStock WHERE nproID = 1"))
        Assert.Equal(0L, Scalar("SELECT npodQtyDelivered FROM poDetailNonStock WHERE nproID = 2"))
        Assert.Equal(1L, Scalar("SELECT COUNT(*) FROM dcDetailNonStock"))
        ' the PO still has open lines, so it stays on the list of the next DC
        Assert.Equal(1, lo_DC.cboPONumber.Items.Count)
        ClickRow(lo_DC.grdNSDCHeader, 0)
        Assert.Contains("{NS_DC.ndchID} = 1", PrintText(lo_DC.tsbPrint))
        lo_DC.Close()
    End Sub

    <Fact>
    Public Sub ADeletedDCGivesBackOnlyItsOwnQuantityAndAFailedDeleteChangesNothing()
        Start()
        MakePO().Close()
        MakeDC()
        Dim lo_DC = MakeDC()
        ' Two DCs of 2 pipes each bring the delivered quantity to 4.
        Assert.Equal(4L, Scalar("SELECT npodQtyDelivered FROM poDetailNonStock WHERE nproID = 1"))
        ' Aborting every detail delete makes the DC delete fail partway.
        clsDataStore.Access.UpdateStatement("CREATE TRIGGER NoDelete BEFORE DELETE ON dcDetailNonStock BEGIN SELECT RAISE(ABORT, 'disk full'); END")
        Answer = DialogResult.Yes
        ClickRow(lo_DC.grdNSDCHeader, 0)
        lo_DC.tsbDelete.PerformClick()
        Application.DoEvents()
        Assert.Contains(Messages, Function(m) m.Contains("disk full"))

        clsDataStore.Access.UpdateStatement("DROP TRIGGER NoDelete")
        ' The failed delete must leave the delivered quantity at 4.
        Assert.Equal(4L, Scalar("SELECT npodQtyDelivered FROM poDetailNonStock WHERE nproID = 1"))
        ' The same header row is still selected, so the same DC is deleted again.
        lo_DC.tsbDelete.PerformClick()
        Application.DoEvents()
        Assert.Equal(1L, Scalar("SELECT COUNT(*) FROM dcHeaderNonStock"))
        ' One header remains and the quantity drops from 4 to 2: only the deleted DC's 2 were
        ' given back.
        Assert.Equal(2L, Scalar("SELECT npodQtyDelivered FROM poDetailNonStock WHERE nproID = 1"))
        lo_DC.Close()
    End Sub

    <Fact>
    Public Sub ABillOfTheDCCarriesTaxAndTermsAndIsPrinted()
        Start()
        MakePO().Close()
        MakeDC().Close()
        Dim lo_Bill = MakeBill()
        Assert.Contains("Non - Stock Bill No. 1", Messages)
        Assert.Equal(200.0, Scalar("SELECT nbihGrossAmount FROM BillHeaderNonStock"))
        Assert.Equal(36.0, Scalar("SELECT nbihTax FROM BillHeaderNonStock"))
        Assert.Equal(236.0, Scalar("SELECT nbihAmountBilled FROM BillHeaderNonStock"))
        Assert.Equal("Payment within 30 days", Scalar("SELECT btcnDescription FROM BillTermsNonStock WHERE nbihID = 1"))
        ' The customer's billed amount rises by the billed 236.
        Assert.Equal(236.0, Scalar("SELECT cusBilledAmount FROM Customer"))
        ClickRow(lo_Bill.grdNSBillHeader, 0)
        ' The button text shows the count of stored terms.
        Assert.Equal("Terms and Conditions (1)", lo_Bill.btnTermsAndCondition.Text)
        Assert.Contains("{BillHeaderNonStock.nbihId} = 1", PrintText(lo_Bill.tsbPrint))
        lo_Bill.Close()
    End Sub

    <Fact>
    Public Sub ABillWhoseSaveFailsStaysOnTheFormAndIsSavedWholeNextTime()
        Start()
        MakePO().Close()
        MakeDC().Close()
        ' Failing the terms insert makes the bill save fail after its header and lines have been
        ' written.
        clsDataStore.Access.UpdateStatement("CREATE TRIGGER NoTerms BEFORE INSERT ON BillTermsNonStock BEGIN SELECT RAISE(ABORT, 'disk full'); END")
        Dim lo_Bill = MakeBill()
        Assert.Contains(Messages, Function(m) m.Contains("disk full"))
        ' No header is kept, so the earlier writes of the failed save were undone.
        Assert.Equal(0L, Scalar("SELECT COUNT(*) FROM BillHeaderNonStock"))
        ' The form keeps the bill on screen so it can be saved again.
        Assert.Equal("236", lo_Bill.txtBilledAmount.Text)

        clsDataStore.Access.UpdateStatement("DROP TRIGGER NoTerms")
        lo_Bill.tsbSave.PerformClick()
        Application.DoEvents()
        Assert.Equal(1L, Scalar("SELECT COUNT(*) FROM BillHeaderNonStock"))
        Assert.Equal(236.0, Scalar("SELECT nbihAmountBilled FROM BillHeaderNonStock"))
        ' A single detail line shows the retry did not repeat lines.
        Assert.Equal(1L, Scalar("SELECT COUNT(*) FROM BillDetailsNonStock WHERE nbihID = (SELECT nbihID FROM BillHeaderNonStock)"))
        Assert.Equal(236.0, Scalar("SELECT cusBilledAmount FROM Customer"))
        lo_Bill.Close()
    End Sub

    <Fact>
    Public Sub ABilledDCCannotBeCancelledUntilItsBillIsAndCancelsBackToThePO()
        Start()
        MakePO().Close()
        Dim lo_DC = MakeDC()
        Dim lo_Bill = MakeBill()

        ClickRow(lo_DC.grdNSDCHeader, 0)
        lo_DC.tsbnoncanceldc.PerformClick()
        Application.DoEvents()
        ' A DC with a bill cannot be cancelled until that bill is cancelled.
        Assert.Contains("Bill already generated for the selected DC." & vbNewLine & "Please Cancel the Bill.", Messages)

        ClickRow(lo_Bill.grdNSBillHeader, 0)
        OnDialog(Of frmCancelNSBill)(Sub(d)
                                         d.txtCancelRemarks.Text = "Wrong rate"
                                         d.tsbSave.PerformClick()
                                     End Sub)
        lo_Bill.tsbnonbill.PerformClick()
        Application.DoEvents()
        Assert.Equal("Wrong rate", Scalar("SELECT nbihCancelledReason FROM BillHeaderNonStock"))
        ' Cancelling the bill takes its 236 back off the customer and unlinks the DC lines from
        ' it.
        Assert.Equal(0.0, Scalar("SELECT cusBilledAmount FROM Customer"))
        Assert.Equal(0L, Scalar("SELECT nBidID FROM dcDetailNonStock"))

        ClickRow(lo_DC.grdNSDCHeader, 0)
        OnDialog(Of frmCancelNSDC)(Sub(d)
                                       d.txtCancelRemarks.Text = "Returned"
                                       d.tsbSave.PerformClick()
                                   End Sub)
        lo_DC.tsbnoncanceldc.PerformClick()
        Application.DoEvents()
        Assert.Equal("Returned", Scalar("SELECT ndchCancelledReason FROM dcHeaderNonStock"))
        ' Cancelling the DC returns its 2 delivered pipes, bringing the PO line back to 0.
        Assert.Equal(0L, Scalar("SELECT npodQtyDelivered FROM poDetailNonStock WHERE nproID = 1"))
        Assert.True(lo_DC.lblCancelTitle.Visible)
        lo_Bill.Close()
        lo_DC.Close()
    End Sub

    <Fact>
    Public Sub TheFreeTrialRefusesAnEleventhPOAndAPOWithoutLinesIsNotSaved()
        Start()
        ow_Main.tsmiNSPPO.PerformClick()
        Application.DoEvents()
        Dim lo_PO As frmNonStock_PO = objfrmNSPurchaseOrder
        Pick(lo_PO.cboCustomer, 1L)
        lo_PO.tsbSave.PerformClick()
        ' A PO with no lines is refused with the error on the detail grid, and nothing is written.
        Assert.Equal("Please enter the Products whose Order needs to be placed", lo_PO.epNSPO.GetError(lo_PO.grdNSPPODetails))
        Assert.Equal(0L, Scalar("SELECT COUNT(*) FROM poHeaderNonStock"))

        For li_No = 1 To 10
            ' Ten existing PO headers with billing type 2 bring the count to the trial limit.
            clsDataStore.Access.InsertStatement("INSERT INTO poHeaderNonStock (npohNumber, npohBillingType_lstID) VALUES (" & li_No & ", 2)")
        Next
        lo_PO.tsbSave.PerformClick()
        Application.DoEvents()
        Assert.Contains(Messages, Function(m) m.StartsWith("You have reached the maximum limit of 10 trial entries."))
        ' The eleventh PO is refused, so the count stays at 10.
        Assert.Equal(10L, Scalar("SELECT COUNT(*) FROM poHeaderNonStock"))
        lo_PO.Close()
    End Sub
End Class
