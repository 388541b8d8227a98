Imports System.Reflection

Public Class ServiceTests

    ''' <summary>
    ''' A customer with one installed card (card no. 1) under warranty until next year.
    ''' </summary>
    Private Sub AddCard()
        clsDataStore.Access.InsertStatement("INSERT INTO Customer(cusName, cusAddress, cusTelephone, cusIsActive) VALUES('Asha Rao', 'MG Road', '555-1', 1)")
        clsDataStore.Access.InsertStatement("INSERT INTO SerialNo(cusID, srnCardNo, srnSerialNumber, srnBrandName, SrnModelName, srnTon, srnWarrantyType_lstID, srnInstallationName, srnInstallationAddress, srnInstallationTelephone, srnAmcDate, srnAmcExpireDate) " & _
            "VALUES(1, 1, 'SN-1', 'Cool', 'X1', '1.5', 5, 'Asha Rao', 'MG Road', '555-1', '" & Format(Today.AddYears(-1), "yyyy/MM/dd") & "', '" & Format(Today.AddYears(1), "yyyy/MM/dd") & "')")
    End Sub

    ''' <summary>
    ''' A fresh database with the main window shown after its login, as the program starts: MDI
    ''' children of a hidden main window are never loaded under Mono.
    ''' </summary>
    Private Sub Start()
        FreshDatabase()
        If Not ow_Main.Visible Then
            OnDialog(Of frmLogin)(Sub(d)
                                      d.txtLogin.Text = "Admin"
                                      d.txtPassword.Text = "demo"
                                      d.btnOK.PerformClick()
                                  End Sub)
            ow_Main.Show()
            Application.DoEvents()
            ow_Main.tmrlogout.Stop()
        End If
    End Sub

    ''' <summary>
    ''' Clicks the first row of a grid, as a user picks it.
    ''' </summary>
    Private Sub Pick(ByVal Form As Object, ByVal Grid As DataGridView)
        Grid.CurrentCell = Grid.Rows(0).Cells.Cast(Of DataGridViewCell)().First(Function(c) c.Visible)
        Raise(Form, Grid.Name & "_CellClick", New DataGridViewCellEventArgs(Grid.CurrentCell.ColumnIndex, 0))
    End Sub

    ''' <summary>
    ''' Calls a handler of a form that only a label click or key press would reach.
    ''' </summary>
    Private Sub Raise(ByVal Target As Object, ByVal Handler As String, ByVal e As EventArgs)
        Target.GetType().GetMethod(Handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Target, New Object() {Target, e})
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Runs Fill on the next dialog of type T that opens, then lets it close itself.
    ''' </summary>
    Private Sub OnDialog(Of T As Form)(ByVal Fill As Action(Of T))
        Dim lo_Handler As EventHandler = Nothing
        lo_Handler = Sub(s, e)
                         Dim lo_Form = Application.OpenForms.OfType(Of T)().FirstOrDefault()
                         If lo_Form IsNot Nothing AndAlso lo_Form.Visible Then
                             RemoveHandler Application.Idle, lo_Handler
                             Fill(lo_Form)
                         End If
                     End Sub
        AddHandler Application.Idle, lo_Handler
    End Sub

    <Fact>
    Public Sub AComplaintForACardIsAssignedSolvedAndItsCallSlipPrinted()
        Start()
        AddCard()
        ow_Main.tsmiComplaint.PerformClick()
        Application.DoEvents()
        Dim lo_Comp As frmComplaint = objfrmComplaint
        lo_Comp.txtCardNo.Text = "1"
        Raise(lo_Comp, "lblGO_Click", EventArgs.Empty)
        Assert.Equal("Asha Rao", lo_Comp.cboCustomer.Text)
        Assert.Equal("Warranty", lo_Comp.cboWarrentyType.Text)
        lo_Comp.txtCompDetails.Text = "No cooling"
        lo_Comp.tsbSave.PerformClick()
        Application.DoEvents()
        Assert.Contains("Complaint No. 1", Messages)
        Assert.Equal(1L, CLng(Scalar("SELECT lnoLastNumber FROM LastNo WHERE lnoType_lstID = 1")))
        Assert.Equal(1L, CLng(Scalar("SELECT COUNT(1) FROM ServiceReminder WHERE compID = 1 AND srnID = 1")))
        Assert.True(CBool(Scalar("SELECT compInWarrenty FROM Complain WHERE compNumber = 1")))
        lo_Comp.Close()

        ' Assign: the complaint is on the list, which exports, and goes to technician 1 (Admin).
        ow_Main.tsmiAssign.PerformClick()
        Application.DoEvents()
        Dim lo_Assign As frmServiceAssign = objfrmServiceAssign
        Assert.Equal(1, lo_Assign.grdAssign.RowCount)
        lo_Assign.tsbExcel.PerformClick()
        Application.DoEvents()
        Assert.Contains("Data exported to Excel !", Messages)
        Pick(lo_Assign, lo_Assign.grdAssign)
        OnDialog(Of frmAssignDetails)(Sub(d)
                                          d.cboTechnician.SelectedValue = 1L
                                          d.tsbSave.PerformClick()
                                      End Sub)
        lo_Assign.btnAssign.PerformClick()
        Application.DoEvents()
        Assert.Equal(0, lo_Assign.grdAssign.RowCount)
        Assert.Equal(0L, CLng(Scalar("SELECT COUNT(1) FROM ServiceReminder")))
        Assert.Equal(1L, CLng(Scalar("SELECT svhAssigned_empId FROM ServiceHistory WHERE compID = 1 AND srnID = 1")))
        lo_Assign.Close()

        ' Solved: the call slip of the selected call, then the work done.
        ow_Main.tsmiSolved.PerformClick()
        Application.DoEvents()
        Dim lo_Solved As frmServiceSolved = objfrmServiceSolved
        Pick(lo_Solved, lo_Solved.grdSolved)
        lo_Solved.tsbCallSlip.PerformClick()
        Application.DoEvents()
        Assert.Contains("{CALL_SLIP.svhID} = 1", CType(objfrmCallSlip.crViewer.ReportSource, CrystalDecisions.CrystalReports.Engine.ReportDocument).RecordSelectionFormula)
        objfrmCallSlip.Close()
        Pick(lo_Solved, lo_Solved.grdSolved)
        OnDialog(Of frmSolvedDetails)(Sub(d)
                                          d.txtWorkDone.Text = "Gas refilled"
                                          d.tsbSave.PerformClick()
                                      End Sub)
        lo_Solved.btnSolved.PerformClick()
        Application.DoEvents()
        Assert.Equal(0, lo_Solved.grdSolved.RowCount)
        Assert.Equal("Gas refilled", Scalar("SELECT svhRemarks FROM ServiceHistory WHERE compID = 1 AND svhCompleted_EmpID = 1 AND svhCompletedDate IS NOT NULL"))
        lo_Solved.Close()
    End Sub

    <Fact>
    Public Sub TheTrialRefusesAnEleventhComplaintAndAComplaintNeedsNameAddressAndTelephone()
        Start()
        ow_Main.tsmiComplaint.PerformClick()
        Application.DoEvents()
        Dim lo_Comp As frmComplaint = objfrmComplaint
        lo_Comp.tsbSave.PerformClick()
        Application.DoEvents()
        Assert.Equal("Please enter a Name", lo_Comp.epComplaint.GetError(lo_Comp.cboCustomer))
        Assert.Equal("Please enter a Telephone No.", lo_Comp.epComplaint.GetError(lo_Comp.txtTelNo))
        For li_No As Integer = 1 To 10
            clsDataStore.Access.InsertStatement("INSERT INTO Complain(compNumber, compName) VALUES(" & li_No & ", 'x')")
        Next
        lo_Comp.cboCustomer.Text = "Ravi"
        lo_Comp.txtAddress.Text = "Park Street"
        lo_Comp.txtTelNo.Text = "555-2"
        lo_Comp.tsbSave.PerformClick()
        Application.DoEvents()
        Assert.Contains(Messages, Function(m) m.StartsWith("You have reached the maximum limit of 10 trial entries."))
        Assert.Equal(10L, CLng(Scalar("SELECT COUNT(1) FROM Complain")))
        lo_Comp.Close()
    End Sub

    <Fact>
    Public Sub AServiceBillWithTwoLinesTaxAndTermsIsSavedAndAnotherCancelled()
        Start()
        AddCard()
        clsDataStore.Access.InsertStatement("INSERT INTO ProductNonStock(nproName, nproRate, nproIsActive) VALUES('Gas refill', 100, 1)")
        clsDataStore.Access.InsertStatement("INSERT INTO Tax(taxName, taxPercentage, taxIsActive) VALUES('Service Tax', 10, 1)")
        ow_Main.tsmiServiceBill.PerformClick()
        Application.DoEvents()
        Dim lo_Bill As frmService_Bill = objfrmServiceBill
        lo_Bill.cboCustomer.SelectedValue = 1L
        Raise(lo_Bill, "cboCustomer_SelectionChangeCommitted", EventArgs.Empty)
        Assert.Equal("MG Road", lo_Bill.txtBillingAddress.Text)
        For Each ls_Qty As String In New String() {"2", "1"}
            OnDialog(Of frmSBProductNonStock)(Sub(d)
                                                  d.cboNonStockProduct.SelectedValue = 1L
                                                  d.txtQuantity.Text = ls_Qty
                                                  d.txtRate.Text = "100"
                                                  d.tsbSave.PerformClick()
                                              End Sub)
            lo_Bill.btnAdd.PerformClick()
            Application.DoEvents()
        Next
        OnDialog(Of frmSBTaxDetails)(Sub(d)
                                         d.cboTax.SelectedIndex = 0
                                         d.txtPercentage.Text = "10"
                                         d.tsbSave.PerformClick()
                                         d.tsbClose.PerformClick()
                                     End Sub)
        lo_Bill.btnTax.PerformClick()
        OnDialog(Of frmSBTermsandConditions)(Sub(d)
                                                 d.txtTermsandConditions.Text = "Payment in 7 days"
                                                 d.tsbSave.PerformClick()
                                                 d.tsbClose.PerformClick()
                                             End Sub)
        lo_Bill.btnTermsAndCondition.PerformClick()
        Assert.Equal("300", lo_Bill.txtGrossTotal.Text)
        Assert.Equal("330", lo_Bill.txtBilledAmount.Text)
        lo_Bill.tsbSave.PerformClick()
        Application.DoEvents()
        Assert.Contains("Service Bill No. 1", Messages)
        Assert.Equal(2L, CLng(Scalar("SELECT COUNT(1) FROM BillDetailService WHERE bhsID = 1")))
        Assert.Equal(30.0, CDbl(Scalar("SELECT btsAmount FROM BillTaxService WHERE bhsID = 1")))
        Assert.Equal("Payment in 7 days", Scalar("SELECT btcsDescription FROM BillTermsService WHERE bhsID = 1"))
        Assert.Equal(330.0, CDbl(Scalar("SELECT cusBilledAmount FROM Customer WHERE cusID = 1")))

        ' A second bill of 100, then cancelled: its amount comes off the customer again.
        lo_Bill.cboCustomer.SelectedValue = 1L
        Raise(lo_Bill, "cboCustomer_SelectionChangeCommitted", EventArgs.Empty)
        OnDialog(Of frmSBProductNonStock)(Sub(d)
                                              d.cboNonStockProduct.SelectedValue = 1L
                                              d.txtQuantity.Text = "1"
                                              d.txtRate.Text = "100"
                                              d.tsbSave.PerformClick()
                                          End Sub)
        lo_Bill.btnAdd.PerformClick()
        lo_Bill.tsbSave.PerformClick()
        Application.DoEvents()
        Assert.Equal(430.0, CDbl(Scalar("SELECT cusBilledAmount FROM Customer WHERE cusID = 1")))
        lo_Bill.txtSBBillNo.Text = "2"
        Raise(lo_Bill, "txtSBBillNo_KeyPress", New KeyPressEventArgs(ChrW(13)))
        TestSupport.Answer = DialogResult.Yes
        OnDialog(Of frmCancelSBBill)(Sub(d)
                                         d.txtCancelRemarks.Text = "Duplicate"
                                         d.tsbSave.PerformClick()
                                     End Sub)
        lo_Bill.tsbsbcancelbill.PerformClick()
        Application.DoEvents()
        Assert.True(lo_Bill.lblCancelRemarks.Visible)
        Assert.Equal("Duplicate", Scalar("SELECT bhsCancelledReason FROM BillHeaderService WHERE bhsNumber = 2"))
        Assert.Equal(330.0, CDbl(Scalar("SELECT cusBilledAmount FROM Customer WHERE cusID = 1")))
        lo_Bill.Close()
    End Sub

End Class
