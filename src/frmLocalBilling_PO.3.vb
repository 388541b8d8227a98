' Manages local billing purchase orders on the partial form. It lists PO headers for the current
' department and year with billing type 2, and filters them through a condition builder from the
' search fields. The line items are kept in the in-memory table odt_PODetails, which is edited
' through a modal detail dialog. The form also cancels a PO through a separate dialog. Line items
' are not removed but flagged IsDeleted, and wp_FillGridPODetails hides them with a RowFilter.
' After each add, edit or delete the form calls wp_TotalOrderAmount, and selecting a header row,
' by mouse or keyboard, calls wp_Retrieve.
#Region " Imports "
Imports System.Data.OleDb
#End Region

Namespace Organizer
Partial Public Class frmLocalBilling_PO
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region " Variables "
#End Region

#Region " Controls "
#End Region

#Region " Control Events - Local Billing PO "
    ''' <summary>
    ''' Reloads the customer list so that customers added elsewhere appear. The cursor is reset
    ''' after the Try block, so it returns to the arrow even when an error message was shown.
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
    ''' Hands cboCustomer to the shared search helper, then returns focus to the combo.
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

    ''' <summary>
    ''' A one-way copy from billing to delivery fields; later edits to the billing fields are not
    ''' carried across.
    ''' </summary>
    Private Sub btnCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            txtDeliveryName.Text = txtBillingName.Text
            txtDeliveryAddress.Text = txtBillingAddress.Text
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' A StaticID of 0 asks the detail dialog for a new line. The dialog is given the form's
    ''' odt_PODetails, and the order total is recomputed once the modal dialog closes.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Try
            objfrmPODetails = New frmPurchaseOrderDetail
            objfrmPODetails.StaticID = 0
            objfrmPODetails.odt_PODet = odt_PODetails
            objfrmPODetails.ShowDialog()
            wp_TotalOrderAmount()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            objfrmPODetails = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' The dialog is created before the Try block, so the Finally disposes it even on the early
    ''' Exit Sub below.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Dim Obj As New frmPurchaseOrderDetail
        Try
            ' An empty grid has no CurrentRow, so reading its cells would fail; this check stops
            ' that.
            If grdLBPODetails.RowCount = 0 Then
                MsgBox("Please select a record to edit", MsgBoxStyle.Exclamation, "ORGANiZER")
                Exit Sub
            End If
            ' PODStaticID of the selected grid row tells the dialog which existing line to load.
            Obj.StaticID = grdLBPODetails.CurrentRow.Cells("PODStaticID").Value
            Obj.odt_PODet = odt_PODetails
            Obj.ShowDialog()
            wp_TotalOrderAmount()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            Obj.Dispose()
            Obj = Nothing
        End Try
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim lnStaticID As Long

        Try
            If grdLBPODetails.RowCount = 0 Then
                MsgBox("Please select a record to delete", MsgBoxStyle.Exclamation, "ORGANiZER")
                Exit Sub
            End If

            ' Rows.Find needs a primary key on odt_PODetails. If no row matches, Find returns
            ' Nothing and the resulting error is shown by the Catch.
            lnStaticID = grdLBPODetails.CurrentRow.Cells("PODStaticID").Value
            ' Soft delete: the row stays in the table with IsDeleted set, so the IsDeleted = FALSE
            ' RowFilter hides it from the grid, and the total is then recomputed.
            odt_PODetails.Rows.Find(lnStaticID).Item("IsDeleted") = True
            wp_TotalOrderAmount()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            lnStaticID = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' The rights check runs only when bg_Laptop is False; the selected header is loaded only when
    ''' the grid has rows.
    ''' </summary>
    Private Sub grdLBPOHeader_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdLBPOHeader.CellClick
        Me.Cursor = Cursors.WaitCursor
        Try
            If bg_Laptop = False Then
                wp_CheckRightsOnGridClick()
            End If
            If grdLBPOHeader.RowCount > 0 Then
                wp_Retrieve()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Same steps as CellClick, so moving through the header grid with the keyboard also loads the
    ''' PO under the cursor.
    ''' </summary>
    Private Sub grdLBPOHeader_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdLBPOHeader.KeyUp
        Me.Cursor = Cursors.WaitCursor
        Try
            If bg_Laptop = False Then
                wp_CheckRightsOnGridClick()
            End If
            If grdLBPOHeader.RowCount > 0 Then
                wp_Retrieve()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Cancellation needs a selected PO (wl_PohID set) and, by the message shown, wf_CheckLBDC
    ''' returning 0, meaning no delivery challan exists for it.
    ''' </summary>
    Private Sub btnCancelLBPOrder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelLBPOrder.Click
        Dim Obj As frmCancelLBPO = New frmCancelLBPO
        Try
            If wl_PohID = Nothing Then
                MsgBox("Please select a PO to cancel", MsgBoxStyle.Exclamation, "ORGANiZER")
            Else
                If wf_CheckLBDC() = 0 Then
                    Obj.POHeaderID = wl_PohID
                    Obj.ShowDialog()
                    ' Remarks still empty after the dialog closes are treated as no cancellation,
                    ' so the cancel labels stay as they were.
                    If Not (Obj.txtCancelRemarks.Text = "") Then
                        lblCancelTitle.Visible = True
                        lblCancelRemarks.Visible = True
                        lblCancelRemarks.Text = "Cancelled Date : " & Obj.dtpCancelDate.Text & vbCrLf & _
                                                "Cancelled Reason : " & vbCrLf & _
                                               Obj.txtCancelRemarks.Text
                    End If
                Else
                    MsgBox("Delivery Challan already generated for the selected PO." & vbCrLf & _
                           "Please Cancel the Delivery Challan.", MsgBoxStyle.Exclamation, "PO cannot be cancelled.")
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            Obj.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' PageUp and PageDown step the PO number and load that PO. Val turns non-numeric text into 0,
    ''' so "15" becomes "16" on PageUp, while "abc" becomes "1".
    ''' </summary>
    Private Sub txtLBPONo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtLBPONo.KeyDown
        Try
            Select Case e.KeyValue
                Case Keys.PageUp
                    txtLBPONo.Text = Val(txtLBPONo.Text) + 1
                    If IsNumeric(txtLBPONo.Text) = True Then
                        wl_OrderNo = txtLBPONo.Text
                        wp_RetFromOdrNo()
                        txtLBPONo.SelectAll()
                    End If
                Case Keys.PageDown
                    txtLBPONo.Text = Val(txtLBPONo.Text) - 1
                    If IsNumeric(txtLBPONo.Text) = True Then
                        wl_OrderNo = txtLBPONo.Text
                        wp_RetFromOdrNo()
                        txtLBPONo.SelectAll()
                    End If
            End Select

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub txtLBPONo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLBPONo.KeyPress
        Try
            ' The Enter key loads the PO whose number is typed; non-numeric text is ignored
            ' without a message.
            If Asc(e.KeyChar) = Keys.Enter Then
                If IsNumeric(txtLBPONo.Text) = True Then
                    wl_OrderNo = txtLBPONo.Text
                    wp_RetFromOdrNo()
                    txtLBPONo.SelectAll()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Starts from a base query limited to the current department, year and billing type 2, then
    ''' adds one condition per filled search field. Any field with rejected characters marks that
    ''' field and leaves without querying, so the grid keeps its previous rows.
    ''' </summary>
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Dim lobjCond As New ClsConditionBuilder
        Dim lsQuery As String
        Try
            Select Case ModLogin.lg_Edition
                Case 3
                    lsQuery = "SELECT p.pohID, p.pohNumber, p.pohDate, p.pohBillingName FROM ((poHeader AS p LEFT JOIN Customer AS c ON p.cusID = c.cusID) LEFT JOIN Department AS d ON p.depID = d.depID) LEFT JOIN SysChild AS sc ON p.pohPaymentType_lstID = sc.lstID WHERE (((p.depID)= " & ObjectForm.comm_lw_depID & ") AND p.YearID = " & ObjectForm.comm_lw_YearID & " AND ((p.pohBillingType_lstID)= " & 2 & "))"
                    lobjCond.BaseQuery = lsQuery
                Case Else
                    lsQuery = "SELECT p.pohID, p.pohNumber, p.pohDate, p.pohBillingName FROM ((poHeader AS p LEFT JOIN Customer AS c ON p.cusID = c.cusID) LEFT JOIN Department AS d ON p.depID = d.depID) LEFT JOIN SysChild AS sc ON p.pohPaymentType_lstID = sc.lstID WHERE (((p.depID)= " & ObjectForm.comm_lw_depID & ") AND p.YearID = " & ObjectForm.comm_lw_YearID & " AND ((p.pohBillingType_lstID)= " & 2 & "))"
                    lobjCond.BaseQuery = lsQuery
            End Select
            ' No customer is chosen while SelectedIndex is -1 (as wp_FillComboCustomer leaves it),
            ' so SelectedValue is Nothing and no customer condition is added.
            If Not IsNothing(cboCusSearch.SelectedValue) Then
                lobjCond.Add("p.cusID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboCusSearch.SelectedValue, Nothing, True)
            End If
            If Not txtSBillingName.Text = "" Then
                ' HasSpecialChr does the check; the message names the characters being rejected. A
                ' failure here stops before the later fields are checked, so their old error marks
                ' stay.
                If HasSpecialChr(txtSBillingName.Text) = True Then
                    epLBPO.SetError(txtSBillingName, "A search string cannot contain any of the following characters:" & vbCrLf & "',*,[,]")
                    Exit Sub
                Else
                    epLBPO.SetError(txtSBillingName, "")
                    ' The billing name uses a Contains match; for example, "Tex" matches any
                    ' billing name that holds that text.
                    lobjCond.Add("p.pohBillingName", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSBillingName.Text, Nothing, True)
                End If
            Else
                ' An empty field clears any error left from an earlier search.
                epLBPO.SetError(txtSBillingName, "")
            End If
            If Not txtSDeliveryName.Text = "" Then
                If HasSpecialChr(txtSDeliveryName.Text) = True Then
                    epLBPO.SetError(txtSDeliveryName, "A search string cannot contain any of the following characters:" & vbCrLf & "',*,[,]")
                    Exit Sub
                Else
                    epLBPO.SetError(txtSDeliveryName, "")
                    lobjCond.Add("p.pohDeliveryName", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSDeliveryName.Text, Nothing, True)
                End If
            Else
                epLBPO.SetError(txtSDeliveryName, "")
            End If
            If Not txtSCONo.Text = "" Then
                If HasSpecialChr(txtSCONo.Text) = True Then
                    epLBPO.SetError(txtSCONo, "A search string cannot contain any of the following characters:" & vbCrLf & "',*,[,]")
                    Exit Sub
                Else
                    epLBPO.SetError(txtSCONo, "")
                    lobjCond.Add("p.pohCustomerOrderNo", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSCONo.Text, Nothing, True)
                End If
            Else
                epLBPO.SetError(txtSCONo, "")
            End If
            If Not txtSChequeNo.Text = "" Then
                If HasSpecialChr(txtSChequeNo.Text) = True Then
                    epLBPO.SetError(txtSChequeNo, "A search string cannot contain any of the following characters:" & vbCrLf & "',*,[,]")
                    Exit Sub
                Else
                    epLBPO.SetError(txtSChequeNo, "")
                    lobjCond.Add("p.pohPaymentNo", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSChequeNo.Text, Nothing, True)
                End If
            Else
                epLBPO.SetError(txtSChequeNo, "")
            End If
            If Not txtSAmount.Text = "" Then
                If HasSpecialChr(txtSAmount.Text) = True Then
                    epLBPO.SetError(txtSAmount, "A search string cannot contain any of the following characters:" & vbCrLf & "',*,[,]")
                    Exit Sub
                Else
                    epLBPO.SetError(txtSAmount, "")
                    ' Amount is matched as a string with Contains, so "50" also matches amounts
                    ' such as 150 or 1500.
                    lobjCond.Add("p.pohAmount", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSAmount.Text, Nothing, True)
                End If
            Else
                epLBPO.SetError(txtSAmount, "")
            End If
            ' GetQuery combines the base query with the conditions added above.
            lsQuery = lobjCond.GetQuery()
            grdLBPOHeader.DataSource = clsDataStore.Access.FillStatement(lsQuery)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the default header list and clears the error marks of all five search fields.
    ''' </summary>
    Private Sub btnShowAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowAll.Click
        Try
            wp_FillGridPOHeader()
            epLBPO.SetError(txtSBillingName, "")
            epLBPO.SetError(txtSDeliveryName, "")
            epLBPO.SetError(txtSCONo, "")
            epLBPO.SetError(txtSChequeNo, "")
            epLBPO.SetError(txtSAmount, "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Keeps a single parameter window. If one is already open it is focused; otherwise a new MDI
    ''' child is opened with the payment mode type preselected.
    ''' </summary>
    Private Sub btnAddPayMode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddPayMode.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If IsNothing(objfrmParameter) Then
                objfrmParameter = New frmParameter
                objfrmParameter.MdiParent = frmMain
                objfrmParameter.Show()
                ' The type is chosen after Show(), on the opened form.
                objfrmParameter.cboType.SelectedValue = esysParent.PaymentMode
            Else
                objfrmParameter.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Reloads payment types, for example after new ones are added in the parameter window.
    ''' </summary>
    Private Sub btnRefPayMode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefPayMode.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_FillComboPaymentType()
            cboPaymentType.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub frmLocalBilling_PO_Load_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            ' Clears the shared form reference, so the next request to open this screen builds a
            ' new instance.
            objfrmLBPurchaseOrder = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' The toolbar copy of btnCancelLBPOrder, with the same checks and label updates.
    ''' </summary>
    Private Sub tsbcancelpo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbcancelpo.Click
        Dim Obj As frmCancelLBPO = New frmCancelLBPO
        Try
            If wl_PohID = Nothing Then
                MsgBox("Please select a PO to cancel", MsgBoxStyle.Exclamation, "ORGANiZER")
            Else
                If wf_CheckLBDC() = 0 Then
                    Obj.POHeaderID = wl_PohID
                    Obj.ShowDialog()
                    If Not (Obj.txtCancelRemarks.Text = "") Then
                        lblCancelTitle.Visible = True
                        lblCancelRemarks.Visible = True
                        lblCancelRemarks.Text = "Cancelled Date : " & Obj.dtpCancelDate.Text & vbCrLf & _
                                                "Cancelled Reason : " & vbCrLf & _
                                               Obj.txtCancelRemarks.Text
                    End If
                Else
                    MsgBox("Delivery Challan already generated for the selected PO." & vbCrLf & _
                           "Please Cancel the Delivery Challan.", MsgBoxStyle.Exclamation, "PO cannot be cancelled.")
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            Obj.Dispose()
        End Try
    End Sub

#End Region

#Region " Local Billing PO "
    ''' <summary>
    ''' Shows the PO series fields only when the department's depLBPO_IsAuto flag is true.
    ''' </summary>
    Private Sub wp_CheckPOSeries()
        Dim lsSQL As String
        Dim lbValue As Boolean
        Try
            lsSQL = "SELECT depLBPO_IsAuto FROM Department WHERE depID = " & comm_lw_depID
            ' The single value is converted to Boolean; when it is False, both series controls are
            ' hidden.
            lbValue = clsDataStore.Access.GetSingleValue(lsSQL)
            If lbValue = True Then
                lblPOSeries.Visible = True
                txtPOSeries.Visible = True
            Else
                lblPOSeries.Visible = False
                txtPOSeries.Visible = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            lsSQL = Nothing
            lbValue = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Runs the same active-customer query once for each combo, so cboCustomer and cboCusSearch get
    ''' separate data sources.
    ''' </summary>
    Private Sub wp_FillComboCustomer()
        Dim lsSQL As String
        Try
            lsSQL = "SELECT cusID,CusName FROM Customer Where CusIsActive = " & ClsValueParser.BooleanValue(True) & " ORDER BY CusName"
            cboCustomer.DataSource = clsDataStore.Access.FillStatement(lsSQL)
            cboCustomer.DisplayMember = "CusName"
            cboCustomer.ValueMember = "CusID"
            If cboCustomer.Items.Count > 0 Then
                ' Leaves no customer selected after binding; btnSearch relies on this to skip the
                ' customer filter until one is picked.
                cboCustomer.SelectedIndex = -1
            End If
            cboCusSearch.DataSource = clsDataStore.Access.FillStatement(lsSQL)
            cboCusSearch.DisplayMember = "CusName"
            cboCusSearch.ValueMember = "CusID"
            If cboCusSearch.Items.Count > 0 Then
                cboCusSearch.SelectedIndex = -1
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            lsSQL = Nothing
        End Try
    End Sub

    Private Sub wp_FillComboPaymentType()
        Dim lsSQL As String
        Try
            ' Loads the active sysChild rows whose pstID is 23 into the payment type combo.
            lsSQL = "SELECT lstID,lstName FROM sysChild WHERE pstID = 23 AND lstIsActive = " & ClsValueParser.BooleanValue(True) & " "
            cboPaymentType.DataSource = clsDataStore.Access.FillStatement(lsSQL)

            cboPaymentType.DisplayMember = "lstName"
            cboPaymentType.ValueMember = "lstID"

            If cboPaymentType.Items.Count > 0 Then
                ' No payment type is preselected after a reload.
                cboPaymentType.SelectedIndex = -1
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Shows only ten header rows: those for this department and year with billing type 2, ordered
    ''' by pohNumber descending.
    ''' </summary>
    Private Sub wp_FillGridPOHeader()
        Dim lsSQL As String
        Try
            lsSQL = "SELECT TOP 10 p.pohID, p.pohNumber, p.pohDate, p.pohBillingName" & _
              " FROM ((poHeader AS p LEFT JOIN Customer AS c" & _
              " ON p.cusID = c.cusID) LEFT JOIN Department AS d" & _
              " ON p.depID = d.depID) LEFT JOIN SysChild AS sc" & _
              " ON p.pohPaymentType_lstID = sc.lstID " & _
              " WHERE (((p.depID)=" & comm_lw_depID & ")" & _
              " AND ((p.pohBillingType_lstID)=2)" & _
              " AND ((p.YearID)= " & ObjectForm.comm_lw_YearID & "))" & _
              " ORDER BY p.pohNumber DESC"
            grdLBPOHeader.DataSource = clsDataStore.Access.FillStatement(lsSQL)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            lsSQL = Nothing
        End Try
    End Sub

    Private Sub wp_FillGridPODetails()
        Try
            ' A DataGridView bound to a DataTable shows its DefaultView, so this filter hides
            ' soft-deleted lines. For example, with three lines of which one is flagged IsDeleted,
            ' the grid shows two.
            odt_PODetails.DefaultView.RowFilter = "IsDeleted = FALSE"
            grdLBPODetails.DataSource = odt_PODetails
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

#End Region

End Class
End Namespace
