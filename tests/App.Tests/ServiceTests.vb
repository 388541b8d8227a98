''' <summary>
''' Drives the service screens end to end through the main window's menus, against a database that
''' FreshDatabase rebuilds for each test. Controls are set, buttons pressed and protected handlers
''' raised by reflection, then message-box text collected in Messages and table values read with
''' Scalar are checked. The tests rely on the fresh database numbering the rows they insert from 1,
''' so the customer, card, employee and history IDs they query are known. ShowDialog blocks, so each
''' OnDialog is registered before the button that opens that dialog, and Application.DoEvents after
''' a click lets idle handlers close message boxes and fill dialogs.
''' </summary>
Public Class ServiceTests

    ''' <summary>
    ''' A customer with one installed card (card no. 1) under warranty until next year.
    ''' </summary>
    Private Sub AddCard()
        ' Run after FreshDatabase, these inserts give the customer cusID 1 and the card srnID 1.
        ' The AMC period runs from a year ago to a year ahead, so the card is in force on the day
        ' the test runs. Dates are written as yyyy/MM/dd text inside the SQL literal.
        clsDataStore.Access.InsertStatement("INSERT INTO Customer(cusName, cusAddress, cusTelephone, cusIsActive) VALUES('Asha Rao', 'MG Road', '555-1', 1)")
        clsDataStore.Access.InsertStatement("INSERT INTO SerialNo(cusID, srnCardNo, srnSerialNumber, srnBrandName, SrnModelName, srnTon, srnWarrantyType_lstID, srnInstallationName, srnInstallationAddress, srnInstallationTelephone, srnAmcDate, srnAmcExpireDate) " & _
            "VALUES(1, 1, 'SN-1', 'Cool', 'X1', '1.5', 5, 'Asha Rao', 'MG Road', '555-1', '" & Format(Today.AddYears(-1), "yyyy/MM/dd") & "', '" & Format(Today.AddYears(1), "yyyy/MM/dd") & "')")
    End Sub

    ''' <summary>
    ''' One complaint goes through every stage: it is logged against card 1, assigned to employee 1,
    ''' held as pending once and then solved. Each stage moves it between tables: ServiceReminder
    ''' while it waits, then a ServiceHistory row that the assignment creates and the solving
    ''' completes.
    ''' </summary>
    <Fact>
    Public Sub AComplaintForACardIsAssignedSolvedAndItsCallSlipPrinted()
        FreshDatabase()
        AddCard()
        ' The menu item opens the complaint form as a child of the main window and stores it in
        ' objfrmComplaint; DoEvents lets it finish loading first.
        ow_Main.tsmiComplaint.PerformClick()
        Application.DoEvents()
        Dim lo_Comp As frmComplaint = objfrmComplaint
        lo_Comp.txtCardNo.Text = "1"
        ' The card number is looked up through the label's click handler, as a user's click does;
        ' it fills the customer and warranty type from card 1.
        Raise(lo_Comp.lblGO, "OnClick", EventArgs.Empty)
        Assert.Equal("Asha Rao", lo_Comp.cboCustomer.Text)
        Assert.Equal("Warranty", lo_Comp.cboWarrentyType.Text)
        lo_Comp.txtCompDetails.Text = "No cooling"
        ' Saving numbers the complaint, so the assertions that follow see complaint number 1, the
        ' LastNo counter for type 1 moved to 1, a reminder row linking the complaint to card 1,
        ' and the in-warranty flag set because the card's expiry is still ahead.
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
        ' Only the new, unassigned complaint is on the list.
        Assert.Equal(1, lo_Assign.grdAssign.RowCount)
        lo_Assign.tsbExcel.PerformClick()
        Application.DoEvents()
        Assert.Contains("Data exported to Excel !", Messages)
        ClickRow(lo_Assign.grdAssign, 0)
        ' Registered before btnAssign, because btnAssign shows the details dialog modally and does
        ' not return until the handler has filled and saved it.
        OnDialog(Of frmAssignDetails)(Sub(d)
                                          d.cboTechnician.SelectedValue = 1L
                                          d.tsbSave.PerformClick()
                                      End Sub)
        lo_Assign.btnAssign.PerformClick()
        Application.DoEvents()
        ' Assigning takes the complaint off both the list and ServiceReminder, and records the
        ' technician on a new ServiceHistory row for complaint 1 and card 1.
        Assert.Equal(0, lo_Assign.grdAssign.RowCount)
        Assert.Equal(0L, CLng(Scalar("SELECT COUNT(1) FROM ServiceReminder")))
        Assert.Equal(1L, CLng(Scalar("SELECT svhAssigned_empId FROM ServiceHistory WHERE compID = 1 AND srnID = 1")))
        lo_Assign.Close()

        ' Solved: the call slip of the selected call, then the work done.
        ow_Main.tsmiSolved.PerformClick()
        Application.DoEvents()
        Dim lo_Solved As frmServiceSolved = objfrmServiceSolved
        ClickRow(lo_Solved.grdSolved, 0)
        lo_Solved.tsbCallSlip.PerformClick()
        Application.DoEvents()
        ' The call slip report is limited to svhID 1, the history row that the assignment created.
        Assert.Contains("{CALL_SLIP.svhID} = 1", CType(objfrmCallSlip.crViewer.ReportSource, CrystalDecisions.CrystalReports.Engine.ReportDocument).RecordSelectionFormula)
        objfrmCallSlip.Close()
        ' The row is clicked again before each button, as a user selects the call before acting on
        ' it.
        ClickRow(lo_Solved.grdSolved, 0)
        OnDialog(Of frmPendingDetails)(Sub(d)
                                           d.txtPendingRemarks.Text = "Part awaited"
                                           d.tsbSave.PerformClick()
                                       End Sub)
        lo_Solved.btnPending.PerformClick()
        ' Marking the call pending keeps it on the solved list, so the same row can still be
        ' solved.
        Assert.Equal(1, lo_Solved.grdSolved.RowCount)
        ClickRow(lo_Solved.grdSolved, 0)
        OnDialog(Of frmSolvedDetails)(Sub(d)
                                          d.txtWorkDone.Text = "Gas refilled"
                                          d.tsbSave.PerformClick()
                                      End Sub)
        lo_Solved.btnSolved.PerformClick()
        Application.DoEvents()
        ' Solving removes the call from the list and completes the same history row: the work done
        ' goes into svhRemarks, with the completing employee 1 and a completion date.
        Assert.Equal(0, lo_Solved.grdSolved.RowCount)
        Assert.Equal("Gas refilled", Scalar("SELECT svhRemarks FROM ServiceHistory WHERE compID = 1 AND svhCompleted_EmpID = 1 AND svhCompletedDate IS NOT NULL"))
        lo_Solved.Close()
    End Sub

    ''' <summary>
    ''' Saving a blank complaint sets errors on the name and telephone fields. Ten complaint rows
    ''' are then inserted directly, so the next save meets the trial limit and adds nothing.
    ''' </summary>
    <Fact>
    Public Sub TheTrialRefusesAnEleventhComplaintAndAComplaintNeedsNameAddressAndTelephone()
        FreshDatabase()
        ow_Main.tsmiComplaint.PerformClick()
        Application.DoEvents()
        Dim lo_Comp As frmComplaint = objfrmComplaint
        lo_Comp.tsbSave.PerformClick()
        Application.DoEvents()
        Assert.Equal("Please enter a Name", lo_Comp.epComplaint.GetError(lo_Comp.cboCustomer))
        Assert.Equal("Please enter a Telephone No.", lo_Comp.epComplaint.GetError(lo_Comp.txtTelNo))
        ' Minimal complaint rows numbered 1 to 10; only their count matters to the limit.
        For li_No As Integer = 1 To 10
            clsDataStore.Access.InsertStatement("INSERT INTO Complain(compNumber, compName) VALUES(" & li_No & ", 'x')")
        Next
        lo_Comp.cboCustomer.Text = "Ravi"
        lo_Comp.txtAddress.Text = "Park Street"
        lo_Comp.txtTelNo.Text = "555-2"
        lo_Comp.tsbSave.PerformClick()
        Application.DoEvents()
        ' StartsWith, because the refusal message carries more text after its first sentence.
        Assert.Contains(Messages, Function(m) m.StartsWith("You have reached the maximum limit of 10 trial entries."))
        Assert.Equal(10L, CLng(Scalar("SELECT COUNT(1) FROM Complain")))
        lo_Comp.Close()
    End Sub

    ''' <summary>
    ''' Two lines at rate 100, with quantities 2 and 1, give a gross total of 2×100 + 1×100 = 300;
    ''' 10% tax adds 30, so the bill is 330. The customer's billed amount grows with each saved
    ''' bill, 330 then 330 + 100 = 430, and cancelling the second bill takes its 100 off again, back
    ''' to 330.
    ''' </summary>
    <Fact>
    Public Sub AServiceBillWithTwoLinesTaxAndTermsIsSavedAndAnotherCancelled()
        FreshDatabase()
        AddCard()
        clsDataStore.Access.InsertStatement("INSERT INTO ProductNonStock(nproName, nproRate, nproIsActive) VALUES('Gas refill', 100, 1)")
        clsDataStore.Access.InsertStatement("INSERT INTO Tax(taxName, taxPercentage, taxIsActive) VALUES('Service Tax', 10, 1)")
        ow_Main.tsmiServiceBill.PerformClick()
        Application.DoEvents()
        Dim lo_Bill As frmService_Bill = objfrmServiceBill
        ' Setting SelectedValue does not raise SelectionChangeCommitted, so the handler is raised
        ' directly, as a user's pick does; that handler fills the billing address.
        lo_Bill.cboCustomer.SelectedValue = 1L
        Raise(lo_Bill.cboCustomer, "OnSelectionChangeCommitted", EventArgs.Empty)
        Assert.Equal("MG Road", lo_Bill.txtBillingAddress.Text)
        ' OnDialog removes its handler after the first dialog it fills, so each line registers a
        ' new one before btnAdd. The lambda uses that pass's quantity.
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
        ' The fill presses close after save, so the tax dialog is closed and the modal btnTax call
        ' can return; the terms dialog below is handled the same way.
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
        ' Both lines and the single tax row are stored under bill header 1. The tax amount is 10%
        ' of 300, which is 30.
        Assert.Equal(2L, CLng(Scalar("SELECT COUNT(1) FROM BillDetailService WHERE bhsID = 1")))
        Assert.Equal(30.0, CDbl(Scalar("SELECT btsAmount FROM BillTaxService WHERE bhsID = 1")))
        Assert.Equal("Payment in 7 days", Scalar("SELECT btcsDescription FROM BillTermsService WHERE bhsID = 1"))
        Assert.Equal(330.0, CDbl(Scalar("SELECT cusBilledAmount FROM Customer WHERE cusID = 1")))

        ' A second bill of 100, then cancelled: its amount comes off the customer again.
        lo_Bill.cboCustomer.SelectedValue = 1L
        Raise(lo_Bill.cboCustomer, "OnSelectionChangeCommitted", EventArgs.Empty)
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
        ' Pressing Enter in the bill number box loads bill 2, so the cancel acts on that bill.
        lo_Bill.txtSBBillNo.Text = "2"
        Raise(lo_Bill.txtSBBillNo, "OnKeyPress", New KeyPressEventArgs(ChrW(13)))
        ' Answer is set to Yes so that the cancel's confirmation message box is answered Yes.
        TestSupport.Answer = DialogResult.Yes
        OnDialog(Of frmCancelSBBill)(Sub(d)
                                         d.txtCancelRemarks.Text = "Duplicate"
                                         d.tsbSave.PerformClick()
                                     End Sub)
        lo_Bill.tsbsbcancelbill.PerformClick()
        Application.DoEvents()
        Assert.True(lo_Bill.lblCancelRemarks.Visible)
        Assert.Equal("Duplicate", Scalar("SELECT bhsCancelledReason FROM BillHeaderService WHERE bhsNumber = 2"))
        ' The cancelled bill's 100 is subtracted again: 430 − 100 = 330.
        Assert.Equal(330.0, CDbl(Scalar("SELECT cusBilledAmount FROM Customer WHERE cusID = 1")))
        lo_Bill.Close()
    End Sub

    ''' <summary>
    ''' Saving a new AMC card with no customer or serial number sets errors on both fields. A valid
    ''' card is then saved with an AMC date a year ago, so it has already expired and appears for
    ''' renewal. The renewal links a new card to the old one and cancels the old card, and the AMC
    ''' letter report is filtered first for one card and then for a range.
    ''' </summary>
    <Fact>
    Public Sub ANewAMCCardIsRenewedAsALinkedCardAndItsLetterShowsIt()
        FreshDatabase()
        clsDataStore.Access.InsertStatement("INSERT INTO Customer(cusName, cusAddress, cusTelephone, cusIsActive) VALUES('Asha Rao', 'MG Road', '555-1', 1)")
        ow_Main.tsmiNewAMC.PerformClick()
        Application.DoEvents()
        Dim lo_New As frmNewAMC = objfrmNewAMC
        lo_New.tsbSave.PerformClick()
        Assert.Equal("Please select a Customer", lo_New.epNewAMC.GetError(lo_New.cboCustomer))
        Assert.Equal("Please enter a Serial No", lo_New.epNewAMC.GetError(lo_New.txtSerialNo))
        ' SelectionChangeCommitted is raised by hand, because only that handler copies the
        ' customer's address into the form.
        lo_New.cboCustomer.SelectedValue = 1L
        Raise(lo_New.cboCustomer, "OnSelectionChangeCommitted", EventArgs.Empty)
        Assert.Equal("MG Road", lo_New.txtAddress.Text)
        lo_New.txtSerialNo.Text = "SN-9"
        lo_New.dtpAMCDate.Value = Today.AddYears(-1)
        lo_New.txtAMCAmount.Text = "1500"
        lo_New.tsbSave.PerformClick()
        Application.DoEvents()
        ' The card takes number 1, and the LastNo counter for type 7 moves to 1.
        Assert.Contains("New Card No. 1", Messages)
        Assert.Equal(1L, CLng(Scalar("SELECT lnoLastNumber FROM LastNo WHERE lnoType_lstID = 7")))
        ' The expiry is one day short of a year after the AMC date. A date of today minus one year
        ' therefore gives yesterday, so the card is already expired.
        Assert.Equal(Today.AddDays(-1), CDate(Scalar("SELECT srnAmcExpireDate FROM SerialNo WHERE srnCardNo = 1 AND srnBillingType_lstID = 4 AND cusID = 1")))
        lo_New.Close()

        ' Renew: the expired card is on the list; its new period starts the day after it ended.
        ow_Main.tsmiRenewAMC.PerformClick()
        Application.DoEvents()
        Dim lo_Renew As frmRenewAMC = objfrmRenewAMC
        ' Clicking the expired card's row loads it. The renewal period starts on the day after the
        ' old expiry, and that day is today.
        ClickRow(lo_Renew.grdRenewAMC, 0)
        Assert.Equal("SN-9", lo_Renew.txtSerialNo.Text)
        Assert.Equal(Today, lo_Renew.dtpAMCDate.Value.Date)
        lo_Renew.txtAMCAmount.Text = "1600"
        lo_Renew.tsbSave.PerformClick()
        Application.DoEvents()
        ' Renewing creates card 2 linked to the old row through srnold_SrnID with the new amount,
        ' and writes a cancel reason on card 1. The list is left empty: card 1 is cancelled and
        ' card 2 has not expired.
        Assert.Contains("Card No. 1 is renewed as Card No. 2", Messages)
        Assert.Equal(0, lo_Renew.grdRenewAMC.RowCount)
        Assert.Equal(1600.0, CDbl(Scalar("SELECT srnAmcAmount FROM SerialNo WHERE srnCardNo = 2 AND srnold_SrnID = 1 AND srnSerialNumber = 'SN-9' AND srnCancelledDate IS NULL")))
        Assert.Equal("Renewed as Card No. 2", Scalar("SELECT srnCancelledReason FROM SerialNo WHERE srnCardNo = 1"))

        ' The AMC letter of the renewed card, then of the cards expiring in a range.
        lo_Renew.txtCardNo.Text = "2"
        Raise(lo_Renew.txtCardNo, "OnKeyPress", New KeyPressEventArgs(ChrW(13)))
        lo_Renew.tsbAMCLetter.PerformClick()
        Application.DoEvents()
        Dim lo_Letter As frmAMCLetter_Report = objfrmAMCLetterReport
        Assert.Equal("{AMC_Letter.srnID} = 2", CType(lo_Letter.crViewer.ReportSource, CrystalDecisions.CrystalReports.Engine.ReportDocument).RecordSelectionFormula)
        ' btnshow replaces the single-card filter with one for uncancelled cards expiring from a
        ' date onward. Only its prefix is checked, because the date part follows the picker
        ' values.
        lo_Letter.btnshow.PerformClick()
        Assert.StartsWith("ISNULL({AMC_Letter.srnCancelledDate}) AND {AMC_Letter.srnAmcExpireDate} >= Date(", CType(lo_Letter.crViewer.ReportSource, CrystalDecisions.CrystalReports.Engine.ReportDocument).RecordSelectionFormula)
        lo_Letter.Close()
        lo_Renew.Close()
    End Sub

    ''' <summary>
    ''' Saving a new AMC start date moves the expiry to one day short of a year later. The history
    ''' rows on the card keep their assigned employee, including a row whose assigned employee is
    ''' NULL.
    ''' </summary>
    <Fact>
    Public Sub ACardsAMCDatesAreChangedAndSaved()
        FreshDatabase()
        AddCard()
        ' Inserted after the seeded Admin, this employee takes ID 2, which is the assigned
        ' employee on the first history row.
        clsDataStore.Access.InsertStatement("INSERT INTO Employee(dsgId, empName, empIsActive) VALUES(193, 'Mohan', 1)")
        clsDataStore.Access.InsertStatement("INSERT INTO ServiceHistory(cusID, srnID, svhAssignedDate, svhAssigned_empID, svhCompletedDate, svhCompleted_EmpID, svhRemarks) VALUES(1, 1, '2026/03/01', 2, '2026/03/02', 1, 'Gas refilled')")
        clsDataStore.Access.InsertStatement("INSERT INTO ServiceHistory(cusID, srnID, svhAssignedDate, svhAssigned_empID, svhCompletedDate, svhCompleted_EmpID, svhRemarks) VALUES(1, 1, '2026/03/03', NULL, '2026/03/04', 1, 'Filter cleaned')")
        ow_Main.tsmiCardNO.PerformClick()
        Application.DoEvents()
        Dim lo_Card As frmCardNo = objfrmCardNo
        lo_Card.txtCardNo.Text = "1"
        ' Pressing Enter in the card number box loads card 1 into the form.
        Raise(lo_Card.txtCardNo, "OnKeyPress", New KeyPressEventArgs(ChrW(13)))
        Assert.Equal("SN-1", lo_Card.txtSerialNo.Text)
        OnDialog(Of frmChangeAMCDate)(Sub(d)
                                          d.dtpAMCDate.Value = New Date(2026, 3, 10)
                                          d.tsbSave.PerformClick()
                                      End Sub)
        ' btnDate shows the dialog filled above; the card is written only when the form's own save
        ' is pressed.
        lo_Card.btnDate.PerformClick()
        lo_Card.tsbSave.PerformClick()
        Application.DoEvents()
        Assert.Contains("Record Saved ", Messages)
        Assert.Equal(New Date(2026, 3, 10), CDate(Scalar("SELECT srnAmcDate FROM SerialNo WHERE srnID = 1")))
        ' A start date of 10 March gives an expiry of 9 March in the next year.
        Assert.Equal(New Date(2027, 3, 9), CDate(Scalar("SELECT srnAmcExpireDate FROM SerialNo WHERE srnID = 1")))
        Assert.Equal(2L, CLng(Scalar("SELECT svhAssigned_empID FROM ServiceHistory WHERE svhID = 1")))
        lo_Card.Close()
    End Sub

    ''' <summary>
    ''' The card is found through the installation-name search and moved to the second customer
    ''' through the change-customer dialog. After the save, the card row points at cusID 2.
    ''' </summary>
    <Fact>
    Public Sub ACardsCustomerIsChangedAndSaved()
        FreshDatabase()
        AddCard()
        clsDataStore.Access.InsertStatement("INSERT INTO Customer(cusName, cusAddress, cusTelephone, cusIsActive) VALUES('Ravi Kumar', 'Park Street', '555-2', 1)")
        ow_Main.tsmiCardNO.PerformClick()
        Application.DoEvents()
        Dim lo_Card As frmCardNo = objfrmCardNo
        ' The search fields are in a collapsible group, so it is expanded before the name is
        ' typed.
        lo_Card.uegbCardSearch.Expanded = True
        lo_Card.txtInstallationName_Search.Text = "Asha"
        lo_Card.btnSearch.PerformClick()
        ClickRow(lo_Card.grdCardNo, 0)
        Assert.Equal("Asha Rao", lo_Card.txtCustomer.Text)
        OnDialog(Of frmChangeCustomerDetails)(Sub(d)
                                                  ' Typing part of the name and pressing search fills
                                                  ' the dialog's list, and the first match is then
                                                  ' picked.
                                                  d.cboCustomer.Text = "Ravi"
                                                  d.btnCusSearch.PerformClick()
                                                  d.cboCustomer.SelectedIndex = 0
                                                  d.tsbSave.PerformClick()
                                              End Sub)
        lo_Card.btnChangeCustomer.PerformClick()
        Assert.Equal("Ravi Kumar", lo_Card.txtCustomer.Text)
        lo_Card.tsbSave.PerformClick()
        Application.DoEvents()
        Assert.Contains("Record Saved ", Messages)
        Assert.Equal(2L, CLng(Scalar("SELECT cusID FROM SerialNo WHERE srnID = 1")))
        lo_Card.Close()
    End Sub

    ''' <summary>
    ''' Opens card 1, changes its first work-done row to done on 5 March 2026 (and its remarks, when
    ''' Remarks is given), and saves the card.
    ''' </summary>
    Private Function SaveWorkDone(ByVal Remarks As String) As frmCardNo
        ' Both work-done tests start from card 1 and save through the card form. The history row's
        ' date and remarks change only through the details dialog and the card's save.
        ow_Main.tsmiCardNO.PerformClick()
        Application.DoEvents()
        Dim lo_Card As frmCardNo = objfrmCardNo
        lo_Card.txtCardNo.Text = "1"
        Raise(lo_Card.txtCardNo, "OnKeyPress", New KeyPressEventArgs(ChrW(13)))
        ' The work-done grid is on the tab at index 2, which is selected before the grid's first
        ' row is clicked.
        lo_Card.utccardno.Tabs(2).Selected = True
        ClickRow(lo_Card.grdServiceDone, 0)
        OnDialog(Of frmChangeWorkDoneDetails)(Sub(d)
                                                  d.dtpServiceDoneDate.Value = New Date(2026, 3, 5)
                                                  ' Nothing leaves the row's existing remarks
                                                  ' untouched, so a row without remarks can be saved
                                                  ' as it is.
                                                  If Remarks IsNot Nothing Then d.txtServiceDoneRemarks.Text = Remarks
                                                  d.tsbSave.PerformClick()
                                              End Sub)
        lo_Card.btnChangeDetails.PerformClick()
        lo_Card.tsbSave.PerformClick()
        Application.DoEvents()
        ' The form is returned still open, so that the caller can check the database and then
        ' close it.
        Return lo_Card
    End Function

    ''' <summary>
    ''' The new remarks and completion date are written to history row 1. The assigned employee 2
    ''' and the completing employee 1 are still on that row.
    ''' </summary>
    <Fact>
    Public Sub ACardsWorkDoneDetailsAreChangedAndSaved()
        FreshDatabase()
        AddCard()
        clsDataStore.Access.InsertStatement("INSERT INTO Employee(dsgId, empName, empIsActive) VALUES(193, 'Mohan', 1)")
        clsDataStore.Access.InsertStatement("INSERT INTO ServiceHistory(cusID, srnID, svhAssignedDate, svhAssigned_empID, svhCompletedDate, svhCompleted_EmpID, svhRemarks) VALUES(1, 1, '2026/03/01', 2, '2026/03/02', 1, 'Gas refilled')")
        Dim lo_Card = SaveWorkDone("Fan replaced")
        Assert.Contains("Record Saved ", Messages)
        Assert.Equal("Fan replaced", Scalar("SELECT svhRemarks FROM ServiceHistory WHERE svhID = 1 AND svhAssigned_empID = 2 AND svhCompleted_EmpID = 1"))
        Assert.Equal(New Date(2026, 3, 5), CDate(Scalar("SELECT svhCompletedDate FROM ServiceHistory WHERE svhID = 1")))
        lo_Card.Close()
    End Sub

    ''' <summary>
    ''' The assigned employee has left, and the row has a record number but no remarks. A save that
    ''' changes only the date must keep employee 2 and the record number on the row.
    ''' </summary>
    <Fact>
    Public Sub AWorkDoneRowOfALeftEmployeeWithoutRemarksKeepsItsEmployeeAndRecordNo()
        FreshDatabase()
        AddCard()
        clsDataStore.Access.InsertStatement("INSERT INTO Employee(dsgId, empName, empIsActive) VALUES(193, 'Mohan', 0)")
        clsDataStore.Access.InsertStatement("INSERT INTO ServiceHistory(cusID, srnID, svhAssignedDate, svhAssigned_empID, svhCompletedDate, svhCompleted_EmpID, svhRecordNo) VALUES(1, 1, '2026/03/01', 2, '2026/03/02', 1, 'R-7')")
        Dim lo_Card = SaveWorkDone(Nothing)
        Assert.Contains("Record Saved ", Messages)
        Assert.Equal(2L, CLng(Scalar("SELECT svhAssigned_empID FROM ServiceHistory WHERE svhID = 1")))
        Assert.Equal("R-7", Scalar("SELECT svhRecordNo FROM ServiceHistory WHERE svhID = 1"))
        Assert.Equal(New Date(2026, 3, 5), CDate(Scalar("SELECT svhCompletedDate FROM ServiceHistory WHERE svhID = 1")))
        lo_Card.Close()
    End Sub

End Class
