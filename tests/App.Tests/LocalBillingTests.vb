Public Class LocalBillingTests

    ' A customer, two products (the first makes service cards), two units of each in stock, a tax
    ' and a non-stock product.
    Private Sub wp_Seed()
        FreshDatabase()
        ' Children of a hidden main window never load: show it once, past its login.
        If Not ow_Main.Visible Then
            OnDialog(Of frmLogin)(Sub(d)
                                      d.txtLogin.Text = "Admin"
                                      d.txtPassword.Text = "demo"
                                      d.btnOK.PerformClick()
                                  End Sub)
            ow_Main.Show()
            ow_Main.tmrlogout.Stop()
        End If
        clsDataStore.Access.InsertStatement("INSERT INTO Customer(cusID,cusName,cusAddress,cusTelephone,CusIsActive) VALUES(1,'Asha Rao','12 Hill Road','555',1)")
        clsDataStore.Access.InsertStatement("INSERT INTO Product(proID,proName,proStreetPrice,proWarranty,proGenerateCard,proIsActive) VALUES(1,'Split AC',30000,1,1,1)")
        clsDataStore.Access.InsertStatement("INSERT INTO Product(proID,proName,proStreetPrice,proIsActive) VALUES(2,'Window AC',20000,1)")
        For Each ls_Row As String In {"1,'S-101'", "1,'S-102'", "2,'W-201'", "2,'W-202'"}
            clsDataStore.Access.InsertStatement("INSERT INTO SerialNo(proID,srnSerialNumber) VALUES(" & ls_Row & ")")
        Next
        clsDataStore.Access.InsertStatement("INSERT INTO Tax(taxID,taxName,taxPercentage,taxAddDeduct,taxIsActive) VALUES(1,'VAT',12.5,1,1)")
        clsDataStore.Access.InsertStatement("INSERT INTO ProductNonStock(nproID,nproName,nproDescription,nproRate,nproIsActive) VALUES(1,'Copper pipe','per metre',250,1)")
    End Sub

    ''' <summary>
    ''' Runs Act on the first dialog of type T that opens (dialogs are modal, so the test acts from
    ''' the idle loop while the dialog waits).
    ''' </summary>
    Private Sub OnDialog(Of T As Form)(ByVal Act As Action(Of T))
        Dim lo_Handler As EventHandler = Nothing
        lo_Handler = Sub(s, e)
                         Dim lo_Form As T = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(f) f.Visible)
                         If lo_Form IsNot Nothing Then
                             RemoveHandler Application.Idle, lo_Handler
                             Act(lo_Form)
                         End If
                     End Sub
        AddHandler Application.Idle, lo_Handler
    End Sub

    Private Sub ClickCell(ByVal Grid As DataGridView, ByVal Row As Integer, ByVal Col As Integer)
        Grid.CurrentCell = Grid.Rows(Row).Cells.Cast(Of DataGridViewCell).First(Function(c) c.Visible)
        GetType(DataGridView).GetMethod("OnCellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Grid, {New DataGridViewCellEventArgs(Col, Row)})
        Application.DoEvents()
    End Sub

    ' Picks a value as the user does, which raises SelectionChangeCommitted.
    Private Sub Commit(ByVal Cbo As ComboBox, ByVal Value As Object)
        Cbo.SelectedValue = Value
        GetType(ComboBox).GetMethod("OnSelectionChangeCommitted", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Cbo, {EventArgs.Empty})
        Application.DoEvents()
    End Sub

    ' Answers the next print with the report viewer's text, then closes it.
    Private Function OnReport() As Func(Of String)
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
                                               d.txtQuantity.Text = Qty
                                               d.txtRate.Text = Rate
                                               d.tsbSave.PerformClick()
                                           End Sub)
        Po.btnAdd.PerformClick()
    End Sub

    ' A saved order: two Split AC at 30000 and one Window AC at 20000.50.
    Private Function NewPO() As frmLocalBilling_PO
        ow_Main.tsmiPurchaseOrder.PerformClick()
        Application.DoEvents()
        Dim lo_PO As frmLocalBilling_PO = objfrmLBPurchaseOrder
        Commit(lo_PO.cboCustomer, 1L)
        AddPOLine(lo_PO, 1, 2, 30000)
        AddPOLine(lo_PO, 2, 1, 20000.5)
        Return lo_PO
    End Function

    ' A saved challan for the whole order, a unit picked from stock for each line.
    Private Function NewDC() As frmLocalBilling_DC
        Dim lo_PO = NewPO()
        lo_PO.tsbSave.PerformClick()
        lo_PO.Close()
        ow_Main.tsmiDeliveryChallan.PerformClick()
        Application.DoEvents()
        Dim lo_DC As frmLocalBilling_DC = objfrmLBDeliveryChallan
        Commit(lo_DC.cboPONumber, Scalar("SELECT MAX(pohID) FROM poHeader"))
        For li_Row As Integer = 0 To lo_DC.grdLBDCdetails.RowCount - 1
            OnDialog(Of frmProductSerialNoDetail)(Sub(d)
                                                     ClickCell(d.grdProSerialNoDetails, 0, 1)
                                                     d.tsbSave.PerformClick()
                                                 End Sub)
            ClickCell(lo_DC.grdLBDCdetails, li_Row, 6)
        Next
        lo_DC.tsbSave.PerformClick()
        Application.DoEvents()
        Return lo_DC
    End Function

    <Fact>
    Public Sub APurchaseOrderWithTwoLinesIsSavedUnderTheNextNumberAndPrinted()
        wp_Seed()
        clsDataStore.Access.UpdateStatement("UPDATE LastNo SET lnoLastNumber = 41 WHERE lnoType_lstID = 4")
        Dim lo_PO = NewPO()
        Assert.Equal("Asha Rao", lo_PO.txtBillingName.Text)
        Assert.Equal("80000.5", lo_PO.txtTotalAmount.Text)
        Dim lf_Report = OnReport()
        lo_PO.tsbSavePrint.PerformClick()
        Application.DoEvents()
        Assert.Contains("New PO No. 42", Messages)
        Assert.Equal(42L, Scalar("SELECT lnoLastNumber FROM LastNo WHERE lnoType_lstID = 4"))
        Dim ll_PohID As Long = Scalar("SELECT pohID FROM poHeader WHERE pohNumber = 42 AND pohBillingType_lstID = 2")
        Assert.Equal(80000.5, Scalar("SELECT SUM(podAmount) FROM poDetail WHERE pohID = " & ll_PohID))
        Assert.Contains("{LBPO_Header.pohID} = " & ll_PohID, lf_Report())
        lo_PO.Close()
    End Sub

    <Fact>
    Public Sub AChallanDeliversTheChosenUnitsAndGivesCardsAndIsPrinted()
        wp_Seed()
        Dim lo_DC = NewDC()
        Assert.Contains("New DC No. 1", Messages)
        Assert.Equal(3L, Scalar("SELECT COUNT(*) FROM dcDetail"))
        Assert.Equal(3L, Scalar("SELECT SUM(podQtyDelivered) FROM poDetail"))
        Assert.Equal(3L, Scalar("SELECT COUNT(*) FROM SerialNo WHERE srnDelivedDate IS NOT NULL AND cusID = 1"))
        ' Only the Split AC makes service cards, numbered on from LastNo.
        Assert.Equal("1,2", Scalar("SELECT group_concat(srnCardNo) FROM (SELECT srnCardNo FROM SerialNo WHERE proID = 1 ORDER BY srnCardNo)"))
        Dim lf_Report = OnReport()
        ClickCell(lo_DC.grdLBDCHeader, 0, 2)
        lo_DC.tsbPrint.PerformClick()
        Application.DoEvents()
        Assert.Contains("{LB_DC.dchID} = " & Scalar("SELECT dchID FROM dcHeader"), lf_Report())
        lo_DC.Close()
    End Sub
End Class
