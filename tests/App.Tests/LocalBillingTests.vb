''' <summary>
''' Drives the local billing chain through its forms (purchase order, delivery challan, bill and
''' installation) and checks numbering, totals, stock movement, the cancel order, the trial limit
''' and the terms file against the database. The tests build on one another through helpers: NewPO
''' fills an order, NewDC saves it and delivers units against it, and NewBill turns that challan
''' into a bill with a worked-back rate, a non-stock line, a tax and a term. Each modal dialog is
''' answered by a handler that OnDialog queues before the click that opens it. The handler runs on
''' Application.Idle while the dialog waits, and every dialog answered is kept so Dispose can free
''' it after the test.
''' </summary>
Public Class LocalBillingTests
    Implements IDisposable

    ' The dialogs answered. The program leaves its closed dialogs undisposed, and Mono's finalizer
    ' fails on owned forms at unload.
    Private ReadOnly wo_Dialogs As New List(Of Form)

    ''' <summary>
    ''' xUnit makes a new instance of the class for each test and disposes it afterwards. So the
    ''' dialogs answered in one test are disposed when that test ends.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each lo_Form As Form In wo_Dialogs
            lo_Form.Dispose()
        Next
    End Sub

    ' A customer, two products (the first makes service cards), two units of each in stock, a tax
    ' and a non-stock product.
    Private Sub wp_Seed()
        FreshDatabase()
        ' Explicit IDs fix the numbers the tests pick by: customer 1, products 1 and 2, tax 1 and
        ' non-stock product 1. Only product 1 has proGenerateCard set, and each multi-row VALUES
        ' list inserts several rows in one statement.
        For Each ls_SQL As String In {"INSERT INTO Customer(cusID,cusName,cusAddress,cusTelephone,CusIsActive) VALUES(1,'Asha Rao','12 Hill Road','555',1)",
                "INSERT INTO Product(proID,proName,proStreetPrice,proGenerateCard,proIsActive) VALUES(1,'Split AC',30000,1,1),(2,'Window AC',20000,0,1)",
                "INSERT INTO SerialNo(proID,srnSerialNumber) VALUES(1,'S-101'),(1,'S-102'),(2,'W-201'),(2,'W-202')",
                "INSERT INTO Tax(taxID,taxName,taxPercentage,taxAddDeduct,taxIsActive) VALUES(1,'VAT',12.5,1,1)",
                "INSERT INTO ProductNonStock(nproID,nproName,nproDescription,nproRate,nproIsActive) VALUES(1,'Copper pipe','per metre',250,1)"}
            clsDataStore.Access.InsertStatement(ls_SQL)
        Next
    End Sub

    ' Runs Act on the next dialog of type T once it shows (from the idle loop of its modal wait).
    Private Sub OnDialog(Of T As Form)(ByVal Act As Action(Of T))
        ' The handler is first set to Nothing so the lambda can refer to itself when it removes
        ' itself from Application.Idle.
        Dim lo_Handler As EventHandler = Nothing
        lo_Handler = Sub(s, e)
                         ' Only a visible form of type T counts, so a closed but still undisposed
                         ' dialog of the same type is passed over.
                         Dim lo_Form As T = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(f) f.Visible)
                         If lo_Form IsNot Nothing Then
                             ' The handler is removed before Act runs, because Act may open nested
                             ' modal dialogs whose idle loops would otherwise run this handler
                             ' again.
                             RemoveHandler Application.Idle, lo_Handler
                             wo_Dialogs.Add(lo_Form)
                             Act(lo_Form)
                             ' A dialog that refused the input would wait for ever: close it.
                             If lo_Form.Visible Then lo_Form.Close()
                         End If
                     End Sub
        AddHandler Application.Idle, lo_Handler
    End Sub

    Private Sub ClickCell(ByVal Grid As DataGridView, ByVal Row As Integer, ByVal Col As Integer)
        ' CurrentCell is set to the row's first visible cell because setting it to a hidden cell
        ' throws. The requested column only goes into the event arguments.
        Grid.CurrentCell = Grid.Rows(Row).Cells.Cast(Of DataGridViewCell).First(Function(c) c.Visible)
        ' The protected OnCellClick is invoked through reflection so the grid's CellClick handlers
        ' run as for a user's click. If they open a modal dialog, this call waits until a queued
        ' handler closes it.
        GetType(DataGridView).GetMethod("OnCellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Grid, {New DataGridViewCellEventArgs(Col, Row)})
        Application.DoEvents()
    End Sub

    ' Cancels through Btn, giving Reason in the cancel dialog that opens.
    Private Sub CancelWith(Of T As Form)(ByVal Btn As ToolStripButton, ByVal Reason As String)
        OnDialog(Of T)(Sub(d)
                           ' The controls are looked up by name because T is only known to be a
                           ' Form. Each cancel dialog used here must have a txtCancelRemarks box
                           ' and a tsCancel strip holding tsbSave.
                           d.Controls("txtCancelRemarks").Text = Reason
                           CType(d.Controls("tsCancel"), ToolStrip).Items("tsbSave").PerformClick()
                       End Sub)
        Btn.PerformClick()
    End Sub

    ' Answers the next print with the report viewer's text, then closes it.
    Private Function OnReport() As Func(Of String)
        ' The returned function reads ls_Text only when it is called, after the print click has
        ' shown and closed the report. If it is called earlier, it returns Nothing.
        Dim ls_Text As String = Nothing
        OnDialog(Of frmReportLB_PO)(Sub(d)
                                        ls_Text = d.rptViewer.Text
                                        d.Close()
                                    End Sub)
        Return Function() ls_Text
    End Function

    Private Sub AddPOLine(ByVal Po As frmLocalBilling_PO, ByVal ProID As Long, ByVal Qty As Long, ByVal Rate As Double)
        OnDialog(Of frmPurchaseOrderDetail)(Sub(d)
                                               d.cboProduct.SelectedValue = ProID
                                               ' Qty and Rate become text through VB's implicit
                                               ' conversion to String.
                                               d.txtQuantity.Text = Qty
                                               d.txtRate.Text = Rate
                                               d.tsbSave.PerformClick()
                                           End Sub)
        Po.btnAdd.PerformClick()
    End Sub

    ' An order for two Split AC at 30000 and one Window AC at 20000.50.
    Private Function NewPO() As frmLocalBilling_PO
        ow_Main.tsmiPurchaseOrder.PerformClick()
        Dim lo_PO As frmLocalBilling_PO = objfrmLBPurchaseOrder
        ' Pick selects customer 1. The first test checks that this fills the billing name.
        Pick(lo_PO.cboCustomer, 1L)
        AddPOLine(lo_PO, 1, 2, 30000)
        ' The total is 2 × 30000 + 1 × 20000.5 = 80000.5.
        AddPOLine(lo_PO, 2, 1, 20000.5)
        Return lo_PO
    End Function

    ' A saved challan for the whole order, a unit picked from stock for each line.
    Private Function NewDC() As frmLocalBilling_DC
        Dim lo_PO = NewPO()
        lo_PO.tsbSave.PerformClick()
        lo_PO.Close()
        ow_Main.tsmiDeliveryChallan.PerformClick()
        Dim lo_DC As frmLocalBilling_DC = objfrmLBDeliveryChallan
        ' The challan is made for the highest pohID, which is the order just saved.
        Pick(lo_DC.cboPONumber, Scalar("SELECT MAX(pohID) FROM poHeader"))
        ' For each challan line, the serial dialog's handler is queued first. The click on column
        ' 6 of that row then opens it, and inside it the first serial row is clicked at column 1
        ' before saving.
        For li_Row As Integer = 0 To lo_DC.grdLBDCdetails.RowCount - 1
            OnDialog(Of frmProductSerialNoDetail)(Sub(d)
                                                     ClickCell(d.grdProSerialNoDetails, 0, 1)
                                                     d.tsbSave.PerformClick()
                                                 End Sub)
            ClickCell(lo_DC.grdLBDCdetails, li_Row, 6)
        Next
        lo_DC.tsbSave.PerformClick()
        Return lo_DC
    End Function

    <Fact>
    Public Sub APurchaseOrderWithTwoLinesIsSavedUnderTheNextNumberAndPrinted()
        wp_Seed()
        ' LastNo type 4 is set to 41, so the next purchase order must be numbered 42.
        clsDataStore.Access.UpdateStatement("UPDATE LastNo SET lnoLastNumber = 41 WHERE lnoType_lstID = 4")
        Dim lo_PO = NewPO()
        Assert.Equal("Asha Rao", lo_PO.txtBillingName.Text)
        Assert.Equal("80000.5", lo_PO.txtTotalAmount.Text)
        ' The report handler is queued before Save & Print opens frmReportLB_PO. The viewer's text
        ' carries a selection on the new pohID.
        Dim lf_Report = OnReport()
        lo_PO.tsbSavePrint.PerformClick()
        Assert.Contains("New PO No. 42", Messages)
        Assert.Equal(42L, Scalar("SELECT lnoLastNumber FROM LastNo WHERE lnoType_lstID = 4"))
        Dim ll_PohID As Long = Scalar("SELECT pohID FROM poHeader WHERE pohNumber = 42 AND pohBillingType_lstID = 2")
        Assert.Equal(80000.5, Scalar("SELECT SUM(podAmount) FROM poDetail WHERE pohID = " & ll_PohID))
        Assert.Contains("{LBPO_Header.pohID} = " & ll_PohID, lf_Report())
        ' Picked again, the order takes a third line and keeps its number.
        ClickCell(lo_PO.grdLBPOHeader, 0, 1)
        AddPOLine(lo_PO, 2, 1, 19000)
        lo_PO.tsbSave.PerformClick()
        ' There are 2 + 1 = 3 lines under the same header, and still only one header.
        Assert.Equal(3L, Scalar("SELECT COUNT(*) FROM poDetail WHERE pohID = " & ll_PohID))
        Assert.Equal(1L, Scalar("SELECT COUNT(*) FROM poHeader"))
        lo_PO.Close()
    End Sub

    <Fact>
    Public Sub AChallanDeliversTheChosenUnitsAndGivesCardsAndIsPrinted()
        wp_Seed()
        Dim lo_DC = NewDC()
        Assert.Contains("New DC No. 1", Messages)
        ' 2 + 1 = 3 units are delivered against the order, each stamped with a delivery date and
        ' customer 1.
        Assert.Equal(3L, Scalar("SELECT SUM(podQtyDelivered) FROM poDetail"))
        Assert.Equal(3L, Scalar("SELECT COUNT(*) FROM SerialNo WHERE srnDelivedDate IS NOT NULL AND cusID = 1"))
        ' Only the Split AC makes service cards, numbered on from LastNo.
        Assert.Equal("1,2", Scalar("SELECT group_concat(srnCardNo) FROM (SELECT srnCardNo FROM SerialNo WHERE proID = 1 ORDER BY srnCardNo)"))
        Dim lf_Report = OnReport()
        ' Clicking the header row chooses the challan that tsbPrint prints, and the selection
        ' names its dchID.
        ClickCell(lo_DC.grdLBDCHeader, 0, 2)
        lo_DC.tsbPrint.PerformClick()
        Assert.Contains("{LB_DC.dchID} = " & Scalar("SELECT dchID FROM dcHeader"), lf_Report())
        lo_DC.Close()
    End Sub
    ' A saved bill for the challan: the first unit's rate worked back from 33750 with 12.5 % tax,
    ' two metres of copper pipe, VAT 12.5 % on the products and one term.
    Private Function NewBill() As frmLocalBilling_Bill
        Dim lo_DC = NewDC()
        lo_DC.Close()
        ow_Main.tsmiBill.PerformClick()
        Dim lo_Bill As frmLocalBilling_Bill = objfrmLBBill
        Pick(lo_Bill.cboDCNumber, Scalar("SELECT dchID FROM dcHeader"))
        For li_Row As Integer = 0 To lo_Bill.grdLBDetails.RowCount - 1
            ' lb_First is captured per pass, so only the first line's rate dialog goes through the
            ' reverse calculation.
            Dim lb_First As Boolean = (li_Row = 0)
            OnDialog(Of frmConfirmRate)(Sub(d)
                                            If lb_First Then
                                                ' Worked back with 12.5 % tax, 33750 / 1.125 =
                                                ' 30000, the Split AC's rate.
                                                d.txtConfirmRate.Text = "33750"
                                                ' This handler is queued inside the outer one,
                                                ' because btnRC opens frmReverseCalculation while
                                                ' frmConfirmRate is still modal.
                                                OnDialog(Of frmReverseCalculation)(Sub(r)
                                                                                       Pick(r.cboTax, 1L)
                                                                                       r.tsbSave.PerformClick()
                                                                                   End Sub)
                                                d.btnRC.PerformClick()
                                            End If
                                            d.tsbSave.PerformClick()
                                        End Sub)
            ClickCell(lo_Bill.grdLBDetails, li_Row, 6)
        Next
        ' The tab keyed "Other" is selected before its non-stock, tax and terms buttons are
        ' clicked.
        lo_Bill.utcLB.Tabs("Other").Selected = True
        OnDialog(Of frmLBBillProductNonStock)(Sub(d)
                                                 Pick(d.cboNonStockProduct, 1L)
                                                 ' 2 metres × 250 = 500 of copper pipe.
                                                 d.txtQuantity.Text = "2"
                                                 d.tsbSave.PerformClick()
                                             End Sub)
        lo_Bill.btnAddNonStock.PerformClick()
        OnDialog(Of frmLBTaxDetails)(Sub(d)
                                         ' Index 0 of the taxable items is combined with tax 1,
                                         ' VAT at 12.5 %.
                                         d.cboTaxableItem.SelectedIndex = 0
                                         Pick(d.cboTax, 1L)
                                         d.tsbSave.PerformClick()
                                         d.tsbClose.PerformClick()
                                     End Sub)
        lo_Bill.btnTax.PerformClick()
        OnDialog(Of frmLBTermsandConditions)(Sub(d)
                                                 d.txtTermsandConditions.Text = "Buyer's risk"
                                                 d.tsbSave.PerformClick()
                                                 d.tsbClose.PerformClick()
                                             End Sub)
        lo_Bill.btnTermsAndCondition.PerformClick()
        Return lo_Bill
    End Function

    <Fact>
    Public Sub TermsExportedOverAnOldFileAfterADeleteComeBackWholeOnImport()
        wp_Seed()
        ow_Main.tsmiBill.PerformClick()
        Dim lo_Bill As frmLocalBilling_Bill = objfrmLBBill
        ' The temp file already holds a header line and one old term, so the export has to replace
        ' it and not append to it.
        Dim ls_File As String = IO.Path.Combine(IO.Path.GetTempPath(), "LBTerms.tac")
        IO.File.WriteAllText(ls_File, "<<Terms and Conditions>>" & vbCrLf & "Old term" & vbCrLf)
        ' Answer = Yes answers the program's Yes/No prompts, such as the delete confirmation.
        Answer = DialogResult.Yes
        Dim li_Rows As Integer
        OnDialog(Of frmLBTermsandConditions)(Sub(d)
                                                 ' 70 terms are saved and the first row is then
                                                 ' deleted, leaving 69.
                                                 For li_No As Integer = 1 To 70
                                                     d.txtTermsandConditions.Text = "Term " & li_No
                                                     d.tsbSave.PerformClick()
                                                 Next
                                                 ClickRow(d.grdLBTermsandConditions, 0)
                                                 d.tsbDelete.PerformClick()
                                                 ' OnFileDialog is called before each click that
                                                 ' opens a file dialog, giving it ls_File for the
                                                 ' export and then for the import.
                                                 OnFileDialog(ls_File)
                                                 d.tsbexport.PerformClick()
                                                 OnFileDialog(ls_File)
                                                 d.tsbimport.PerformClick()
                                                 li_Rows = d.grdLBTermsandConditions.RowCount
                                                 d.tsbClose.PerformClick()
                                             End Sub)
        lo_Bill.btnTermsAndCondition.PerformClick()
        Dim ls_Lines = IO.File.ReadAllLines(ls_File)
        ' The file holds the header plus the 69 terms left: 70 lines. Term 2 comes first because
        ' Term 1 was deleted, and the old term is gone.
        Assert.Equal(70, ls_Lines.Length)
        Assert.Equal({"<<Terms and Conditions>>", "Term 2"}, ls_Lines.Take(2))
        ' The import adds the 69 file terms to the 69 already listed, giving 138 rows.
        Assert.Equal(138, li_Rows)
        lo_Bill.Close()
    End Sub

    <Fact>
    Public Sub ABillFromTheChallanTotalsProductsNonStockAndTaxAndTakesTheNextNumberOfItsSeries()
        wp_Seed()
        ' LastNo type 6 at 7 must give this bill the number 8. depLBBill_IsAuto is set on every
        ' Department row.
        clsDataStore.Access.UpdateStatement("UPDATE LastNo SET lnoLastNumber = 7 WHERE lnoType_lstID = 6")
        clsDataStore.Access.UpdateStatement("UPDATE Department SET depLBBill_IsAuto = 1")
        Dim lo_Bill = NewBill()
        ' Gross is 80000.5 of products + 500 of pipe = 80500.5. VAT is 12.5 % of 80000.5 =
        ' 10000.0625, shown as 10000.06, so billed is 80500.5 + 10000.06 = 90500.56.
        Assert.Equal("80500.5", lo_Bill.txtGrossTotal.Text)
        Assert.Equal("10000.06", lo_Bill.txtTaxAmount.Text)
        Assert.Equal("90500.56", lo_Bill.txtBilledAmount.Text)
        ' Saving without a bill series is refused through the ErrorProvider on txtBillSeries.
        lo_Bill.tsbSave.PerformClick()
        Assert.Equal("Please enter the Bill Series", lo_Bill.epLBBill.GetError(lo_Bill.txtBillSeries))
        lo_Bill.txtBillSeries.Text = "LB/26"
        Dim lf_Report = OnReport()
        lo_Bill.tsbSavePrint.PerformClick()
        Assert.Contains("Bill No.  8", Messages)
        Dim ll_BihID As Long = Scalar("SELECT bihID FROM BillHeader WHERE bihNumber = 8 AND bihBillSeries = 'LB/26'")
        Assert.Equal(90500.56, Scalar("SELECT bihAmountBilled FROM BillHeader"))
        Assert.Equal(10000.06, Scalar("SELECT btAmount FROM BillTax WHERE btTaxableAmount = 80000.5"))
        Assert.Equal(500.0, Scalar("SELECT bidoAmount FROM BillDetailsOthers"))
        Assert.Equal("Buyer's risk", Scalar("SELECT btcDescription FROM BillTerms"))
        ' The customer's billed amount takes the whole bill.
        Assert.Equal(90500.56, Scalar("SELECT cusBilledAmount FROM Customer"))
        Assert.Contains("{BillHeader.bihId} = " & ll_BihID, lf_Report())
        lo_Bill.Close()
    End Sub

    <Fact>
    Public Sub TheTotalsAfterALeftNonStockDialogKeepTheNetOfTheActiveTaxes()
        wp_Seed()
        ' The rebate is 0 % with a fixed amount of 100 and taxAddDeduct 0, where VAT has 1.
        clsDataStore.Access.InsertStatement("INSERT INTO Tax(taxID,taxName,taxPercentage,taxAmount,taxAddDeduct,taxIsActive) VALUES(2,'Rebate',0,100,0,1)")
        Dim lo_Bill = NewBill()
        ' A rebate of 100 is added and the VAT line deleted: the bill's tax is -100.
        OnDialog(Of frmLBTaxDetails)(Sub(d)
                                         d.cboTaxableItem.SelectedIndex = 0
                                         Pick(d.cboTax, 2L)
                                         d.tsbSave.PerformClick()
                                         ' The current cell on the first tax row chooses the line
                                         ' tsbDelete removes.
                                         d.grdTax.CurrentCell = d.grdTax.Rows(0).Cells(4)
                                         d.tsbDelete.PerformClick()
                                         d.tsbClose.PerformClick()
                                     End Sub)
        lo_Bill.btnTax.PerformClick()
        Assert.Equal("-100", lo_Bill.txtTaxAmount.Text)
        ' The non-stock dialog left without adding a line totals the bill again.
        OnDialog(Of frmLBBillProductNonStock)(Sub(d)
                                              End Sub)
        lo_Bill.btnAddNonStock.PerformClick()
        ' The gross stays 80500.5, and 80500.5 − 100 = 80400.5.
        Assert.Equal("80500.5", lo_Bill.txtGrossTotal.Text)
        Assert.Equal("-100", lo_Bill.txtTaxAmount.Text)
        Assert.Equal("80400.5", lo_Bill.txtBilledAmount.Text)
        lo_Bill.Close()
    End Sub

    <Fact>
    Public Sub InstallingADeliveredUnitStartsItsCard()
        wp_Seed()
        NewDC().Close()
        ow_Main.tsmiInstallation.PerformClick()
        Dim lo_Inst As frmLocalBilling_Installation = objfrmLBInstallation
        ' Only the two Split AC units have cards, and they are the two rows waiting for
        ' installation.
        Assert.Equal(2, lo_Inst.grdLBInstallation.RowCount)
        ClickCell(lo_Inst.grdLBInstallation, 0, 5)
        lo_Inst.tsbExcel.PerformClick()
        ' The export is split on either newline form with empty lines dropped. Each data line then
        ' has its first field cut off before comparing.
        Dim ls_Csv = NewestCsv().Split({vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries)
        Assert.Equal("Order Date,Billing Name,Product,Serial No.,Card No.,Remarks", ls_Csv(0))
        Assert.Equal({"Asha Rao,Split AC,S-101,1,", "Asha Rao,Split AC,S-102,2,"}, ls_Csv.Skip(1).Select(Function(l) l.Substring(l.IndexOf(",") + 1)))
        lo_Inst.tsbPrint.PerformClick()
        ' The click on the first row chose S-101, so the report's selection names that unit's
        ' srnID under billing type 2.
        Assert.Contains("{LB_RB_InstallationReport.pohBillingType_lstID} = 2 AND {LB_RB_InstallationReport.srnID} = " & Scalar("SELECT srnID FROM SerialNo WHERE srnSerialNumber = 'S-101'"), objfrmLBInstallationReport.crViewer.Text)
        objfrmLBInstallationReport.Close()
        OnDialog(Of frmInstallationDetails)(Sub(d)
                                                d.txtSerialNo.Text = "S-101"
                                                d.tsbSave.PerformClick()
                                            End Sub)
        lo_Inst.btnInstall.PerformClick()
        Assert.Contains("Card No. 1 is Installed. ", Messages)
        ' Installing card 1 sets both its installed date and an AMC expiry date.
        Assert.Equal(1L, Scalar("SELECT COUNT(*) FROM SerialNo WHERE srnCardNo = 1 AND srnInstalledDate IS NOT NULL AND srnAmcExpireDate IS NOT NULL"))
        Assert.Equal(1, lo_Inst.grdLBInstallation.RowCount)
        lo_Inst.Close()
    End Sub

    <Fact>
    Public Sub ABillThenItsChallanThenItsOrderAreCancelledWithRemarksInThatOrderOnly()
        wp_Seed()
        NewBill().tsbSave.PerformClick()
        ' TestSupport.Answer = Yes answers the confirmations that follow.
        TestSupport.Answer = DialogResult.Yes
        Dim lo_Bill As frmLocalBilling_Bill = objfrmLBBill
        ow_Main.tsmiDeliveryChallan.PerformClick()
        Dim lo_DC As frmLocalBilling_DC = objfrmLBDeliveryChallan
        ClickCell(lo_DC.grdLBDCHeader, 0, 2)
        ' The challan cannot be cancelled while its bill stands.
        lo_DC.tsbcanceldc.PerformClick()
        Assert.Contains("Bill already generated for the selected DC." & vbCrLf & "Please Cancel the Bill.", Messages)

        ClickCell(lo_Bill.grdLBBillHeader, 0, 2)
        CancelWith(Of frmCancelLBBill)(lo_Bill.tsbcancelbill, "Wrong rate")
        Assert.True(lo_Bill.lblCancelRemarks.Visible)
        Assert.Equal("Wrong rate", Scalar("SELECT bihCancelledReason FROM BillHeader WHERE bihCancelledDate IS NOT NULL"))
        ' Cancelling the bill takes its amount off the customer, back to 0, and clears bidID on
        ' the challan's lines.
        Assert.Equal(0.0, Scalar("SELECT cusBilledAmount FROM Customer"))
        Assert.Equal(0L, Scalar("SELECT COUNT(*) FROM dcDetail WHERE bidID <> 0"))

        ClickCell(lo_DC.grdLBDCHeader, 0, 2)
        CancelWith(Of frmCancelLBDC)(lo_DC.tsbcanceldc, "Not delivered")
        Assert.Equal("Not delivered", Scalar("SELECT dchCancelledReason FROM dcHeader"))
        ' Cancelling the challan returns the units to stock: no delivery date, no card number, and
        ' nothing delivered on the order.
        Assert.Equal(0L, Scalar("SELECT COUNT(*) FROM SerialNo WHERE srnDelivedDate IS NOT NULL OR srnCardNo <> 0"))
        Assert.Equal(0L, Scalar("SELECT SUM(podQtyDelivered) FROM poDetail"))

        ow_Main.tsmiPurchaseOrder.PerformClick()
        Dim lo_PO As frmLocalBilling_PO = objfrmLBPurchaseOrder
        ClickCell(lo_PO.grdLBPOHeader, 0, 1)
        CancelWith(Of frmCancelLBPO)(lo_PO.tsbcancelpo, "Customer withdrew")
        Assert.Equal("Customer withdrew", Scalar("SELECT pohCancelledReason FROM poHeader WHERE pohCancelledDate IS NOT NULL"))
        ' The purchase order's cancel remarks label shows the reason given.
        Assert.Contains("Customer withdrew", lo_PO.lblCancelRemarks.Text)
        lo_PO.Close()
        lo_DC.Close()
        lo_Bill.Close()
    End Sub

    <Fact>
    Public Sub AnOrderWithoutLinesOrBeyondTheTrialsTenIsNotSaved()
        wp_Seed()
        ow_Main.tsmiPurchaseOrder.PerformClick()
        Dim lo_PO As frmLocalBilling_PO = objfrmLBPurchaseOrder
        Pick(lo_PO.cboCustomer, 1L)
        ' A customer alone is not enough, so the empty detail grid gets the error.
        lo_PO.tsbSave.PerformClick()
        Assert.Equal("Please enter the Products whose Order needs to be placed", lo_PO.epLBPO.GetError(lo_PO.grdLBPODetails))
        lo_PO.Close()
        For li_No As Integer = 1 To 10
            ' Ten type 2 headers put purchase orders at the trial limit, so saving an eleventh is
            ' refused and 10 rows remain.
            clsDataStore.Access.InsertStatement("INSERT INTO poHeader(pohNumber,pohBillingType_lstID,depID,YearID) VALUES(" & li_No & ",2,100,6)")
        Next
        lo_PO = NewPO()
        lo_PO.tsbSave.PerformClick()
        Assert.Contains(Messages, Function(m) m.StartsWith("You have reached the maximum limit of 10 trial entries."))
        Assert.Equal(10L, Scalar("SELECT COUNT(*) FROM poHeader"))
        lo_PO.Close()
    End Sub
End Class
