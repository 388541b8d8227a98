''' <summary>
''' The Masters menu: each master form is opened from its menu item and saves, lists, edits and
''' deletes its records.
''' </summary>
Public Class MastersTests

    ''' <summary>
    ''' Opens a form from its menu item. The main window is never shown in the tests, so its child
    ''' gets no handle and no Load of its own: the Load that showing it raises is raised here.
    ''' </summary>
    Private Shared Sub Menu(ByVal Item As ToolStripMenuItem)
        ' Menu items are clicked for real; only the Load that showing the main window would raise
        ' has to be supplied below.
        Item.PerformClick()
        ' The form is taken as the last MDI child, so this relies on the click having just added
        ' the form as the newest child; a form that was already open would not be the one found.
        Dim lo_Form As Form = ow_Main.MdiChildren.Last()
        ' OnLoad is protected, so it is looked up with the NonPublic and Instance flags and
        ' invoked with EventArgs.Empty as its one argument; the form's Load handlers run here,
        ' before any field is set.
        lo_Form.GetType().GetMethod("OnLoad", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(lo_Form, {EventArgs.Empty})
        ' Lets messages posted by the click or by Load be handled before the test reads or fills
        ' the form.
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Toolbar buttons act on PerformClick here, unlike plain buttons (see Push); DoEvents then
    ''' drains what the click posted.
    ''' </summary>
    Private Shared Sub Click(ByVal Button As ToolStripButton)
        Button.PerformClick()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Clicks a button. The main window is never shown in the tests, so its child forms are
    ''' not visible and Button.PerformClick would do nothing.
    ''' </summary>
    Private Shared Sub Push(ByVal Button As Button)
        ' Raising the protected OnClick directly fires the Click handlers whether or not the
        ' button is visible.
        Button.GetType().GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Button, {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Picks the grid row whose second column holds Name, as a click on it does.
    ''' </summary>
    Private Shared Sub Pick(ByVal Grid As DataGridView, ByVal Name As String)
        ' Column index 1 is compared; CStr of an empty cell gives an empty string, so a blank row
        ' never matches a non-empty Name, and with duplicate names the top row wins.
        For Each lo_Row As DataGridViewRow In Grid.Rows
            If CStr(lo_Row.Cells(1).Value) = Name Then
                ' CurrentCell is set first so the click handler sees the same current row a real
                ' click would leave.
                Grid.CurrentCell = lo_Row.Cells(1)
                Grid.GetType().GetMethod("OnCellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Grid, {New DataGridViewCellEventArgs(1, lo_Row.Index)})
                Exit Sub
            End If
        Next
        ' Fails the test here when the row is missing, rather than at a later, less clear
        ' assertion.
        Throw New Exception(Name & " is not in the list")
    End Sub

    <Fact>
    Public Sub ARegionIsAddedFoundEditedAndDeleted()
        FreshDatabase()
        Menu(ow_Main.tsmiRegions)
        Dim lo_Form = objfrmRegion
        lo_Form.txtName.Text = "North"
        Click(lo_Form.tsbSave)
        ' Messages holds the texts shown by the forms during the test.
        Assert.Contains("Record Saved!", Messages)
        lo_Form.txtSearchName.Text = "Nor"
        Push(lo_Form.btnSearch)
        ' The partial text "Nor" must match North, and the grid must hold just that one row.
        Assert.Equal(1, lo_Form.grdRegion.RowCount)
        Pick(lo_Form.grdRegion, "North")
        lo_Form.txtName.Text = "North Zone"
        Click(lo_Form.tsbSave)
        ' COUNT(*) comes back as a Long, hence 1L. The later count of all regions being zero also
        ' shows that the edit renamed North rather than adding a second row.
        Assert.Equal(1L, Scalar("SELECT COUNT(*) FROM Region WHERE regName = 'North Zone'"))
        Pick(lo_Form.grdRegion, "North Zone")
        ' Set before the delete so its Yes/No question is answered Yes.
        TestSupport.Answer = DialogResult.Yes
        Click(lo_Form.tsbDelete)
        Assert.Equal(0L, Scalar("SELECT COUNT(*) FROM Region"))
        lo_Form.Close()
    End Sub
    <Fact>
    Public Sub ACustomerIsAddedFoundEditedAndDeletedUnlessABillUsesIt()
        FreshDatabase()
        ' Seeds two active values under parent 27 and two under 28, so the priority and customer
        ' type lists each have an item at index 1 to select.
        For Each ls_Row In {"27, 'High'", "27, 'Low'", "28, 'Corporate'", "28, 'Retail'"}
            clsDataStore.Access.InsertStatement("INSERT INTO sysChild (pstID, lstName, lstIsActive) VALUES (" & ls_Row & ", 1)")
        Next
        Menu(ow_Main.tsmiCustomer)
        Dim lo_Form = objfrmCustomer
        lo_Form.cboPriority.SelectedIndex = 1
        lo_Form.cboCusType.SelectedIndex = 1
        For Each ls_Name In {"Ravi Traders", "Sun Hotels"}
            lo_Form.txtName.Text = ls_Name
            lo_Form.txtAddress.Text = "12 Park Road"
            lo_Form.txtTelephone.Text = "555-0101"
            Click(lo_Form.tsbSave)
        Next
        ' The cleared form keeps no choice: the second customer is stored with none.
        Assert.Equal(0L, Scalar("SELECT cusPriority_LstID + cusType_LstID FROM Customer WHERE cusName = 'Sun Hotels'"))
        ' Both customers share the telephone 555-0101, so the single row expected below shows the
        ' name filter narrowing the search together with the number.
        lo_Form.txtSearchName.Text = "Ravi"
        lo_Form.txtSearchTNo.Text = "0101"
        Push(lo_Form.btnSearch)
        Assert.Equal(1, lo_Form.grdCustomer.RowCount)
        Pick(lo_Form.grdCustomer, "Ravi Traders")
        ' Picking the row loads the record back into the edit fields.
        Assert.Equal("12 Park Road", lo_Form.txtAddress.Text)
        lo_Form.txtTelephone.Text = "555-0199"
        Click(lo_Form.tsbSave)
        Assert.Equal("555-0199", Scalar("SELECT cusTelephone FROM Customer WHERE cusName = 'Ravi Traders'"))

        ' A bill header pointing at Sun Hotels makes that customer in use, so its delete must be
        ' refused.
        clsDataStore.Access.InsertStatement("INSERT INTO BillHeader (cusID) SELECT cusID FROM Customer WHERE cusName = 'Sun Hotels'")
        TestSupport.Answer = DialogResult.Yes
        ' The search left only Ravi Traders in the grid; Show All lists both again, or picking Sun
        ' Hotels would throw.
        Push(lo_Form.btnShowAll)
        Pick(lo_Form.grdCustomer, "Sun Hotels")
        Click(lo_Form.tsbDelete)
        Assert.Contains("Customer cannot be Deleted" & vbNewLine & "Orders, Bills, Cards, Complaints or Payments exist for this Customer.", Messages)
        Pick(lo_Form.grdCustomer, "Ravi Traders")
        Click(lo_Form.tsbDelete)
        ' The scalar reads the single remaining row: Ravi Traders was deleted and Sun Hotels kept.
        Assert.Equal("Sun Hotels", Scalar("SELECT cusName FROM Customer"))
        lo_Form.Close()
    End Sub

    <Fact>
    Public Sub AParentCompanyIsAdded()
        FreshDatabase()
        Menu(ow_Main.tsmiParentCompany)
        objfrmPCompany.txtName.Text = "Coolair Ltd"
        objfrmPCompany.txtContactPerson.Text = "Mr. Shah"
        Click(objfrmPCompany.tsbSave)
        ' Checks that the contact person is stored and that the new company is saved as active.
        Assert.Equal("Mr. Shah", Scalar("SELECT pcoContactPerson FROM ParentCompany WHERE pcoName = 'Coolair Ltd' AND pcoIsActive = 1"))
        Assert.Equal(1, objfrmPCompany.grdPCompany.RowCount)
        objfrmPCompany.Close()
    End Sub
    <Fact>
    Public Sub AParameterIsAddedToTheTypeTheCallerChoosesAndDeletedUnlessUsed()
        FreshDatabase()
        Menu(ow_Main.tsmiParameter)
        Dim lo_Form = objfrmParameter
        lo_Form.cboType.SelectedValue = esysParent.PaymentMode
        lo_Form.txtName.Text = "Cheque"
        Click(lo_Form.tsbSave)
        ' The saved value lands under parent id 23, the id this test expects for PaymentMode, and
        ' is active.
        Assert.Equal(1L, Scalar("SELECT COUNT(*) FROM sysChild WHERE pstID = 23 AND lstName = 'Cheque' AND lstIsActive = 1"))
        Assert.Equal(1, lo_Form.grdParameter.RowCount)
        lo_Form.cboType.SelectedValue = esysParent.WarrantyType
        ' Warranty was not added by the test, so it must already be present under WarrantyType in
        ' a fresh database.
        Pick(lo_Form.grdParameter, "Warranty")
        TestSupport.Answer = DialogResult.Yes
        ' A serial number pointing at list id 5 puts the picked parameter in use, so the delete
        ' below must be refused.
        clsDataStore.Access.InsertStatement("INSERT INTO SerialNo (srnWarrantyType_lstID) VALUES (5)")
        Click(lo_Form.tsbDelete)
        Assert.Contains("Parameter cannot be Deleted" & vbNewLine & "Products, Customers, Cards or Payments use this Parameter.", Messages)
        lo_Form.Close()
    End Sub

    <Fact>
    Public Sub AProductIsAddedWithItsBrandAndCapacity()
        FreshDatabase()
        ' One company and two capacities under parent 22: index 0 picks the only company, and
        ' index 1 picks the second capacity, which the query expects to be '2 Ton'.
        clsDataStore.Access.InsertStatement("INSERT INTO ParentCompany (pcoName, pcoIsActive) VALUES ('Coolair', 1)")
        clsDataStore.Access.InsertStatement("INSERT INTO sysChild (pstID, lstName, lstIsActive) VALUES (22, '1.5 Ton', 1)")
        clsDataStore.Access.InsertStatement("INSERT INTO sysChild (pstID, lstName, lstIsActive) VALUES (22, '2 Ton', 1)")
        Menu(ow_Main.tsmiProduct)
        Dim lo_Form = objfrmProduct
        lo_Form.txtName.Text = "CA-15"
        lo_Form.cboPCompany.SelectedIndex = 0
        lo_Form.cboCapacity.SelectedIndex = 1
        lo_Form.txtStreetPrice.Text = "32000"
        Click(lo_Form.tsbSave)
        ' The same query also checks proGenerateCard = 1, the company link and the capacity link;
        ' the price reads back as a Double.
        Assert.Equal(32000.0, Scalar("SELECT proStreetPrice FROM Product WHERE proName = 'CA-15' AND proGenerateCard = 1 " & _
                                     "AND pcoID = (SELECT pcoID FROM ParentCompany) AND proCapacity_lstID = (SELECT lstID FROM sysChild WHERE lstName = '2 Ton')"))
        ' The cleared form keeps no choice, and its empty stock type list clears without a message.
        lo_Form.txtName.Text = "CA-18"
        Click(lo_Form.tsbSave)
        ' A sum of zero for the three ids means each one was stored as 0.
        Assert.Equal(0L, Scalar("SELECT pcoID + proCapacity_lstID + proType_lstID FROM Product WHERE proName = 'CA-18'"))
        ' Exactly two messages, so the second save showed nothing besides its save notice.
        Assert.Equal({"Record Saved!", "Record Saved!"}, Messages)
        Pick(lo_Form.grdProduct, "CA-15")
        ' Picking the row sets the company list back to the stored company.
        Assert.Equal("Coolair", lo_Form.cboPCompany.Text)
        lo_Form.Close()
    End Sub

    <Fact>
    Public Sub ANonStockProductAndATaxAreAdded()
        FreshDatabase()
        Menu(ow_Main.tsmiNonStockProduct)
        objfrmNonStockProduct.txtName.Text = "Copper pipe"
        objfrmNonStockProduct.txtRate.Text = "450.5"
        Click(objfrmNonStockProduct.tsbSave)
        ' A fractional rate must be kept, not rounded.
        Assert.Equal(450.5, Scalar("SELECT nproRate FROM ProductNonStock WHERE nproName = 'Copper pipe'"))
        objfrmNonStockProduct.Close()

        Menu(ow_Main.tsmiTax)
        objfrmTax.txtName.Text = "TDS"
        objfrmTax.txtPercentage.Text = "2"
        objfrmTax.optDeduct.Checked = True
        Click(objfrmTax.tsbSave)
        ' Choosing Deduct must be stored as taxAddDeduct = 0.
        Assert.Equal(2.0, Scalar("SELECT taxPercentage FROM Tax WHERE taxName = 'TDS' AND taxAddDeduct = 0"))
        objfrmTax.Close()
    End Sub

    <Fact>
    Public Sub AnEmployeeIsAdded()
        FreshDatabase()
        Menu(ow_Main.tsmiEmployee)
        objfrmEmployee.txtName.Text = "Suresh"
        Click(objfrmEmployee.tsbSave)
        Assert.Equal(1L, Scalar("SELECT COUNT(*) FROM Employee WHERE empName = 'Suresh'"))
        objfrmEmployee.Close()
    End Sub

    <Fact>
    Public Sub AnEmptyNameOrAWrongNumberIsRefusedWithTheFormsMessage()
        FreshDatabase()
        Menu(ow_Main.tsmiCustomer)
        ' Saving an empty customer form must put the message on the name box's error provider.
        Click(objfrmCustomer.tsbSave)
        Assert.Equal("Please enter a Customer Name", objfrmCustomer.epCustomer.GetError(objfrmCustomer.txtName))
        objfrmCustomer.Close()
        Menu(ow_Main.tsmiTax)
        objfrmTax.txtName.Text = "VAT"
        ' A non-numeric percentage must be refused by the tax form's error provider.
        objfrmTax.txtPercentage.Text = "five"
        Click(objfrmTax.tsbSave)
        Assert.Equal("Please enter a valid Percentage", objfrmTax.epTax.GetError(objfrmTax.txtPercentage))
        objfrmTax.Close()
        ' Adds both table counts, so zero means neither refused form wrote a row.
        Assert.Equal(0L, Scalar("SELECT (SELECT COUNT(*) FROM Customer) + (SELECT COUNT(*) FROM Tax)"))
        Assert.DoesNotContain("Record Saved!", Messages)
    End Sub
End Class
