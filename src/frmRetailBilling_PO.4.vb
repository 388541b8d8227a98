' Lets the user list, search and open purchase-order headers, edit their line items and cancel an
' order, with every header query limited to the current department and year taken from ObjectForm.
' Header rows reach grdRBPOHeader from wp_FillGridPOHeader (the ten highest order numbers) or from
' btnSearch_Click (optional filters added through ClsConditionBuilder). Clicking or key navigation
' in that grid, or typing an order number, then calls wp_Retrieve or wp_RetFromOdrNo. Line items
' are held in the in-memory table odt_PODetails, which is handed to frmPurchaseOrderDetail dialogs
' and soft-deleted here. Every item change is followed by a call to wp_TotalOrderAmount.
Namespace Organizer
Partial Public Class frmRetailBilling_PO
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    ''' <summary>
    ''' The customer list is reloaded through wp_FillComboCus and focus goes back to cboCustomer.
    ''' The cursor is reset after the Try block rather than inside it, so the arrow also comes back
    ''' after an error has been shown.
    ''' </summary>
    Private Sub btnRefCus_Click(sender As Object, e As EventArgs) Handles btnRefCus.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Call wp_FillComboCus()
            cboCustomer.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.ApplicationModal, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' This applies wp_FillCboSearch to cboCustomer and then returns focus to it. It uses the same
    ''' cursor handling as the refresh button.
    ''' </summary>
    Private Sub btnCusSearch_Click(sender As Object, e As EventArgs) Handles btnCusSearch.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Call wp_FillCboSearch(cboCustomer)
            cboCustomer.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.ApplicationModal, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' The copy runs one way only and overwrites whatever was already in the delivery boxes.
    ''' </summary>
    Private Sub btnCopy_Click(sender As Object, e As EventArgs) Handles btnCopy.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            'Copy billing details to delivery details
            txtDeliveryName.Text = txtBillingName.Text
            txtDeliveryAddress.Text = txtBillingAddress.Text
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.ApplicationModal, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' The dialog gets StaticID 0, whereas btnEdit passes the selected row's PODStaticID. It also
    ''' gets the same odt_PODetails object, so any rows it changes are this form's rows. The total
    ''' is recalculated only after ShowDialog returns.
    ''' </summary>
    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        Try
            ObjectForm.objfrmPODetails = New frmPurchaseOrderDetail
            ObjectForm.objfrmPODetails.StaticID = 0
            ObjectForm.objfrmPODetails.odt_PODet = odt_PODetails
            ObjectForm.objfrmPODetails.ShowDialog()

            Call wp_TotalOrderAmount()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.ApplicationModal, "ORGANiZER")
        Finally
            ' The shared ObjectForm slot is cleared in Finally, so it no longer holds the dialog
            ' even when an error occurred.
            ObjectForm.objfrmPODetails = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Unlike btnAdd, this uses a local dialog instead of the shared ObjectForm slot.
    ''' </summary>
    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        Dim objfrmPOD As New frmPurchaseOrderDetail
        Try
            ' The RowCount check keeps CurrentRow from being read on an empty grid. Exit Sub
            ' inside Try still runs the Finally block.
            If grdRBPODetails.RowCount = 0 Then
                MsgBox("Please select a record to edit", MsgBoxStyle.Exclamation + MsgBoxStyle.ApplicationModal, "ORGANiZER")
                Exit Sub
            End If

            ' PODStaticID from the current grid row tells the dialog which line of odt_PODetails
            ' to work on.
            objfrmPOD.StaticID = grdRBPODetails.CurrentRow.Cells("PODStaticID").Value
            objfrmPOD.odt_PODet = odt_PODetails
            objfrmPOD.ShowDialog()
            Call wp_TotalOrderAmount()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.ApplicationModal, "ORGANiZER")
        Finally
            objfrmPOD = Nothing
        End Try
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Dim wl_StaticID As Long
        Try
            If grdRBPODetails.RowCount = 0 Then
                MsgBox("Please select a record to delete", MsgBoxStyle.Exclamation + MsgBoxStyle.ApplicationModal, "ORGANiZER")
                Exit Sub
            End If

            ' Rows.Find looks the id up by the table's primary key. If no row matches, Find
            ' returns Nothing, and setting IsDeleted then throws, which the Catch reports.
            wl_StaticID = grdRBPODetails.CurrentRow.Cells("PODStaticID").Value

            'Set IsDeleted to True for the selected record
            odt_PODetails.Rows.Find(wl_StaticID).Item("IsDeleted") = True
            Call wp_TotalOrderAmount()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.ApplicationModal, "ORGANiZER")
        Finally
            wl_StaticID = 0
        End Try
    End Sub

    Private Sub grdRBPOHeader_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdRBPOHeader.CellClick
        Me.Cursor = Cursors.WaitCursor

        Try
            ' The rights check runs before the retrieve and is skipped entirely when bg_Laptop is
            ' True.
            If bg_Laptop = False Then Call wp_CheckRightsOnGridClick()
            ' Retrieval happens only when the header grid has rows.
            If grdRBPOHeader.RowCount > 0 Then Call wp_Retrieve()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.ApplicationModal, "ORGANiZER")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' This repeats the CellClick logic so that moving through the header grid with the keyboard
    ''' behaves the same as clicking a row.
    ''' </summary>
    Private Sub grdRBPOHeader_KeyUp(sender As Object, e As KeyEventArgs) Handles grdRBPOHeader.KeyUp
        Me.Cursor = Cursors.WaitCursor

        Try
            If bg_Laptop = False Then Call wp_CheckRightsOnGridClick()
            If grdRBPOHeader.RowCount > 0 Then Call wp_Retrieve()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.ApplicationModal, "ORGANiZER")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnCancelLBPOrder_Click(sender As Object, e As EventArgs) Handles btnCancelRBPOrder.Click
        Dim objfrmCancelLBPO As New frmCancelLBPO
        Try
            ' Comparing with Nothing tests against the type's default value, so an unset id counts
            ' as no selection.
            If wl_PohID = Nothing Then
                MsgBox("Please select a PO to cancel", MsgBoxStyle.Exclamation + MsgBoxStyle.ApplicationModal, "ORGANiZER")
            Else
                ' Cancelling goes ahead only when wf_CheckLBDC returns its default (Nothing). Any
                ' other result blocks it with the delivery-challan message.
                If wf_CheckLBDC() = Nothing Then
                    objfrmCancelLBPO.POHeaderID = wl_PohID
                    objfrmCancelLBPO.ShowDialog()
                    ' After the dialog closes, only a non-empty remark makes the cancel labels
                    ' visible. The label text shows the date and the reason on separate lines,
                    ' using CR+LF (Chr(13) & Chr(10)).
                    If objfrmCancelLBPO.txtCancelRemarks.Text <> "" Then
                        lblCancelTitle.Visible = True
                        lblCancelRemarks.Visible = True
                        lblCancelRemarks.Text = "Cancelled Date : " & objfrmCancelLBPO.dtpCancelDate.Text & Chr(13) & Chr(10) & "Cancelled Reason : " & Chr(13) & Chr(10) & objfrmCancelLBPO.txtCancelRemarks.Text
                    End If
                Else
                    MsgBox("Delivery Challan already generated for the selected PO." & vbNewLine & "Please Cancel the Delivery Challan.", MsgBoxStyle.Exclamation + MsgBoxStyle.ApplicationModal, "PO cannot be cancelled.")
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.ApplicationModal, "ORGANiZER")
        Finally
            objfrmCancelLBPO = Nothing
        End Try
    End Sub

    Private Sub txtLBPONo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtRBPONo.KeyDown
        Try
            Select Case e.KeyValue
                ' Val reads only the leading numeric part of the text. For example, "12x" becomes
                ' 12, so PageUp writes 13, and an empty box becomes 0, so PageUp writes 1.
                Case Keys.PageUp
                    txtRBPONo.Text = Val(txtRBPONo.Text) + 1
                    ' The text has already been replaced by a number, so this test passes. From 0,
                    ' PageDown produces "-1", which is also numeric and is looked up as well.
                    If IsNumeric(txtRBPONo.Text) Then
                        wl_OrderNo = txtRBPONo.Text
                        Call wp_RetFromOdrNo()
                        ' Selecting all the text lets the next typed number replace the old one.
                        Me.txtRBPONo.SelectAll()
                    End If
                Case Keys.PageDown
                    txtRBPONo.Text = Val(txtRBPONo.Text) - 1
                    If IsNumeric(txtRBPONo.Text) Then
                        wl_OrderNo = txtRBPONo.Text
                        Call wp_RetFromOdrNo()
                        Me.txtRBPONo.SelectAll()
                    End If
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.ApplicationModal, "ORGANiZER")
        End Try
    End Sub

    Private Sub txtLBPONo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtRBPONo.KeyPress
        Try
            ' Keys.Enter has the value 13, the same as the carriage-return character. Non-numeric
            ' text is ignored without any message.
            If Asc(e.KeyChar) = Keys.Enter Then
                If IsNumeric(txtRBPONo.Text) Then
                    wl_OrderNo = txtRBPONo.Text
                    Call wp_RetFromOdrNo()
                    Me.txtRBPONo.SelectAll()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.ApplicationModal, "ORGANiZER")
        End Try
    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        Dim lo_sqlBuilder As New ClsConditionBuilder
        Dim ls_Query As String

        Try
            ' The base query fixes department, year and pohBillingType_lstID = 7. The optional
            ' filters below are added to it through ClsConditionBuilder.
            ls_Query = "SELECT p.pohID, p.pohNumber, " & _
                       "p.pohDate, p.pohBillingName FROM ((poHeader AS p LEFT JOIN Customer AS c ON p.cusID = c.cusID) LEFT JOIN " & _
                       "Department AS d ON p.depID = d.depID) LEFT JOIN SysChild AS sc ON p.pohPaymentType_lstID = sc.lstID " & _
                       "WHERE (((p.depID)= " & ObjectForm.comm_lw_depID & ") AND p.YearID = " & ObjectForm.comm_lw_YearID & " AND ((p.pohBillingType_lstID)= 7))"
            lo_sqlBuilder.BaseQuery = ls_Query

            ' SelectedValue is Nothing when no customer is chosen, which is the state
            ' wp_FillComboCustomer leaves cboCusSearch in.
            If Not IsNothing(cboCusSearch.SelectedValue) Then
                lo_sqlBuilder.Add("p.cusID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboCusSearch.SelectedValue, Nothing, True)
            End If

            'Billing Name:
            If txtSBillingName.Text <> "" Then
                ' Each filled box is checked with HasSpecialChr. The first failure marks that box
                ' and exits before any query runs, so the grid keeps its previous rows. A box that
                ' passes or is empty has its error mark cleared.
                If HasSpecialChr(txtSBillingName.Text) = True Then
                    epRBPO.SetError(txtSBillingName, "A search string cannot contain any of the following characters:" & Chr(13) & Chr(10) & "',*,[,]")
                    Exit Sub
                Else
                    epRBPO.SetError(txtSBillingName, "")
                End If
                lo_sqlBuilder.Add("p.pohBillingName", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSBillingName.Text, Nothing, True)
            Else
                epRBPO.SetError(txtSBillingName, "")
            End If

            'Delivery Name:
            If txtSDeliveryName.Text <> "" Then
                If HasSpecialChr(txtSDeliveryName.Text) = True Then
                    epRBPO.SetError(txtSDeliveryName, "A search string cannot contain any of the following characters:" & Chr(13) & Chr(10) & "',*,[,]")
                    Exit Sub
                Else
                    epRBPO.SetError(txtSDeliveryName, "")
                End If
                lo_sqlBuilder.Add("p.pohDeliveryName", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSDeliveryName.Text, Nothing, True)
            Else
                epRBPO.SetError(txtSDeliveryName, "")
            End If

            'Customer order no:
            If txtSCONo.Text <> "" Then
                If HasSpecialChr(txtSCONo.Text) = True Then
                    epRBPO.SetError(txtSCONo, "A search string cannot contain any of the following characters:" & Chr(13) & Chr(10) & "',*,[,]")
                    Exit Sub
                Else
                    epRBPO.SetError(txtSCONo, "")
                End If
                lo_sqlBuilder.Add("p.pohCustomerOrderNo", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSCONo.Text, Nothing, True)
            Else
                epRBPO.SetError(txtSCONo, "")
            End If

            'Cheque No:
            If txtSChequeNo.Text <> "" Then
                If HasSpecialChr(txtSChequeNo.Text) = True Then
                    epRBPO.SetError(txtSChequeNo, "A search string cannot contain any of the following characters:" & Chr(13) & Chr(10) & "',*,[,]")
                    Exit Sub
                Else
                    epRBPO.SetError(txtSChequeNo, "")
                End If
                lo_sqlBuilder.Add("p.pohPaymentNo", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSChequeNo.Text, Nothing, True)
            Else
                epRBPO.SetError(txtSChequeNo, "")
            End If

            'Amount:
            If txtSAmount.Text <> "" Then
                If HasSpecialChr(txtSAmount.Text) = True Then
                    epRBPO.SetError(txtSAmount, "A search string cannot contain any of the following characters:" & Chr(13) & Chr(10) & "',*,[,]")
                    Exit Sub
                Else
                    epRBPO.SetError(txtSAmount, "")
                End If
                ' The amount is matched as a string with Contains, like the text fields. For
                ' example, "50" also matches 150 and 500.
                lo_sqlBuilder.Add("p.pohAmount", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSAmount.Text, Nothing, True)
            Else
                epRBPO.SetError(txtSAmount, "")
            End If

            'build query
            ls_Query = lo_sqlBuilder.GetQuery
            grdRBPOHeader.DataSource = clsDataStore.Access.FillStatement(ls_Query)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.ApplicationModal, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' All five search error marks are cleared along with reloading the default list, so stale
    ''' warnings do not stay after a rejected search.
    ''' </summary>
    Private Sub btnShowAll_Click(sender As Object, e As EventArgs) Handles btnShowAll.Click
        Try
            Call wp_FillGridPOHeader()
            epRBPO.SetError(txtSBillingName, "")
            epRBPO.SetError(txtSDeliveryName, "")
            epRBPO.SetError(txtSCONo, "")
            epRBPO.SetError(txtSChequeNo, "")
            epRBPO.SetError(txtSAmount, "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.ApplicationModal, "ORGANiZER")
        End Try
    End Sub

    Private Sub btnAddPayMode_Click(sender As Object, e As EventArgs) Handles btnAddPayMode.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Only one parameter form is kept, in ObjectForm.objfrmParameter. If it already
            ' exists, it is focused instead of being opened again.
            If IsNothing(ObjectForm.objfrmParameter) Then
                ObjectForm.objfrmParameter = New frmParameter
                ObjectForm.objfrmParameter.MdiParent = frmMain
                ObjectForm.objfrmParameter.Show()
                ' cboType is set to PaymentMode after Show, so the new form opens on that type.
                ObjectForm.objfrmParameter.cboType.SelectedValue = ObjectForm.esysParent.PaymentMode
            Else
                ObjectForm.objfrmParameter.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.ApplicationModal, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnRefPayMode_Click(sender As Object, e As EventArgs) Handles btnRefPayMode.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Reloading the combo picks up entries added through the parameter form. The reload
            ' also leaves no payment type selected.
            Call wp_FillComboPaymentType()
            cboPaymentType.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.ApplicationModal, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub frmRetailBilling_PO_Load_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            ' Clearing the shared slot means ObjectForm no longer refers to this closing form.
            ObjectForm.objfrmRBPurchaseOrder = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.ApplicationModal, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' This is the same cancel flow as btnCancelLBPOrder_Click, for the toolbar button.
    ''' </summary>
    Private Sub tsbrbcancelpo_Click(sender As Object, e As EventArgs) Handles tsbrbcancelpo.Click
        Dim objfrmCancelLBPO As New frmCancelLBPO
        Try
            If wl_PohID = Nothing Then
                MsgBox("Please select a PO to cancel", MsgBoxStyle.Exclamation + MsgBoxStyle.ApplicationModal, "ORGANiZER")
            Else
                If wf_CheckLBDC() = Nothing Then
                    objfrmCancelLBPO.POHeaderID = wl_PohID
                    objfrmCancelLBPO.ShowDialog()
                    If objfrmCancelLBPO.txtCancelRemarks.Text <> "" Then
                        lblCancelTitle.Visible = True
                        lblCancelRemarks.Visible = True
                        lblCancelRemarks.Text = "Cancelled Date : " & objfrmCancelLBPO.dtpCancelDate.Text & Chr(13) & Chr(10) & "Cancelled Reason : " & Chr(13) & Chr(10) & objfrmCancelLBPO.txtCancelRemarks.Text
                    End If
                Else
                    MsgBox("Delivery Challan already generated for the selected PO." & vbNewLine & "Please Cancel the Delivery Challan.", MsgBoxStyle.Exclamation + MsgBoxStyle.ApplicationModal, "PO cannot be cancelled.")
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.ApplicationModal, "ORGANiZER")
        Finally
            objfrmCancelLBPO = Nothing
        End Try

    End Sub
#Region "DB Operations"

    Private Sub wp_CheckPOSeries()
        Dim ls_Query As String
        Dim lb_Flag As Boolean = False
        Try
            ls_Query = "SELECT depRBPO_IsAuto FROM Department WHERE depID = " & ObjectForm.comm_lw_depID
            ' The GetSingleValue result is converted to Boolean. When it is True, the PO series
            ' label and box are shown.
            lb_Flag = clsDataStore.Access.GetSingleValue(ls_Query)
            If lb_Flag = True Then
                lblPOSeries.Visible = True
                txtPOSeries.Visible = True
            Else
                lblPOSeries.Visible = False
                txtPOSeries.Visible = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.ApplicationModal, "ORGANiZER")
        Finally
            ls_Query = Nothing
            lb_Flag = Nothing
        End Try
    End Sub

    Private Sub wp_FillComboCustomer()
        Dim ls_Query As String
        Try
            ' ClsValueParser.BooleanValue(True) supplies the literal used for true in this query.
            ' Only active customers are listed, sorted by name.
            ls_Query = "SELECT cusID,CusName FROM Customer Where cusIsActive = " & ClsValueParser.BooleanValue(True) & " ORDER BY CusName"

            cboCustomer.DataSource = clsDataStore.Access.FillStatement(ls_Query)
            cboCustomer.DisplayMember = "CusName"
            cboCustomer.ValueMember = "CusID"
            If cboCustomer.Items.Count > 0 Then
                cboCustomer.SelectedIndex = -1
            End If

            ' The query runs a second time so each combo gets its own table. If both were bound to
            ' one table, they would share a position and selecting in one would change the other.
            cboCusSearch.DataSource = clsDataStore.Access.FillStatement(ls_Query)
            cboCusSearch.DisplayMember = "CusName"
            cboCusSearch.ValueMember = "CusID"
            If cboCusSearch.Items.Count > 0 Then
                ' Index -1 leaves no customer chosen, so btnSearch adds no customer filter until
                ' the user picks one.
                cboCusSearch.SelectedIndex = -1
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.ApplicationModal, "ORGANiZER")
        Finally
            ls_Query = Nothing
        End Try
    End Sub

    Private Sub wp_FillComboPaymentType()
        'PaymentType
        Dim ls_Query As String

        Try
            ' This loads active sysChild entries with pstID 23 into the payment-type combo, with
            ' nothing selected.
            ls_Query = "SELECT lstID,lstName FROM sysChild  WHERE pstID = 23 AND lstIsActive = " & ClsValueParser.BooleanValue(True) & "  "
            cboPaymentType.DataSource = clsDataStore.Access.FillStatement(ls_Query)
            cboPaymentType.DisplayMember = "lstName"
            cboPaymentType.ValueMember = "lstID"

            If cboPaymentType.Items.Count > 0 Then
                cboPaymentType.SelectedIndex = -1
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.ApplicationModal, "ORGANiZER")
        End Try
    End Sub

    Private Sub wp_FillGridPOHeader()
        Dim ls_Query As String

        Try
            ' TOP 10 combined with ORDER BY pohNumber DESC returns the ten highest order numbers
            ' for the current department and year.
            ls_Query = "SELECT TOP 10 p.pohID, p.pohNumber, " & _
                       "p.pohDate, p.pohBillingName FROM ((poHeader AS p LEFT JOIN Customer AS c ON p.cusID = c.cusID) LEFT JOIN " & _
                       "Department AS d ON p.depID = d.depID) LEFT JOIN SysChild AS sc ON p.pohPaymentType_lstID = sc.lstID " & _
                       " WHERE (((p.depID)=" & ObjectForm.comm_lw_depID & ") AND ((p.pohBillingType_lstID)=7) AND ((p.YearID)= " & ObjectForm.comm_lw_YearID & ")) ORDER BY p.pohNumber DESC"

            grdRBPOHeader.DataSource = clsDataStore.Access.FillStatement(ls_Query)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.ApplicationModal, "ORGANiZER")
        Finally
            ls_Query = Nothing
        End Try
    End Sub

    Private Sub wp_FillGridPODetails()
        Try
            ' The filter is set on the DataTable's DefaultView, which is the view a bound grid
            ' shows. This is how rows flagged IsDeleted by btnDelete stay hidden.
            odt_PODetails.DefaultView.RowFilter = "IsDeleted = FALSE"
            grdRBPODetails.DataSource = odt_PODetails
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.ApplicationModal, "ORGANiZER")
        End Try
    End Sub

#End Region

End Class
End Namespace
