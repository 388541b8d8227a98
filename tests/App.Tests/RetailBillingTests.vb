''' <summary>
''' Walks the retail chain of purchase order, delivery challan, bill and installation through its
''' forms, then checks cancelling, the trial limit, tax totals and the export and import of terms.
''' Stock and Fresh give each test a new database with no child forms open, and Sql passes any
''' statement to the data store's insert call. Each dialog is answered by a handler given to
''' OnDialog before the button that opens it is clicked. Report uses the same pattern to read a
''' print viewer's selection text. In the first test each step builds on the last, since the DC is
''' raised on PO 1 and the bill on DC 1.
''' </summary>
Public Class RetailBillingTests

    ''' <summary>A customer, a product with two units in stock, a non-stock product and a tax.</summary>
    Private Shared Sub Stock()
        ' The tests pick the customer, product, non-stock product and tax as ID 1 and treat SN-1
        ' as srnID 1, so the order of these inserts matters.
        Fresh()
        Sql("INSERT INTO Customer (cusName, cusAddress, cusTelephone, cusIsActive) VALUES ('Asha Rao', '12 Hill Road', '555-0101', True)")
        Sql("INSERT INTO Product (proName, proStreetPrice, proGenerateCard, proIsActive) VALUES ('Split AC', 30000, True, True)")
        ' As Stock Maintenance receives them.
        Sql("INSERT INTO SerialNo (proID, srnSerialNumber, srnRemarks) VALUES (1, 'SN-1', '')")
        Sql("INSERT INTO SerialNo (proID, srnSerialNumber, srnRemarks) VALUES (1, 'SN-2', '')")
        Sql("INSERT INTO ProductNonStock (nproName, nproRate, nproIsActive) VALUES ('Copper pipe', 225, True)")
        Sql("INSERT INTO Tax (taxName, taxPercentage, taxAddDeduct, taxIsActive) VALUES ('VAT', 12.5, True, True)")
    End Sub

    ''' <summary>A new database, and no form left open by an earlier test.</summary>
    Private Shared Sub Fresh()
        FreshDatabase()
        For Each lo_Form As Form In ow_Main.MdiChildren
            lo_Form.Close()
        Next
    End Sub

    Private Shared Sub Sql(ByVal Text As String)
        clsDataStore.Access.InsertStatement(Text)
    End Sub

    ''' <summary>
    ''' Sets up a handler for the report dialog before clicking Print, copies the viewer's text and
    ''' closes the dialog; if no report dialog appears, the result stays Nothing.
    ''' </summary>
    Private Shared Function Report(ByVal Print As ToolStripButton) As String
        Dim ls_Text As String = Nothing
        OnDialog(Of frmReportLB_PO)(Sub(r)
                                         ls_Text = r.rptViewer.Text
                                         r.Close()
                                     End Sub)
        Print.PerformClick()
        Return ls_Text
    End Function

    <Fact>
    Public Sub APoDcBillWithANonStockLineAndTaxAndAnInstallationRunInSequence()
        Stock()
        ' Purchase order for two units.
        ow_Main.tsmiRBPurchaseOrder.PerformClick()
        Dim lo_PO = objfrmRBPurchaseOrder
        Pick(lo_PO.cboCustomer, 1L)
        ' The line dialog is answered before Add opens it, with product 1 and quantity 2; saving
        ' the PO then reports number 1 and sets the last-number counter to 1.
        OnDialog(Of frmPurchaseOrderDetail)(Sub(d)
                                                 Pick(d.cboProduct, 1L)
                                                 d.txtQuantity.Text = "2"
                                                 d.tsbSave.PerformClick()
                                             End Sub)
        lo_PO.btnAdd.PerformClick()
        lo_PO.tsbSave.PerformClick()
        Assert.Contains("New PO No. 1", Messages)
        Assert.Equal(1L, Scalar("SELECT lnoLastNumber FROM LastNo WHERE lnoType_lstID = 12"))
        ' The print filter names whichever header row is selected, so that row is clicked before
        ' Print.
        ClickRow(lo_PO.grdRBPOHeader, 0)
        Assert.Contains("{LBPO_Header.pohID} = 1", Report(lo_PO.tsbPrint))

        ' Delivery challan of one unit, SN-1; a card number is given to it.
        ow_Main.tsmiRBDeliveryChallan.PerformClick()
        Dim lo_DC = objfrmRBDeliveryChallan
        ' Picking PO 1 fills two detail rows, and the serial dialog then takes its first listed
        ' serial, SN-1, for the clicked line.
        Pick(lo_DC.cboPONumber, 1L)
        Assert.Equal(2, lo_DC.grdRBDCdetails.RowCount)
        OnDialog(Of frmProductSerialNoDetail)(Sub(d)
                                                   ClickRow(d.grdProSerialNoDetails, 0)
                                                   d.tsbSave.PerformClick()
                                               End Sub)
        ClickRow(lo_DC.grdRBDCdetails, 0)
        lo_DC.tsbSave.PerformClick()
        ' Only one of the two units is delivered, and SN-1 is given card number 1.
        Assert.Equal(1L, Scalar("SELECT podQtyDelivered FROM poDetail"))
        Assert.Equal(1L, Scalar("SELECT srnCardNo FROM SerialNo WHERE srnSerialNumber = 'SN-1'"))
        ClickRow(lo_DC.grdRBDCHeader, 0)
        Assert.Contains("{LB_DC.dchID} = 1", Report(lo_DC.tsbPrint))

        ' Bill: the unit at the PO rate, 2 m of pipe at 225 with tax reverse-calculated to 200,
        ' and VAT 12.5% on both.
        ow_Main.tsmiRBBill.PerformClick()
        Dim lo_Bill = objfrmRBBill
        ' Saving the rate dialog keeps the unit at 30000.
        Pick(lo_Bill.cboDCNumber, 1L)
        OnDialog(Of frmConfirmRate)(Sub(d) d.tsbSave.PerformClick())
        ClickRow(lo_Bill.grdRBDetails, 0)
        OnDialog(Of frmRBBillProductNonStock)(Sub(d)
                                                   Pick(d.cboNonStockProduct, 1L)
                                                   d.txtQuantity.Text = "2"
                                                   ' The reverse calculation dialog is nested inside
                                                   ' the non-stock dialog and set up before btnRC opens
                                                   ' it: 225 / 1.125 = 200 a metre, so 2 m come to 400.
                                                   OnDialog(Of frmReverseCalculation)(Sub(r)
                                                                                     r.txtPercentage.Text = "12.5"
                                                                                     r.tsbSave.PerformClick()
                                                                                 End Sub)
                                                   d.btnRC.PerformClick()
                                                   d.tsbSave.PerformClick()
                                               End Sub)
        lo_Bill.utcRB.Tabs("Other").Selected = True
        lo_Bill.btnAddNonStock.PerformClick()
        OnDialog(Of frmRBTaxDetails)(Sub(d)
                                          Pick(d.cboTax, 1L)
                                          d.cboTaxableItem.SelectedIndex = 2
                                          d.tsbSave.PerformClick()
                                      End Sub)
        lo_Bill.btnTax.PerformClick()
        OnDialog(Of frmRBTermsandConditions)(Sub(d)
                                                  d.txtTermsandConditions.Text = "Buyer's risk"
                                                  d.tsbSave.PerformClick()
                                                  d.tsbClose.PerformClick()
                                              End Sub)
        lo_Bill.btnTermsAndCondition.PerformClick()
        lo_Bill.tsbSave.PerformClick()
        Assert.Contains("Bill No.  1", Messages)
        ' Gross is 30000 + 400 = 30400, VAT is 12.5% of 30400 = 3800, and the billed amount is
        ' 30400 + 3800 = 34200, which also becomes the customer's billed amount.
        Assert.Equal(30400.0, Scalar("SELECT bihGrossAmount FROM BillHeader"))
        Assert.Equal(3800.0, Scalar("SELECT bihTax FROM BillHeader"))
        Assert.Equal(34200.0, Scalar("SELECT bihAmountBilled FROM BillHeader"))
        Assert.Equal(400.0, Scalar("SELECT bidoAmount FROM BillDetailsOthers"))
        Assert.Equal("Buyer's risk", Scalar("SELECT btcDescription FROM BillTerms"))
        Assert.Equal(34200.0, Scalar("SELECT cusBilledAmount FROM Customer"))
        ClickRow(lo_Bill.grdRBBillHeader, 0)
        Assert.Contains("{BillHeader.bihId} = 1", Report(lo_Bill.tsbPrint))

        ' Installation: the delivered unit is listed, exported, its report opened, then installed.
        ow_Main.tsmiRBInstallation.PerformClick()
        Dim lo_Inst = objfrmRBInstallation
        ' One row, the single delivered unit.
        Assert.Equal(1, lo_Inst.grdRBInstallation.RowCount)
        ClickRow(lo_Inst.grdRBInstallation, 0)
        lo_Inst.tsbExcel.PerformClick()
        Assert.Contains("SN-1", NewestCsv())
        lo_Inst.tsbPrint.PerformClick()
        ' The installation report opens as its own form rather than through Report, so its text is
        ' read and the form closed here.
        Assert.Contains("{LB_RB_InstallationReport.pohBillingType_lstID} = 7 AND {LB_RB_InstallationReport.srnID} = 1", objfrmRBInstallationReport.crViewer.Text)
        objfrmRBInstallationReport.Close()
        OnDialog(Of frmInstallationDetails)(Sub(d)
                                                 d.txtSerialNo.Text = "SN-1"
                                                 d.tsbSave.PerformClick()
                                             End Sub)
        lo_Inst.btnInstall.PerformClick()
        ' Installing by serial number sets the installed date and removes the unit from the
        ' pending list.
        Assert.False(IsDBNull(Scalar("SELECT srnInstalledDate FROM SerialNo WHERE srnSerialNumber = 'SN-1'")))
        Assert.Equal(0, lo_Inst.grdRBInstallation.RowCount)
    End Sub

    <Fact>
    Public Sub CancellingABillAndThenItsDcGivesBackTheBalanceAndTheStock()
        Stock()
        ' Unit SN-1 delivered on DC 1 and billed on bill 1, as the forms save them.
        Sql("INSERT INTO poHeader (pohNumber, pohDate, cusID, depID, YearID, pohBillingType_lstID, pohBillingName) VALUES (1, '2026/04/10', 1, 100, 6, 7, 'Asha Rao')")
        Sql("INSERT INTO poDetail (pohID, proID, podQty, podQtyDelivered, podRate, podAmount) VALUES (1, 1, 1, 1, 30000, 30000)")
        Sql("INSERT INTO dcHeader (dchNumber, dchDate, pohID, cusID, depID, YearID, dchBillingType_lstID, dchDeliveryName) VALUES (1, '2026/04/10', 1, 1, 100, 6, 7, 'Asha Rao')")
        Sql("INSERT INTO dcDetail (dchID, srnID, proID, podID, bidID) VALUES (1, 1, 1, 1, 1)")
        Sql("UPDATE SerialNo SET cusID = 1, podID = 1, dcdID = 1, bidID = 1, srnCardNo = 1, srnBillingType_lstID = 7, srnDelivedDate = '2026/04/10' WHERE srnID = 1")
        Sql("INSERT INTO ServiceReminder (cusID, srnID, svrDate) VALUES (1, 1, '2026/07/10')")
        Sql("INSERT INTO BillHeader (bihNumber, bihDate, dchID, cusID, depID, YearID, bihBillingType_lstID, bihName, bihGrossAmount, bihAmountBilled) VALUES (1, '2026/04/11', 1, 1, 100, 6, 7, 'Asha Rao', 30000, 30000)")
        Sql("INSERT INTO BillDetails (bihID, dcdID, proID, bidQty, bidRate, bidAmount) VALUES (1, 1, 1, 1, 30000, 30000)")
        Sql("UPDATE Customer SET cusBilledAmount = 30000")

        ' A billed DC and a paid bill cannot be cancelled.
        ow_Main.tsmiRBDeliveryChallan.PerformClick()
        Dim lo_DC = objfrmRBDeliveryChallan
        ClickRow(lo_DC.grdRBDCHeader, 0)
        ' A DC that has a bill is refused, and the bill has to be cancelled first.
        lo_DC.tsbrbcanceldc.PerformClick()
        Assert.Contains("Bill already generated for the selected DC." & vbCrLf & "Please Cancel the Bill.", Messages)
        ow_Main.tsmiRBBill.PerformClick()
        Dim lo_Bill = objfrmRBBill
        ClickRow(lo_Bill.grdRBBillHeader, 0)
        ' A payment against bill 1 blocks cancelling the bill, and it is deleted straight after so
        ' the real cancel can go ahead.
        Sql("INSERT INTO Payment (cusID, bihID, payBillType, payAmount) VALUES (1, 1, 1, 100)")
        lo_Bill.tsbrbcancelbill.PerformClick()
        Assert.Contains("Payment has already done for the selected Bill." & vbCrLf & "Hence, selected Bill cannot be cancelled. ", Messages)
        Sql("DELETE FROM Payment")
        Answer = DialogResult.Yes

        ' The bill: a reason is required; the customer's balance drops and the DC can be billed again.
        Dim ls_Error As String = Nothing
        ' The first save, with no reason, is refused and leaves an error on the remarks box; the
        ' second save, with a reason, goes through.
        OnDialog(Of frmCancelRBBill)(Sub(d)
                                         d.tsbSave.PerformClick()
                                         ls_Error = d.epCancel.GetError(d.txtCancelRemarks)
                                         d.txtCancelRemarks.Text = "Wrong rate"
                                         d.tsbSave.PerformClick()
                                     End Sub)
        lo_Bill.tsbrbcancelbill.PerformClick()
        Assert.Equal("Please enter the Reason for cancelling the Bill", ls_Error)
        Assert.Equal("Wrong rate", Scalar("SELECT bihCancelledReason FROM BillHeader"))
        ' Cancelling takes the bill's 30000 off the customer's billed 30000, leaving 0, and the
        ' two bidID links are checked together as a sum that must be 0.
        Assert.Equal(0.0, Scalar("SELECT cusBilledAmount FROM Customer"))
        Assert.Equal(0L, Scalar("SELECT bidID FROM dcDetail") + Scalar("SELECT bidID FROM SerialNo WHERE srnID = 1"))
        Assert.True(lo_Bill.lblCancelRemarks.Visible)

        ' Then the DC: the unit goes back to stock and the PO line is open again.
        OnDialog(Of frmCancelRBDC)(Sub(d)
                                       d.txtCancelRemarks.Text = "Customer refused"
                                       d.tsbSave.PerformClick()
                                   End Sub)
        lo_DC.tsbrbcanceldc.PerformClick()
        Assert.Equal("Customer refused", Scalar("SELECT dchCancelledReason FROM dcHeader"))
        Assert.True(IsDBNull(Scalar("SELECT srnDelivedDate FROM SerialNo WHERE srnID = 1")))
        Assert.Equal(0L, Scalar("SELECT srnCardNo FROM SerialNo WHERE srnID = 1"))
        Assert.Equal(0L, Scalar("SELECT COUNT(*) FROM ServiceReminder"))
        Assert.Equal(0L, Scalar("SELECT podQtyDelivered FROM poDetail"))
        Assert.True(lo_DC.lblCancelRemarks.Visible)
    End Sub

    <Fact>
    Public Sub TheTrialKeepsToTenPosDcsAndBills()
        Fresh()
        ' Ten of each document already exist, so each of the three saves is refused with the trial
        ' message and the total stays at 3 × 10 = 30.
        For li As Integer = 1 To 10
            Sql("INSERT INTO poHeader (pohNumber, pohBillingType_lstID) VALUES (" & li & ", 7)")
            Sql("INSERT INTO dcHeader (dchNumber, dchBillingType_lstID) VALUES (" & li & ", 7)")
            Sql("INSERT INTO BillHeader (bihNumber, bihBillingType_lstID) VALUES (" & li & ", 7)")
        Next
        ow_Main.tsmiRBPurchaseOrder.PerformClick()
        objfrmRBPurchaseOrder.tsbSave.PerformClick()
        ow_Main.tsmiRBDeliveryChallan.PerformClick()
        objfrmRBDeliveryChallan.tsbSave.PerformClick()
        ow_Main.tsmiRBBill.PerformClick()
        objfrmRBBill.tsbSave.PerformClick()
        Assert.Equal(3, Messages.Where(Function(m) m.StartsWith("You have reached the maximum limit of 10 trial entries.")).Count())
        Assert.Equal(30L, Scalar("SELECT (SELECT COUNT(*) FROM poHeader) + (SELECT COUNT(*) FROM dcHeader) + (SELECT COUNT(*) FROM BillHeader)"))
    End Sub

    <Fact>
    Public Sub ATaxAddedAfterARateChangeStaysInTheTotals()
        Stock()
        ' Two delivered, unbilled units on DC 1 at 30000 each make 60000 of bill lines.
        Sql("INSERT INTO poHeader (pohNumber, pohDate, cusID, depID, YearID, pohBillingType_lstID, pohBillingName) VALUES (1, '2026/04/10', 1, 100, 6, 7, 'Asha Rao')")
        Sql("INSERT INTO poDetail (pohID, proID, podQty, podQtyDelivered, podRate, podAmount) VALUES (1, 1, 2, 2, 30000, 60000)")
        Sql("INSERT INTO dcHeader (dchNumber, dchDate, pohID, cusID, depID, YearID, dchBillingType_lstID, dchDeliveryName, dchDeliveryAddress) VALUES (1, '2026/04/10', 1, 1, 100, 6, 7, 'Asha Rao', '12 Hill Road')")
        Sql("INSERT INTO dcDetail (dchID, srnID, proID, podID, bidID) VALUES (1, 1, 1, 1, 0)")
        Sql("INSERT INTO dcDetail (dchID, srnID, proID, podID, bidID) VALUES (1, 2, 1, 1, 0)")
        ow_Main.tsmiRBBill.PerformClick()
        Dim lo_Bill = objfrmRBBill
        Pick(lo_Bill.cboDCNumber, 1L)
        ' Each rate confirmed drops the taxes so far (kept as deleted rows); VAT is added after each.
        For li As Integer = 0 To 1
            OnDialog(Of frmConfirmRate)(Sub(d) d.tsbSave.PerformClick())
            ClickRow(lo_Bill.grdRBDetails, li)
            OnDialog(Of frmRBTaxDetails)(Sub(d)
                                              Pick(d.cboTax, 1L)
                                              d.cboTaxableItem.SelectedIndex = 0
                                              d.tsbSave.PerformClick()
                                          End Sub)
            lo_Bill.btnTax.PerformClick()
        Next
        ' Opening the non-stock dialog and closing it works the totals out again.
        lo_Bill.utcRB.Tabs("Other").Selected = True
        OnDialog(Of frmRBBillProductNonStock)(Sub(d) d.tsbClose.PerformClick())
        lo_Bill.btnAddNonStock.PerformClick()
        ' 7500 is 12.5% of 60000 counted once rather than once for each VAT added, and the billed
        ' amount is 60000 + 7500 = 67500.
        Assert.Equal("7500", lo_Bill.txtTaxAmount.Text)
        Assert.Equal("67500", lo_Bill.txtBilledAmount.Text)
    End Sub

    <Fact>
    Public Sub TermsExportedAfterADeleteComeBackWholeOnImport()
        Stock()
        ow_Main.tsmiRBBill.PerformClick()
        Dim lo_Bill = objfrmRBBill
        ' The same temp file is used for export and import, and OnFileDialog is called before each
        ' button so that this file is the one chosen.
        Dim ls_File As String = IO.Path.Combine(IO.Path.GetTempPath(), "RBTerms.tac")
        Answer = DialogResult.Yes
        Dim li_Rows As Integer
        OnDialog(Of frmRBTermsandConditions)(Sub(d)
                                                  ' Seventy terms are saved one at a time, and then
                                                  ' the first grid row is deleted before the export.
                                                  For li_No As Integer = 1 To 70
                                                      d.txtTermsandConditions.Text = "Term " & li_No
                                                      d.tsbSave.PerformClick()
                                                  Next
                                                  ClickRow(d.grdLBTermsandConditions, 0)
                                                  d.tsbDelete.PerformClick()
                                                  OnFileDialog(ls_File)
                                                  d.tsbexport.PerformClick()
                                                  OnFileDialog(ls_File)
                                                  d.tsbimport.PerformClick()
                                                  li_Rows = d.grdLBTermsandConditions.RowCount
                                                  d.tsbClose.PerformClick()
                                              End Sub)
        lo_Bill.btnTermsAndCondition.PerformClick()
        Dim ls_Lines = IO.File.ReadAllLines(ls_File)
        ' The exported file has 70 lines. 138 rows after the import is 69 × 2, the 69 terms left
        ' after deleting one of the 70 counted twice.
        Assert.Equal(70, ls_Lines.Length)
        Assert.Equal("Term 2", ls_Lines(1))
        Assert.Equal(138, li_Rows)
        lo_Bill.Close()
    End Sub
End Class
