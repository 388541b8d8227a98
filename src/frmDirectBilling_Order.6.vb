Namespace Organizer
Partial Public Class frmDirectBilling_Order
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region "Customer, Parent Company and Payment Mode"

    ''' <summary>
    ''' Opens the customer form as a single MDI child; a second click focuses the open form instead
    ''' of creating another.
    ''' </summary>
    Private Sub btnAddCus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddCus.Click
        Me.Cursor = Cursors.WaitCursor
        Try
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

    ''' <summary>
    ''' Reloads the customer list, for example to pick up a customer just added through btnAddCus.
    ''' </summary>
    Private Sub btnRefCus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefCus.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_FillComboCus()
            cboCustomer.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Works like pressing Enter in the customer box: the list is refilled from the text typed.
    ''' </summary>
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

    Private Sub cboCustomer_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboCustomer.KeyPress
        Try
            ' Enter lists the customers whose name contains the text typed.
            If Asc(e.KeyChar) = 13 Then
                wp_FillCboSearch(cboCustomer)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub cboCustomer_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCustomer.SelectionChangeCommitted
        Try
            ' wl_CusID keeps the chosen customer for the rest of the form, and the addresses are
            ' filled from it.
            wl_CusID = cboCustomer.SelectedValue
            wp_RetrieveCusAdd()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub btnAddPC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddPC.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Uses the same single-instance pattern as the customer form.
            If IsNothing(objfrmPCompany) Then
                objfrmPCompany = New frmPCompany
                objfrmPCompany.MdiParent = ow_Main
                objfrmPCompany.Show()
            Else
                objfrmPCompany.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnRefPC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefPC.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_FillComboPC()
            cboParentCompany.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnAddPayMode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddPayMode.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Opens the parameter form already switched to the payment mode type, so the user
            ' lands on that list.
            If IsNothing(objfrmParameter) Then
                objfrmParameter = New frmParameter
                objfrmParameter.MdiParent = ow_Main
                objfrmParameter.Show()
                objfrmParameter.cboType.SelectedValue = esysParent.PaymentMode
            Else
                objfrmParameter.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnRefPayMode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefPayMode.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Reloads the payment modes, for example after adding one through btnAddPayMode.
            wp_FillComboPayMode()
            cboPaymentType.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy.Click
        Try
            ' Overwrites any delivery name and address already typed.
            txtDeliveryName.Text = txtBillingName.Text
            txtDeliveryAddress.Text = txtBillingAddress.Text
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

#End Region

#Region "Order Details"

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Dim wfrm_OrderDetails As New frmDBOrderDetails
        Try
            ' RowCount counts only lines not flagged as deleted, because the grid shows the
            ' table's filtered default view.
            If grdOrderDetails.RowCount = 0 Then
                MsgBox("Please select a record to edit", MsgBoxStyle.Exclamation, "ORGANiZER")
                Exit Sub
            End If
            ' The dialog gets the grid row's ODStaticID and the form's own table, and it edits
            ' that row in place.
            wfrm_OrderDetails.StaticID = grdOrderDetails.CurrentRow.Cells("ODStaticID").Value
            wfrm_OrderDetails.odt_OrderDet = odt_OrderDetails
            wfrm_OrderDetails.ShowDialog()
            ' Runs after the modal dialog closes, whether the user saved or not.
            wp_TotalOrderAmount()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ' A dialog shown with ShowDialog is not disposed when it closes, so Finally does it.
            wfrm_OrderDetails.Dispose()
            wfrm_OrderDetails = Nothing
        End Try
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            If grdOrderDetails.RowCount = 0 Then
                MsgBox("Please select a record to delete", MsgBoxStyle.Exclamation, "ORGANiZER")
                Exit Sub
            End If
            ' The line is only flagged; wp_Edit deletes a saved line, wp_Add skips an unsaved one.
            odt_OrderDetails.Rows.Find(grdOrderDetails.CurrentRow.Cells("ODStaticID").Value).Item("IsDeleted") = True
            ' Recomputes the order total once the line is hidden from the grid.
            wp_TotalOrderAmount()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Creates the table of order lines that the grid shows and frmDBOrderDetails fills. The
    ''' column order is the one wp_AddTableStyles styles by index.
    ''' </summary>
    Private Sub wp_DataTable()
        Try
            ' Replaces any earlier table, with all its lines, by an empty one.
            odt_OrderDetails = New DataTable
            odt_OrderDetails.Columns.Add("ODStaticID", GetType(Long))
            ' ODStaticID numbers lines from 1 within this table only. As the primary key, it is
            ' what Rows.Find in this form and in frmDBOrderDetails looks up.
            odt_OrderDetails.Columns("ODStaticID").AutoIncrement = True
            odt_OrderDetails.Columns("ODStaticID").AutoIncrementSeed = 1
            odt_OrderDetails.PrimaryKey = New DataColumn() {odt_OrderDetails.Columns("ODStaticID")}
            ' A line added through frmDBOrderDetails keeps ordID 0, because that dialog never sets
            ' it.
            odt_OrderDetails.Columns.Add("ordID", GetType(Long)).DefaultValue = 0
            odt_OrderDetails.Columns.Add("orhID", GetType(Long)).DefaultValue = 0
            odt_OrderDetails.Columns.Add("proID", GetType(Long)).DefaultValue = 0
            odt_OrderDetails.Columns.Add("proName", GetType(String))
            odt_OrderDetails.Columns.Add("ordQty", GetType(Long)).DefaultValue = 0
            odt_OrderDetails.Columns.Add("ordRate", GetType(Double)).DefaultValue = 0
            odt_OrderDetails.Columns.Add("ordAmount", GetType(Double)).DefaultValue = 0
            ' ordQtyDelivered and IsDeleted start at 0 and False, so a new line counts as nothing
            ' received and stays visible.
            odt_OrderDetails.Columns.Add("ordQtyDelivered", GetType(Long)).DefaultValue = 0
            odt_OrderDetails.Columns.Add("IsDeleted", GetType(Boolean)).DefaultValue = False
            wp_FillOrdDetails()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub wp_FillOrdDetails()
        Try
            ' The filter hides flagged lines. Binding the table shows its DefaultView, so the
            ' filter also applies to the grid.
            odt_OrderDetails.DefaultView.RowFilter = "IsDeleted = FALSE"
            grdOrderDetails.DataSource = odt_OrderDetails
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

#End Region

#Region "Order list, Search and Navigation"

    ''' <summary>
    ''' Shows the ten latest direct billing orders of the current department and year; the column
    ''' order is the one btnSearch_Click and wp_AddTableStyles use.
    ''' </summary>
    Private Sub wp_FillGridDBOrder()
        Dim lstr_SQLStatement As String
        Try
            ' TOP 10 with ORDER BY orhNumber DESC returns the ten highest order numbers, and only
            ' orders of billing type 1 are listed.
            lstr_SQLStatement = "SELECT TOP 10 OrderHeader.orhID, OrderHeader.orhNumber, OrderHeader.orhBillingName, " & _
                                "OrderHeader.orhDate, OrderHeader.orhAmountBilled FROM OrderHeader " & _
                                "WHERE depID = ? AND YearID = ? AND orhBillingType_lstID = 1 ORDER BY orhNumber DESC"
            ' The parameters follow the order of the ? marks: department first, then year.
            grdDBOrder.DataSource = clsDataStore.Access.FillStatement(lstr_SQLStatement, ObjectForm.comm_lw_depID, ObjectForm.comm_lw_YearID)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            lstr_SQLStatement = Nothing
        End Try
    End Sub

    Private Sub grdDBOrder_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdDBOrder.CellClick
        Me.Cursor = Cursors.WaitCursor
        Try
            ' The rights check is skipped when bg_Laptop is set.
            If Not bg_Laptop Then
                wp_CheckRightsOnGridClick()
            End If
            ' An empty grid loads nothing.
            If grdDBOrder.RowCount > 0 Then
                wp_Retrieve()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' KeyUp also loads the order, so moving through the grid with the arrow keys shows the order
    ''' under the new current row.
    ''' </summary>
    Private Sub grdDBOrder_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdDBOrder.KeyUp
        Me.Cursor = Cursors.WaitCursor
        Try
            If Not bg_Laptop Then
                wp_CheckRightsOnGridClick()
            End If
            If grdDBOrder.RowCount > 0 Then
                wp_Retrieve()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' PageUp (33) loads the next order number, PageDown (34) the previous one.
    ''' </summary>
    Private Sub txtOrderNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtOrderNo.KeyDown
        Try
            Select Case e.KeyValue
                Case 33
                    ' Val turns text that is not a number into 0, so PageUp on "abc" gives 1 and
                    ' on "15" gives 16.
                    txtOrderNo.Text = Val(txtOrderNo.Text) + 1
                Case 34
                    txtOrderNo.Text = Val(txtOrderNo.Text) - 1
                Case Else
                    ' Any other key returns at once, leaving normal typing to the text box.
                    Exit Sub
            End Select
            ' PageDown from 0 gives -1, which is still numeric and is looked up like any other
            ' number.
            If IsNumeric(txtOrderNo.Text) Then
                wl_OrderNo = CLng(txtOrderNo.Text)
                wp_RetFromOrdNo()
                txtOrderNo.SelectAll()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub txtOrderNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtOrderNo.KeyPress
        Try
            If Asc(e.KeyChar) = 13 Then
                ' Enter on text that is not a number does nothing.
                If IsNumeric(txtOrderNo.Text) Then
                    wl_OrderNo = CLng(txtOrderNo.Text)
                    wp_RetFromOrdNo()
                    txtOrderNo.SelectAll()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Dim l_nCon As New ClsConditionBuilder
        Dim l_strCondition As String
        Try
            l_nCon.BaseQuery = "SELECT OrderHeader.orhID, OrderHeader.orhNumber, OrderHeader.orhBillingName, " & _
                               "OrderHeader.orhDate, OrderHeader.orhAmountBilled FROM OrderHeader" & _
                               " WHERE depID = " & ObjectForm.comm_lw_depID & " AND YearID = " & ObjectForm.comm_lw_YearID & _
                               " AND orhBillingType_lstID = 1"
            ' The customer filter applies only while a customer is selected in cboSearchCus.
            If Not IsNothing(cboSearchCus.SelectedValue) Then
                l_nCon.Add("cusId", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboSearchCus.SelectedValue, Nothing, True)
            End If
            ' Each text box adds a Contains condition; the first one with a forbidden character
            ' stops the search and keeps the grid as it was.
            For Each lo_Search As Object() In New Object() { _
                    New Object() {txtSBillingName, "orhBillingName"}, New Object() {txtSDN, "orhDeliveryName"}, _
                    New Object() {txtSCON, "orhCompanyOrderNo"}, New Object() {txtSChequeNo, "orhPaymentNo"}, _
                    New Object() {txtSAmount, "orhAmountBilled"}}
                ' Each pair holds a text box and the OrderHeader column it searches; txtSAmount is
                ' matched as text against orhAmountBilled.
                Dim lo_Text As TextBox = lo_Search(0)
                ' An empty box clears its mark and adds no condition.
                If lo_Text.Text = "" Then
                    epDBOrder.SetError(lo_Text, "")
                ElseIf HasSpecialChr(lo_Text.Text) Then
                    epDBOrder.SetError(lo_Text, "A search string cannot contain any of the following characters:" & vbCrLf & "',*,[,]")
                    Exit Sub
                Else
                    epDBOrder.SetError(lo_Text, "")
                    l_nCon.Add(lo_Search(1), ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, lo_Text.Text, Nothing, True)
                End If
            Next
            ' The sort goes after all conditions and matches wp_FillGridDBOrder, so both lists
            ' show the highest number first.
            l_strCondition = l_nCon.GetQuery & " ORDER BY orhNumber DESC"
            grdDBOrder.DataSource = clsDataStore.Access.FillStatement(l_strCondition)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            l_strCondition = Nothing
            l_nCon = Nothing
        End Try
    End Sub

    Private Sub btnShowAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowAll.Click
        Try
            wp_FillGridDBOrder()
            ' The search boxes keep their text; only their error marks are cleared.
            For Each lo_Text As TextBox In New TextBox() {txtSBillingName, txtSDN, txtSCON, txtSChequeNo, txtSAmount}
                epDBOrder.SetError(lo_Text, "")
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

#End Region

#Region "Cancel and Close"

    Private Sub btnCancelDBOrder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelDBOrder.Click
        wp_CancelOrder()
    End Sub

    Private Sub tsbcancelorder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbcancelorder.Click
        wp_CancelOrder()
    End Sub

    ''' <summary>
    ''' An order with goods received cannot be cancelled. The cancel dialog is the one of the
    ''' Stock Maintenance order; a direct billing order adds nothing to the parent company's billed
    ''' amount, so no parent company is handed to it.
    ''' </summary>
    Private Sub wp_CancelOrder()
        Dim lfrm_Cancel As New frmCancelSMOrder
        Try
            ' wl_OrhID of 0 means no order is loaded.
            If wl_OrhID = 0 Then
                MsgBox("Please select an Order to cancel", MsgBoxStyle.Exclamation, "ORGANiZER")
            ElseIf wf_CheckReceQty() <> 0 Then
                MsgBox("Goods already received for the selected Order Form." & vbCrLf & "Order form cannot be Cancelled.", MsgBoxStyle.Exclamation, "Order cannot be cancelled.")
            Else
                lfrm_Cancel.OrderID = wl_OrhID
                lfrm_Cancel.ParentCompanyID = 0
                lfrm_Cancel.ShowDialog()
                ' Remarks that are not empty after the dialog closes count as a completed cancel
                ' and are shown on the form. Empty remarks leave the labels as they were.
                If Not lfrm_Cancel.txtCancelRemarks.Text = "" Then
                    lblCancelTitle.Visible = True
                    lblCancelRemarks.Visible = True
                    lblCancelRemarks.Text = "Cancelled Date : " & lfrm_Cancel.dtpCancelDate.Text & vbCrLf & _
                                            "Cancelled Reason : " & vbCrLf & lfrm_Cancel.txtCancelRemarks.Text
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ' Released here whether the cancel went ahead or not.
            lfrm_Cancel.Dispose()
            lfrm_Cancel = Nothing
        End Try
    End Sub

    Private Sub frmDirectBilling_Order_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            ' Clearing objfrmDBOrder lets code that tests it for Nothing, as btnAddCus_Click does
            ' for its own form, create a new order form next time.
            objfrmDBOrder = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

#End Region

End Class
End Namespace
