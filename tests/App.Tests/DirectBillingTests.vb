''' <summary>
''' Direct Billing and Stock Maintenance: orders, receiving, stock, installation, and the rules
''' they rest on. Forms are opened from the main menu; their dialogs are filled when they show.
''' </summary>
Public Class DirectBillingTests
    ''' <summary>
    ''' These hold the identities of the rows Seed inserts. The forms' combo boxes are set to them.
    ''' </summary>
    Private wl_PcoID, wl_CusID, wl_SplitID, wl_WindowID As Long

    ''' <summary>
    ''' Seed rebuilds the database with one parent company, one customer, and two card-generating
    ''' products priced 30000 and 20000. Both products name pcoID 1 literally, so they belong to the
    ''' seeded company only while its identity comes out as 1.
    ''' </summary>
    Private Sub Seed()
        FreshDatabase()
        wl_PcoID = Exec("INSERT INTO ParentCompany(pcoName,pcoIsActive) VALUES('Cool Makers',1)")
        wl_CusID = Exec("INSERT INTO Customer(cusName,cusAddress,cusTelephone,CusIsActive) VALUES('Ravi Kumar','12 Main Road','555',1)")
        wl_SplitID = Exec("INSERT INTO Product(pcoID,proName,proStreetPrice,proGenerateCard,proIsActive) VALUES(1,'Split AC',30000,1,1)")
        wl_WindowID = Exec("INSERT INTO Product(pcoID,proName,proStreetPrice,proGenerateCard,proIsActive) VALUES(1,'Window AC',20000,1,1)")
    End Sub

    ''' <summary>
    ''' Exec returns the new row's identity from InsertStatement, which the tests keep to pick rows
    ''' and to build child inserts.
    ''' </summary>
    Private Function Exec(ByVal Sql As String) As Long
        Return clsDataStore.Access.InsertStatement(Sql)
    End Function

    ''' <summary>
    ''' The dialog handler is queued before the Add button is clicked, because the click opens
    ''' frmDBOrderDetails and the handler must already be waiting to fill and save it.
    ''' </summary>
    Private Sub AddLine(ByVal Add As Button, ByVal ProID As Long, ByVal Qty As String)
        OnDialog(Of frmDBOrderDetails)(Sub(d)
                                           d.cboProduct.SelectedValue = ProID
                                           ' Setting SelectedValue in code does not raise
                                           ' SelectionChangeCommitted, so the protected
                                           ' OnSelectionChangeCommitted is raised directly, as a
                                           ' user's pick would.
                                           Raise(d.cboProduct, "OnSelectionChangeCommitted", EventArgs.Empty)
                                           d.txtQuantity.Text = Qty
                                           d.tsbSave.PerformClick()
                                       End Sub)
        Add.PerformClick()
    End Sub

    <Fact>
    Public Sub ADirectBillingOrderIsPlacedFoundEditedCopiedAndCancelled()
        Seed()
        ' The menu click opens the order form. DoEvents lets it load before it is read from
        ' objfrmDBOrder.
        ow_Main.tsmiDBOrder.PerformClick()
        Application.DoEvents()
        Dim f As frmDirectBilling_Order = objfrmDBOrder
        f.cboParentCompany.SelectedValue = wl_PcoID
        f.cboCustomer.SelectedValue = wl_CusID
        ' Committing the customer fills the delivery address from that customer's cusAddress.
        Raise(f.cboCustomer, "OnSelectionChangeCommitted", EventArgs.Empty)
        Assert.Equal("12 Main Road", f.txtDeliveryAddress.Text)
        AddLine(f.btnAdd, wl_SplitID, "2")
        AddLine(f.btnAdd, wl_WindowID, "1")
        ' No rate is typed, so the lines take the products' prices: 2 × 30000 + 1 × 20000 = 80000.
        Assert.Equal("80000", f.txtTotalAmount.Text)
        f.tsbSave.PerformClick()
        ' The first order of billing type 1 takes number 1. LastNo then holds exactly one counter
        ' row for type 2, set to 1.
        Assert.Contains("New Order No. 1", Messages)
        Assert.Equal(1L, Scalar("SELECT lnoLastNumber FROM LastNo WHERE lnoType_lstID = 2"))
        Assert.Equal(1L, Scalar("SELECT COUNT(*) FROM LastNo WHERE lnoType_lstID = 2"))

        f.txtSBillingName.Text = "Ravi"
        ' The search on billing name finds the saved order. Clicking its row loads its number and
        ' both lines back into the form.
        f.btnSearch.PerformClick()
        Assert.Equal(1, f.grdDBOrder.RowCount)
        ClickRow(f.grdDBOrder, 0)
        Assert.Equal("1", f.txtOrderNo.Text)
        Assert.Equal(2, f.grdOrderDetails.RowCount)
        ' A third line with one more Split AC is added to the loaded order. btnCopy then refills
        ' the cleared delivery name with Ravi Kumar.
        AddLine(f.btnAdd, wl_SplitID, "1")
        f.txtDeliveryName.Text = ""
        f.btnCopy.PerformClick()
        Assert.Equal("Ravi Kumar", f.txtDeliveryName.Text)
        f.tsbSave.PerformClick()
        ' Saving the loaded order rewrites it rather than adding a second one: quantities are 2 +
        ' 1 + 1 = 4, and the billed amount is 80000 + 30000 = 110000.
        Assert.Equal(4L, Scalar("SELECT SUM(ordQty) FROM OrderDetail"))
        Assert.Equal(110000.0, Scalar("SELECT orhAmountBilled FROM OrderHeader"))

        ClickRow(f.grdDBOrder, 0)
        ' Answer = Yes answers the confirmation. The cancel dialog's handler is queued before the
        ' toolbar click opens it.
        Answer = DialogResult.Yes
        OnDialog(Of frmCancelSMOrder)(Sub(d)
                                          d.txtCancelRemarks.Text = "Customer backed out"
                                          d.tsbSave.PerformClick()
                                      End Sub)
        f.tsbcancelorder.PerformClick()
        ' The remark typed in frmCancelSMOrder is stored as the header's cancel reason, and the
        ' cancel remarks label is shown.
        Assert.Equal("Customer backed out", Scalar("SELECT orhCancelledReason FROM OrderHeader"))
        Assert.True(f.lblCancelRemarks.Visible)
        f.Close()
    End Sub

    <Fact>
    Public Sub StockIsReceivedWithSerialNumbersShownInCheckStockAndExported()
        Seed()
        ow_Main.tsmiSMOrder.PerformClick()
        Application.DoEvents()
        Dim o As frmStockMaintainance_Order = objfrmSMOrder
        o.cboParentCompany.SelectedValue = wl_PcoID
        ' Raising the commit makes the stock order form react to the parent company as it would to
        ' a user's choice.
        Raise(o.cboParentCompany, "OnSelectionChangeCommitted", EventArgs.Empty)
        o.txtBillingName.Text = "My Company"
        AddLine(o.btnAdd, wl_SplitID, "2")
        o.tsbSave.PerformClick()
        ' Saving a stock order for 2 Split AC adds 2 × 30000 = 60000 to the parent company's
        ' billed amount. It also opens the LastNo counter for type 3.
        Assert.Equal(60000.0, Scalar("SELECT pcoBilledAmount FROM ParentCompany"))
        Assert.Equal(1L, Scalar("SELECT COUNT(*) FROM LastNo WHERE lnoType_lstID = 3"))
        o.Close()

        ow_Main.tsmiSMReceiving.PerformClick()
        Application.DoEvents()
        ' Each pass clicks the first pending row and receives one unit under its own serial
        ' number. After two units the order has nothing pending and the grid is empty.
        For Each ls_Serial As String In {"SN-001", "SN-002"}
            ClickRow(objfrmSMReceiving.grdSMReceiving, 0)
            OnDialog(Of frmSMReceivedOrderDetail)(Sub(d)
                                                      d.txtSerialNo.Text = ls_Serial
                                                      d.txtInvoiceNo.Text = "INV-7"
                                                      d.tsbSave.PerformClick()
                                                  End Sub)
            objfrmSMReceiving.btnReceived.PerformClick()
        Next
        Assert.Equal(0, objfrmSMReceiving.grdSMReceiving.RowCount)
        objfrmSMReceiving.Close()

        ow_Main.tsmiCheckStock.PerformClick()
        Application.DoEvents()
        Dim c As frmStockMaintainance_CheckStock = objfrmSMCheckStock
        ' Both received serials are in stock, in the order they were entered.
        Assert.Equal(2, c.grdSMCheckStock.RowCount)
        Assert.Equal("SN-001", c.grdSMCheckStock.Rows(0).Cells("srnSerialNumber").Value)
        c.tsbExcel.PerformClick()
        Assert.Contains("Data exported to Excel !", Messages)
        ' NewestCsv reads the file the export just wrote. Each data line holds the product and
        ' then the serial.
        Dim ls_Csv As String = NewestCsv()
        Assert.Contains("Split AC,SN-001", ls_Csv)
        Assert.Contains("Split AC,SN-002", ls_Csv)
        ' The serial is changed through frmSerialNoDetail, and btnChange reloads the grid with the
        ' new value in the first row.
        ClickRow(c.grdSMCheckStock, 0)
        OnDialog(Of frmSerialNoDetail)(Sub(d)
                                           d.txtSerialNo.Text = "SN-001A"
                                           d.tsbSave.PerformClick()
                                       End Sub)
        c.btnChange.PerformClick()
        Assert.Equal("SN-001A", c.grdSMCheckStock.Rows(0).Cells("srnSerialNumber").Value)
        c.Close()
    End Sub

    <Fact>
    Public Sub AReceivedUnitIsInstalledListedInExcelAndItsReportPrinted()
        Seed()
        ' A billing type 1 order for two Split AC is inserted directly, so receiving lists one
        ' pending row.
        Dim ll_OrhID As Long = Exec("INSERT INTO OrderHeader(orhNumber,orhDate,pcoID,depID,cusId,YearID,orhBillingType_lstID,orhBillingName) VALUES(1,'2026-05-02',1,100,1,6,1,'Ravi Kumar')")
        Exec("INSERT INTO OrderDetail(orhID,proID,ordQty,ordRate,ordAmount) VALUES(" & ll_OrhID & "," & wl_SplitID & ",2,30000,60000)")
        ow_Main.tsmiDBReceiving.PerformClick()
        Application.DoEvents()
        ClickRow(objfrmDBReceiving.grdDBReceiving, 0)
        ' Saving the dialog unchanged receives the whole pending quantity of 2. The LastNo counter
        ' for type 7 ends at 2.
        OnDialog(Of frmDBReceivedOrderDetail)(Sub(d) d.tsbSave.PerformClick())
        objfrmDBReceiving.btnReceived.PerformClick()
        Assert.Equal(2L, Scalar("SELECT ordQtyDelivered FROM OrderDetail"))
        Assert.Equal(2L, Scalar("SELECT lnoLastNumber FROM LastNo WHERE lnoType_lstID = 7"))
        objfrmDBReceiving.Close()

        ow_Main.tsmiDBInstallation.PerformClick()
        Application.DoEvents()
        Dim i As frmDirectBilling_Installation = objfrmDBInstallation
        ' Each received unit is its own installation row, giving 2 rows for 2 units.
        Assert.Equal(2, i.grdDBInstallation.RowCount)
        i.tsbExcel.PerformClick()
        ' The exported line begins with the billing name and the product.
        Assert.Contains("Ravi Kumar,Split AC,1,", NewestCsv())
        ClickRow(i.grdDBInstallation, 0)
        Assert.Equal("Ravi Kumar", i.lblDisplay.Text)
        OnDialog(Of frmInstallationDetails)(Sub(d)
                                                d.txtSerialNo.Text = "SN-DB-1"
                                                d.tsbSave.PerformClick()
                                            End Sub)
        ' Installing the first unit under a serial number takes it off the list, leaving 1 row.
        i.btnInstall.PerformClick()
        Assert.Contains("Card No. 1 is Installed. ", Messages)
        Assert.Equal(1, i.grdDBInstallation.RowCount)

        i.tsbPrint.PerformClick()
        Application.DoEvents()
        ' The print opens the report as an MDI child, found here by its type. Btnshow fills the
        ' viewer, whose text names the report file and a date selection on the installed date.
        Dim r As frmDB_InstallationReport = ow_Main.MdiChildren.OfType(Of frmDB_InstallationReport)().Single()
        r.Btnshow.PerformClick()
        Assert.Contains("DB-InstallationReport.rpt", r.crViewer.Text)
        Assert.Contains("{DB_InstallationReprt.srnInstalledDate}  >= Date(", r.crViewer.Text)
        r.Close()
        i.Close()
    End Sub

    <Fact>
    Public Sub TheFreeTrialRefusesAnEleventhOrderOfEachKind()
        Seed()
        For li_No As Integer = 1 To 10
            ' Ten headers of each billing type, 1 and 2, are inserted directly, so both order
            ' forms start at the trial limit.
            Exec("INSERT INTO OrderHeader(orhNumber,depID,YearID,orhBillingType_lstID) VALUES(" & li_No & ",100,6,1)")
            Exec("INSERT INTO OrderHeader(orhNumber,depID,YearID,orhBillingType_lstID) VALUES(" & li_No & ",100,6,2)")
        Next
        ow_Main.tsmiDBOrder.PerformClick()
        ow_Main.tsmiSMOrder.PerformClick()
        Application.DoEvents()
        ' Each form refuses its save with the trial message, one message per form, and the header
        ' count stays 20.
        objfrmDBOrder.tsbSave.PerformClick()
        objfrmSMOrder.tsbSave.PerformClick()
        Assert.Equal(2, Messages.Where(Function(m) m.StartsWith("You have reached the maximum limit of 10 trial entries.")).Count())
        Assert.Equal(20L, Scalar("SELECT COUNT(*) FROM OrderHeader"))
        ' The label shows 10/10 though 20 headers exist, so the other type's headers are not
        ' counted.
        Assert.Equal("Trial Version Total : 10/10", objfrmDBOrder.lblTrialCount.Text)
        objfrmDBOrder.Close()
        objfrmSMOrder.Close()
    End Sub

    <Fact>
    Public Sub AnOrderIsNotSavedWithoutItsRequiredFieldsOrWithAFractionalQuantity()
        Seed()
        ow_Main.tsmiDBOrder.PerformClick()
        Application.DoEvents()
        Dim f As frmDirectBilling_Order = objfrmDBOrder
        ' Saving an empty order writes nothing. It sets an error on each required control through
        ' the form's ErrorProvider.
        f.tsbSave.PerformClick()
        Assert.Equal("Please select a Parent Company to place an Order", f.epDBOrder.GetError(f.cboParentCompany))
        Assert.Equal("Please select a Customer to place an Order", f.epDBOrder.GetError(f.cboCustomer))
        Assert.Equal("Please enter the Products whose Order needs to be placed", f.epDBOrder.GetError(f.grdOrderDetails))
        Dim ls_Error As String = ""
        ' The dialog refuses 1.5. Its error text is copied out inside the handler, because the
        ' asserts run after the dialog is closed with tsbClose, which ends its modal wait.
        OnDialog(Of frmDBOrderDetails)(Sub(d)
                                           d.cboProduct.SelectedValue = wl_SplitID
                                           d.txtRate.Text = "100"
                                           d.txtQuantity.Text = "1.5"
                                           d.tsbSave.PerformClick()
                                           ls_Error = d.epDBOrderDetails.GetError(d.txtQuantity)
                                           d.tsbClose.PerformClick()
                                       End Sub)
        f.btnAdd.PerformClick()
        Assert.Equal("Please enter a Quantity in whole numbers", ls_Error)
        ' No line reaches the grid and no header is written.
        Assert.Equal(0, f.grdOrderDetails.RowCount)
        Assert.Equal(0L, Scalar("SELECT COUNT(*) FROM OrderHeader"))
        f.Close()
    End Sub

    <Fact>
    Public Sub CancellingTakesTheOrderOffTheParentBillingAndIsRefusedOnceGoodsAreReceived()
        Seed()
        ' A type 2 stock order worth 30000 sits against a parent billed amount of 50000, so
        ' cancelling it must leave 50000 − 30000 = 20000.
        Dim ll_SM As Long = Exec("INSERT INTO OrderHeader(orhNumber,orhDate,pcoID,depID,YearID,orhBillingType_lstID,orhAmountBilled) VALUES(1,'2026-05-02',1,100,6,2,30000)")
        Exec("INSERT INTO OrderDetail(orhID,proID,ordQty,ordRate,ordAmount) VALUES(" & ll_SM & ",1,1,30000,30000)")
        clsDataStore.Access.UpdateStatement("UPDATE ParentCompany SET pcoBilledAmount = 50000")
        ' This billing type 1 order has 1 of its 2 units delivered, which is the case cancelling
        ' must refuse.
        Dim ll_DB As Long = Exec("INSERT INTO OrderHeader(orhNumber,orhDate,pcoID,depID,cusId,YearID,orhBillingType_lstID) VALUES(1,'2026-05-02',1,100,1,6,1)")
        Exec("INSERT INTO OrderDetail(orhID,proID,ordQty,ordQtyDelivered) VALUES(" & ll_DB & ",1,2,1)")
        ow_Main.tsmiSMOrder.PerformClick()
        ow_Main.tsmiDBOrder.PerformClick()
        Application.DoEvents()

        ClickRow(objfrmSMOrder.grdSMOrder, 0)
        Answer = DialogResult.Yes
        OnDialog(Of frmCancelSMOrder)(Sub(d)
                                          d.txtCancelRemarks.Text = "Wrong model"
                                          d.tsbSave.PerformClick()
                                      End Sub)
        objfrmSMOrder.tsbcancelorder.PerformClick()
        Assert.Equal(20000.0, Scalar("SELECT pcoBilledAmount FROM ParentCompany"))
        Assert.Equal("Wrong model", Scalar("SELECT orhCancelledReason FROM OrderHeader WHERE orhID = " & ll_SM))

        ClickRow(objfrmDBOrder.grdDBOrder, 0)
        ' The cancel is refused because goods were received. orhCancelledDate stays NULL and reads
        ' back as DBNull.
        objfrmDBOrder.tsbcancelorder.PerformClick()
        Assert.Contains("Goods already received for the selected Order Form." & vbCrLf & "Order form cannot be Cancelled.", Messages)
        Assert.IsType(Of DBNull)(Scalar("SELECT orhCancelledDate FROM OrderHeader WHERE orhID = " & ll_DB))
        objfrmSMOrder.Close()
        objfrmDBOrder.Close()
    End Sub

    <Fact>
    Public Sub ReceivingRefusesMoreThanIsPendingAndADuplicateSerialNumber()
        Seed()
        ' The billing type 1 line has 2 ordered and 1 delivered, so 1 is pending. The serial SN-9
        ' already exists in SerialNo.
        Dim ll_DB As Long = Exec("INSERT INTO OrderHeader(orhNumber,depID,cusId,YearID,orhBillingType_lstID) VALUES(1,100,1,6,1)")
        Exec("INSERT INTO OrderDetail(orhID,proID,ordQty,ordQtyDelivered) VALUES(" & ll_DB & ",1,2,1)")
        Dim ll_SM As Long = Exec("INSERT INTO OrderHeader(orhNumber,depID,YearID,orhBillingType_lstID) VALUES(1,100,6,2)")
        Exec("INSERT INTO OrderDetail(orhID,proID,ordQty) VALUES(" & ll_SM & ",1,1)")
        Exec("INSERT INTO SerialNo(proID,srnSerialNumber) VALUES(1,'SN-9')")
        Dim ls_Errors As New List(Of String)
        ow_Main.tsmiDBReceiving.PerformClick()
        ow_Main.tsmiSMReceiving.PerformClick()
        Application.DoEvents()

        ClickRow(objfrmDBReceiving.grdDBReceiving, 0)
        ' Each dialog is given input it must refuse. The ErrorProvider text is collected before
        ' tsbClose ends the modal wait, so both errors are gathered in order and nothing is
        ' written.
        OnDialog(Of frmDBReceivedOrderDetail)(Sub(d)
                                                  d.txtQtyReceived.Text = "2"
                                                  d.tsbSave.PerformClick()
                                                  ls_Errors.Add(d.epDBReceivedOrderDetail.GetError(d.txtQtyReceived))
                                                  d.tsbClose.PerformClick()
                                              End Sub)
        objfrmDBReceiving.btnReceived.PerformClick()
        ClickRow(objfrmSMReceiving.grdSMReceiving, 0)
        OnDialog(Of frmSMReceivedOrderDetail)(Sub(d)
                                                  d.txtSerialNo.Text = "SN-9"
                                                  d.tsbSave.PerformClick()
                                                  ls_Errors.Add(d.epSMReceivedOrderDetail.GetError(d.txtSerialNo))
                                                  d.tsbClose.PerformClick()
                                              End Sub)
        objfrmSMReceiving.btnReceived.PerformClick()
        Assert.Equal({"Quantity received cannot be more than the pending quantity of 1", "Duplicate Serial No. found please enter the correct Serial No."}, ls_Errors)
        ' Delivered stays at the seeded 1, and SerialNo keeps only the seeded SN-9.
        Assert.Equal(1L, Scalar("SELECT SUM(ordQtyDelivered) FROM OrderDetail"))
        Assert.Equal(1L, Scalar("SELECT COUNT(*) FROM SerialNo"))
        objfrmDBReceiving.Close()
        objfrmSMReceiving.Close()
    End Sub
End Class
