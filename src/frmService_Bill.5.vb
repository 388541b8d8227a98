Namespace Organizer
Partial Public Class frmService_Bill
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region "Event"

    Private Sub frmService_Bill_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            ' Clears the shared reference to this form. Code that tests such a reference for
            ' Nothing, as btnAddCus_Click does for the customer form, then finds no open bill
            ' form.
            objfrmServiceBill = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub tsbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub tsbDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbDelete.Click
        Try
            wp_Delete()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Saves as Save does, then prints the bill just saved before the form is reset.
    ''' </summary>
    Private Sub tsbSavePrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSavePrint.Click
        Dim ll_Total As Long
        Dim ls_Subject As String
        Me.Cursor = Cursors.WaitCursor
        Try
            ' For license type 0, the count of every service bill, across all departments and
            ' years, is checked against log_DataLock. At or past that limit, the user is offered a
            ' mail link and nothing is saved.
            If lg_LicenseType = 0 Then
                ll_Total = clsDataStore.Access.GetSingleValue("SELECT COUNT(1) FROM BillHeaderService")
                If ll_Total >= log_DataLock Then
                    If MsgBox("You have reached the maximum limit of 10 trial entries." & vbNewLine & _
                           "If you wish to purchase kindly mail us at sales@vendor.example" & _
                           vbNewLine & vbNewLine & "Do you wish to mail now ?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "ORGANiZER") = vbYes Then
                        ls_Subject = "mailto:" + "sales@vendor.example support@vendor.example" + "?subject=" + "Intersted to buy Organizer " & Product_Edition & " Edition"
                        wp_ProcessInfo(ls_Subject)
                    End If
                    ' The cursor is reset here because Exit Sub skips the reset at the end.
                    Me.Cursor = Cursors.Arrow
                    Exit Sub
                End If
            End If
            If wf_Isvalid() = True Then
                ' A wl_BhsID of 0 means no saved bill is loaded, so the bill is added; otherwise
                ' the loaded bill is updated.
                If wl_BhsID = 0 Then
                    wp_Add()
                Else
                    wp_Edit()
                End If
                ' The header list is refreshed first so the saved bill appears in it.
                ' wp_TrialCount runs only after the save and the reset.
                wp_FillGridBillHeader()
                wp_GetReport()
                wp_New()
                wp_TrialCount()
                cboCustomer.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        ' This reset sits outside the Try, so it also runs after an error.
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnCusSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCusSearch.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_FillCboSearch(cboCustomer)
            cboCustomer.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnRefCus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefCus.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Reloads the customer list, for example after a customer has been added in the
            ' customer form.
            wp_FillComboCustomer()
            cboCustomer.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnAddCus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddCus.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Only one customer form is kept: an open one is brought forward rather than a second
            ' one opened.
            If IsNothing(objfrmCustomer) Then
                objfrmCustomer = New frmCustomer
                objfrmCustomer.MdiParent = ow_Main
                objfrmCustomer.Show()
            Else
                objfrmCustomer.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub cboCustomer_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboCustomer.KeyPress
        Me.Cursor = Cursors.WaitCursor
        Try
            If Asc(e.KeyChar) = 13 Then
                ' Pressing Enter in the customer combo runs the same search as the search button.
                wp_FillCboSearch(cboCustomer)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub cboCustomer_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCustomer.SelectionChangeCommitted
        Try
            ' wl_CusID is also the id wp_CancelBill hands to the cancel dialog.
            wl_CusID = cboCustomer.SelectedValue
            wp_RetrieveCusAdd()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' A new line is edited in frmSBProductNonStock on the bill's own detail table.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Try
            objfrmSBNonstockProduct = New frmSBProductNonStock
            ' StaticID 0 asks for a new line. Both tables are passed by reference, so the dialog
            ' writes into the bill directly.
            objfrmSBNonstockProduct.StaticID = 0
            objfrmSBNonstockProduct.NonStockProduct = odt_SBillDetails
            objfrmSBNonstockProduct.TaxDetails = odt_STax
            objfrmSBNonstockProduct.ShowDialog()
            ' Totals are reworked after the dialog closes, whether or not a line was saved.
            wp_CalTotalAmount()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            objfrmSBNonstockProduct = Nothing
        End Try
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Try
            If grdServiceBillDetails.RowCount = 0 OrElse IsNothing(grdServiceBillDetails.CurrentRow) Then
                MsgBox("Please select a Record to edit", MsgBoxStyle.Exclamation, "ORGANiZER")
                Exit Sub
            End If
            objfrmSBNonstockProduct = New frmSBProductNonStock
            ' The grid's BdsStaticID tells the dialog which line of the detail table to edit.
            objfrmSBNonstockProduct.StaticID = CLng(grdServiceBillDetails.CurrentRow.Cells("BdsStaticID").Value)
            objfrmSBNonstockProduct.NonStockProduct = odt_SBillDetails
            objfrmSBNonstockProduct.TaxDetails = odt_STax
            objfrmSBNonstockProduct.ShowDialog()
            wp_CalTotalAmount()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ' The shared dialog reference is cleared whether or not the edit failed.
            objfrmSBNonstockProduct = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' The line is flagged IsDeleted for the save; the taxes were worked out on the old lines, so
    ''' they are dropped as a line save drops them.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim odr As DataRow
        Try
            If grdServiceBillDetails.RowCount = 0 OrElse IsNothing(grdServiceBillDetails.CurrentRow) Then
                MsgBox("Please select a Record to delete", MsgBoxStyle.Exclamation, "ORGANiZER")
                Exit Sub
            End If
            ' A BdsStaticID with no matching key makes Find return Nothing, and the resulting
            ' error is shown.
            odt_SBillDetails.Rows.Find(CLng(grdServiceBillDetails.CurrentRow.Cells("BdsStaticID").Value)).Item("IsDeleted") = True
            ' Every tax row is flagged, so the bill has no taxes until they are added again.
            For Each odr In odt_STax.Rows
                odr("IsDeleted") = True
            Next
            wp_CalTotalAmount()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' The taxes are edited on the bill's tax table; their total then goes into the tax box.
    ''' </summary>
    Private Sub btnTax_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTax.Click
        Dim lFrm As New frmSBTaxDetails
        Dim odr As DataRow
        Dim ld_Tax As Double
        Try
            ' Taxes can be edited only once the bill has a line; with no lines, nothing happens.
            If grdServiceBillDetails.RowCount > 0 Then
                lFrm.TaxDetails = odt_STax
                lFrm.BillDetail = odt_SBillDetails
                lFrm.ShowDialog()
                ' A running total of the live taxes is kept, rounded at each step, so taxes of 75
                ' and 12.5 give 87.5.
                For Each odr In odt_STax.Rows
                    If odr("IsDeleted") = False Then ld_Tax = Math.Round(ld_Tax + odr("btsAmount"), 2)
                Next
                txtTaxAmount.Text = ld_Tax
                ' Setting the tax box does not fire txtGrossTotal_TextChanged, so the billed
                ' amount is set here: a gross of 1500 with 87.5 tax gives 1587.5.
                txtBilledAmount.Text = Math.Round(Val(txtGrossTotal.Text) + ld_Tax, 2)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            lFrm = Nothing
        End Try
    End Sub

    Private Sub btnTermsAndCondition_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTermsAndCondition.Click
        Dim lFrm As New frmSBTermsandConditions
        Try
            lFrm.TermsAndConditions = odt_TermsAndConditions
            lFrm.ShowDialog()
            ' The caption counts only the live terms, for example "Terms and Conditions (3)".
            btnTermsAndCondition.Text = "Terms and Conditions (" & odt_TermsAndConditions.Select("IsDeleted = FALSE").Length & ")"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            lFrm = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' The billed amount follows the gross total: gross plus tax.
    ''' </summary>
    Private Sub txtGrossTotal_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGrossTotal.TextChanged
        Try
            txtBilledAmount.Text = Math.Round(Val(txtGrossTotal.Text) + Val(txtTaxAmount.Text), 2)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub grdServiceBillHeader_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdServiceBillHeader.CellClick
        ' Both mouse clicks and key releases load the current row, so moving through the list with
        ' the arrow keys also loads each bill.
        wp_GridRetrieve()
    End Sub

    Private Sub grdServiceBillHeader_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdServiceBillHeader.KeyUp
        wp_GridRetrieve()
    End Sub

    Private Sub btnCancelSBBill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelSBBill.Click
        ' The button and the toolbar item cancel in the same way.
        wp_CancelBill()
    End Sub

    Private Sub tsbsbcancelbill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbsbcancelbill.Click
        wp_CancelBill()
    End Sub

    Private Sub txtSBBillNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSBBillNo.KeyDown
        Try
            Select Case e.KeyValue
                Case Keys.PageUp
                    ' PageUp loads the next bill number and PageDown the previous one, so 41
                    ' becomes 42 or 40. Val reads blank text as 0, so PageDown from an empty box
                    ' asks for -1.
                    txtSBBillNo.Text = Val(txtSBBillNo.Text) + 1
                    wl_ServiceBillNo = Val(txtSBBillNo.Text)
                    wp_RetrieveFromBillNo()
                    txtSBBillNo.SelectAll()
                Case Keys.PageDown
                    txtSBBillNo.Text = Val(txtSBBillNo.Text) - 1
                    wl_ServiceBillNo = Val(txtSBBillNo.Text)
                    wp_RetrieveFromBillNo()
                    txtSBBillNo.SelectAll()
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub txtSBBillNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSBBillNo.KeyPress
        Try
            ' Enter loads the typed number only when it is numeric; any other text is left as
            ' typed.
            If Asc(e.KeyChar) = 13 AndAlso IsNumeric(txtSBBillNo.Text) Then
                wl_ServiceBillNo = CLng(txtSBBillNo.Text)
                wp_RetrieveFromBillNo()
                txtSBBillNo.SelectAll()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Dim objClsConBuilder As New ClsConditionBuilder
        Try
            ' The department and year ids are joined into the base text, and the builder appends
            ' whichever search conditions are chosen.
            objClsConBuilder.BaseQuery = "SELECT bhsID, bhsNumber, bhsDate, bhsBillingName, bhsAmountBilled FROM BillHeaderService WHERE depID = " & comm_lw_depID & " AND YearID = " & comm_lw_YearID
            If dtpBillDate_Search.Checked = True Then
                objClsConBuilder.Add("bhsDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, dtpBillDate_Search.Value, Nothing, True)
            End If
            If txtBillingName_Search.Text <> "" Then
                ' A name containing any of the listed characters is refused before a query runs,
                ' so the previous results stay in the grid.
                If HasSpecialChr(txtBillingName_Search.Text) = True Then
                    epServiceBill.SetError(txtBillingName_Search, "A search string cannot contain any of the following characters:" + vbCrLf + "',*,[,]")
                    Exit Sub
                End If
                objClsConBuilder.Add("bhsBillingName", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtBillingName_Search.Text, Nothing, True)
            End If
            ' The name error is cleared only once the search goes ahead.
            epServiceBill.SetError(txtBillingName_Search, "")
            ' Unlike the default list, the search results are not limited in number and are sorted
            ' with the newest date first.
            grdServiceBillHeader.DataSource = clsDataStore.Access.FillStatement(objClsConBuilder.GetQuery & " ORDER BY bhsDate DESC")
            grdServiceBillHeader.ClearSelection()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            objClsConBuilder = Nothing
        End Try
    End Sub

    Private Sub btnShowAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowAll.Click
        Try
            ' Goes back to the ten-bill list and clears any name error left by a refused search.
            wp_FillGridBillHeader()
            epServiceBill.SetError(txtBillingName_Search, "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

#End Region

#Region "Function"

    Private Sub wp_GridRetrieve()
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Rights are checked on every pick unless bg_Laptop is True.
            If bg_Laptop = False Then
                wp_CheckRightsOnGridClick()
            End If
            If grdServiceBillHeader.RowCount > 0 AndAlso Not IsNothing(grdServiceBillHeader.CurrentRow) Then
                ' wl_BhsID takes the picked bill's id, the value that tsbSavePrint_Click and
                ' wp_CancelBill test, before wp_Retrieve runs.
                wl_BhsID = grdServiceBillHeader.Item("bhsID", grdServiceBillHeader.CurrentRow.Index).Value
                wp_Retrieve()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' A bill with a payment against it cannot be cancelled.
    ''' </summary>
    Private Sub wp_CancelBill()
        Dim lFrm As New frmCancelSBBill
        Try
            ' The checks run in order: a bill must be loaded, not already cancelled, and have no
            ' payment according to wf_CheckCancelBill.
            If wl_BhsID = 0 Then
                MsgBox("Please select a Bill. ", MsgBoxStyle.Exclamation, "Please select a Bill")
            ElseIf lblCancelRemarks.Visible = True Then
                MsgBox("The selected Bill is already cancelled.", MsgBoxStyle.Exclamation, "ORGANiZER")
            ElseIf wf_CheckCancelBill() <> 0 Then
                MsgBox("Payment has already done for the selected Bill." & vbNewLine & "Hence, selected Bill cannot be cancelled. ", MsgBoxStyle.Critical, "Bill cannot be cancelled.")
            Else
                lFrm.BillHeaderID = wl_BhsID
                lFrm.CustomerID = wl_CusID
                lFrm.ShowDialog()
                ' A non-empty reason in the dialog is taken as the cancel having gone through, and
                ' the labels then show its date and reason.
                If lFrm.txtCancelRemarks.Text <> "" Then
                    lblCancelTitle.Visible = True
                    lblCancelRemarks.Visible = True
                    lblCancelRemarks.Text = "Cancelled Date : " & lFrm.dtpCancelDate.Text & vbNewLine & "Cancelled Reason : " & vbNewLine & lFrm.txtCancelRemarks.Text
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            lFrm = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' The bill series box is shown only for departments whose service bills are numbered
    ''' automatically.
    ''' </summary>
    Private Sub wp_CheckBillSeries()
        Dim lb_IsAuto As Boolean
        Try
            lb_IsAuto = clsDataStore.Access.GetSingleValue("SELECT depSerBill_IsAuto FROM Department WHERE depID = ?", comm_lw_depID)
            lblBillSeries.Visible = lb_IsAuto
            txtBillSeries.Visible = lb_IsAuto
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Lists the ten highest bill numbers of the current department and year.
    ''' </summary>
    Private Sub wp_FillGridBillHeader()
        Try
            grdServiceBillHeader.DataSource = clsDataStore.Access.FillStatement("SELECT TOP 10 bhsID, bhsNumber, bhsDate, bhsBillingName, bhsAmountBilled FROM BillHeaderService WHERE depID = ? AND YearID = ? ORDER BY bhsNumber DESC", comm_lw_depID, comm_lw_YearID)
            ' No row starts out selected, so a bill is loaded only when the user picks one.
            grdServiceBillHeader.ClearSelection()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Loads the saved lines of bill wl_BhsID into the detail table, which numbers them.
    ''' </summary>
    Private Sub wp_FillGridBillDetails()
        Try
            ' nproID and nproName are aliased to the detail table's column names. The LEFT JOIN
            ' keeps lines whose product no longer exists, with nProName left DBNull.
            For Each lo_Saved As DataRow In clsDataStore.Access.FillStatement("SELECT BillDetailService.bdsID, BillDetailService.bhsID, BillDetailService.nproID AS nProID, ProductNonStock.nproName AS nProName, " & _
                "BillDetailService.bdsDescription, BillDetailService.bdsRate, BillDetailService.bdsQty, BillDetailService.bdsAmount " & _
                "FROM BillDetailService LEFT JOIN ProductNonStock ON BillDetailService.nproID = ProductNonStock.nproID WHERE BillDetailService.bhsID = ?", wl_BhsID).Rows
                Dim lo_Row As DataRow = odt_SBillDetails.NewRow()
                ' Each query column is copied by name, so every one must exist in
                ' odt_SBillDetails; the first missing column stops the load at that line and shows
                ' the error.
                For Each lo_Column As DataColumn In lo_Saved.Table.Columns
                    lo_Row(lo_Column.ColumnName) = lo_Saved(lo_Column)
                Next
                odt_SBillDetails.Rows.Add(lo_Row)
                ' AcceptChanges marks the loaded row Unchanged rather than Added, since the row
                ' already exists in BillDetailService.
                lo_Row.AcceptChanges()
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

#End Region

End Class
End Namespace
