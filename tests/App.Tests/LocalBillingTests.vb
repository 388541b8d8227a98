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

    Private Sub AddPOLine(ByVal Po As frmLocalBilling_PO, ByVal ProID As Long, ByVal Qty As Long, ByVal Rate As Double)
        OnDialog(Of frmPurchaseOrderDetail)(Sub(d)
                                               d.cboProduct.SelectedValue = ProID
                                               d.txtQuantity.Text = Qty
                                               d.txtRate.Text = Rate
                                               d.tsbSave.PerformClick()
                                           End Sub)
        Po.btnAdd.PerformClick()
    End Sub

    Private Function NewPO() As frmLocalBilling_PO
        ow_Main.tsmiPurchaseOrder.PerformClick()
        Application.DoEvents()
        Dim lo_PO As frmLocalBilling_PO = objfrmLBPurchaseOrder
        lo_PO.cboCustomer.SelectedValue = 1L
        lo_PO.txtBillingName.Text = "Asha Rao"
        lo_PO.txtBillingAddress.Text = "12 Hill Road"
        AddPOLine(lo_PO, 1, 2, 30000)
        AddPOLine(lo_PO, 2, 1, 20000.5)
        Return lo_PO
    End Function

    <Fact>
    Public Sub APurchaseOrderWithTwoLinesIsSavedUnderTheNextNumber()
        wp_Seed()
        clsDataStore.Access.UpdateStatement("UPDATE LastNo SET lnoLastNumber = 41 WHERE lnoType_lstID = 4")
        Dim lo_PO = NewPO()
        Assert.Equal("80000.5", lo_PO.txtTotalAmount.Text)
        lo_PO.tsbSave.PerformClick()
        Application.DoEvents()
        Assert.Contains("New PO No. 42", Messages)
        Assert.Equal(42L, Scalar("SELECT lnoLastNumber FROM LastNo WHERE lnoType_lstID = 4"))
        Assert.Equal(2L, Scalar("SELECT COUNT(*) FROM poDetail d JOIN poHeader h ON d.pohID = h.pohID WHERE h.pohNumber = 42 AND h.pohBillingType_lstID = 2"))
        lo_PO.Close()
    End Sub
End Class
