' Runs the non-stock bill form's toolbar, grid, combo and text-box events, and the routines that
' load its grids. Picking an entry in cboDCNumber loads that entry's unbilled detail lines into
' the shared table odt_NBillDetails. Clicking an unconfirmed line opens a rate dialog that works
' on that same table and on odt_NTax, and totals are recomputed when it closes. The header grid,
' the bill-number box and the search buttons set wl_NBihID or wl_NBillNumber and reload a bill.
' The cancel buttons read wl_NBihID, wl_NDchID and wl_CusID. All queries are built by joining in
' comm_lw_depID and comm_lw_YearID and run through clsDataStore.Access.
Imports Organizer.BasCommon

Namespace Organizer
Partial Public Class frmNonStock_Bill
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region "Varible"

#End Region

#Region "Event"

    ''' <summary>
    ''' Any error raised while deleting is caught and shown in a critical message box, so the form
    ''' stays open.
    ''' </summary>
    Private Sub tsbDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbDelete.Click
        Try
            wp_Delete()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub tsbClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbClose.Click
        Try
            Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' The order matters here. The detail table is cleared first so lines from the previously
    ''' chosen entry do not mix with the new ones. wl_NDchID must be set before the two loads below,
    ''' because the mode 1 query filters on it. The three totals go back to 0 because none of the
    ''' freshly loaded lines has been confirmed yet.
    ''' </summary>
    Private Sub cboDCNumber_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDCNumber.SelectionChangeCommitted
        Try
            odt_NBillDetails.Clear()
            wl_NDchID = cboDCNumber.SelectedValue
            wp_RetBillingNameNAddress()
            ' Mode 1 loads only lines of this entry whose nBidID is still 0, meaning not yet on
            ' any bill.
            wp_FillGridNSBillDetails(1)
            txtGrossTotal.Text = 0
            txtTaxAmount.Text = 0
            txtBilledAmount.Text = 0
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    ''' <summary>
    ''' Only rows with an empty YN open the rate dialog. YN is set to "Y" for rows that already
    ''' carry a bill-detail ID, so saved lines cannot be re-rated.
    ''' </summary>
    Private Sub grdNSBDetails_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdNSBDetails.CellClick
        Dim objfrmConfirmRate As New frmNSConfirmRate
        Try
            If grdNSBDetails.Item("YN", grdNSBDetails.CurrentRow.Index).Value <> "" Then
                Exit Sub
            End If
            objfrmConfirmRate.StaticID = grdNSBDetails.Item("NBidStaticID", grdNSBDetails.CurrentRow.Index).Value
            objfrmConfirmRate.Amount = grdNSBDetails.Item("nbidRate", grdNSBDetails.CurrentRow.Index).Value
            ' The dialog receives the form's own DataTable instances, not copies. Any rows it
            ' changes are therefore visible here when wp_CalculateTotalAmount runs after
            ' ShowDialog returns.
            objfrmConfirmRate.BillDetails = odt_NBillDetails
            objfrmConfirmRate.Tax = odt_NTax
            objfrmConfirmRate.ShowDialog()
            wp_CalculateTotalAmount()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ' Disposing in Finally releases the dialog even when filling or showing it threw.
            objfrmConfirmRate.Dispose()
            objfrmConfirmRate = Nothing
        End Try
    End Sub

    Private Sub btnTax_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTax.Click
        Dim objfrmTaxDetails As New frmNSTaxDetails
        Try
            ' The tax dialog opens only when at least one detail line is loaded. It gets the same
            ' shared tax and detail tables as the rate dialog.
            If odt_NBillDetails.Rows.Count > 0 Then
                objfrmTaxDetails.TaxDetails = odt_NTax
                objfrmTaxDetails.BillDetail = odt_NBillDetails
                objfrmTaxDetails.ShowDialog()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            objfrmTaxDetails = Nothing
        End Try
    End Sub

    Private Sub btnTermsAndCondition_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTermsAndCondition.Click
        Dim objfrmTermsAndConditions As New frmNSTermsandConditions
        Try
            objfrmTermsAndConditions.TermsAndConditions = odt_NTermsConditions
            objfrmTermsAndConditions.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            objfrmTermsAndConditions = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' When bg_Laptop is False, access rights are checked before a bill is loaded. The RowCount
    ''' guard matters because an empty grid has no CurrentRow to read nbihID from. The cursor is
    ''' reset after the Try block, so it returns to Arrow even when loading fails.
    ''' </summary>
    Private Sub grdNSBillHeader_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdNSBillHeader.CellClick
        Cursor = Cursors.WaitCursor
        Try
            If bg_Laptop = False Then
                wp_CheckRightsOnGridClick()
            End If
            If grdNSBillHeader.RowCount > 0 Then
                wl_NBihID = grdNSBillHeader.Item("nbihID", grdNSBillHeader.CurrentRow.Index).Value
                wp_Retrieve()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Same logic as the CellClick handler. KeyUp fires for every key released in the grid,
    ''' including arrow keys, so moving the selection by keyboard reloads the bill under the new
    ''' current row.
    ''' </summary>
    Private Sub grdNSBillHeader_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdNSBillHeader.KeyUp
        Cursor = Cursors.WaitCursor
        Try
            If bg_Laptop = False Then
                wp_CheckRightsOnGridClick()
            End If
            If grdNSBillHeader.RowCount > 0 Then
                wl_NBihID = grdNSBillHeader.Item("nbihID", grdNSBillHeader.CurrentRow.Index).Value
                wp_Retrieve()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Cancelling is refused in two cases: when no bill is loaded (wl_NBihID = 0), and when
    ''' wf_CancelNSBill returns a nonzero value, which is treated as proof that payment exists.
    ''' </summary>
    Private Sub btnCancelNSBill_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelNSBill.Click
        Dim objfrmCancelBill As New frmCancelNSBill
        Try
            If wl_NBihID = 0 Then
                MsgBox("Please select a Bill. ", MsgBoxStyle.Exclamation, "Please select a Bill")
            ElseIf wf_CancelNSBill() <> 0 Then
                MsgBox("Payment has already done for the selected Bill." & vbNewLine & "Hence, selected Bill cannot be cancelled. ", MsgBoxStyle.Critical, "Bill cannot be cancelled.")
            Else
                objfrmCancelBill.BillHeaderID = wl_NBihID
                objfrmCancelBill.DCHeaderID = wl_NDchID
                objfrmCancelBill.CustomerID = wl_CusID
                objfrmCancelBill.ShowDialog()

                ' ShowDialog does not dispose the form, so its controls can still be read after it
                ' closes. A non-empty remark is taken as a completed cancellation and is copied
                ' into the cancel labels together with the dialog's date.
                If objfrmCancelBill.txtCancelRemarks.Text <> "" Then
                    lblCancelTitle.Visible = True
                    lblCancelRemarks.Visible = True
                    lblCancelRemarks.Text = "Cancelled Date : " & objfrmCancelBill.dtpCancelDate.Text & vbNewLine & "Cancelled Reason : " & vbNewLine & objfrmCancelBill.txtCancelRemarks.Text
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            objfrmCancelBill = Nothing
        End Try
    End Sub

    Private Sub txtNSBillNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNSBillNo.KeyDown
        Try
            ' Key codes 33 (Page Up) and 34 (Page Down) step the bill number by one. For example,
            ' "12" becomes 13 on Page Up and bill 13 is retrieved. Empty text has a Val of 0, so
            ' Page Up gives 1.
            Select Case e.KeyValue
                Case 33 '= pageup
                    txtNSBillNo.Text = Val(txtNSBillNo.Text) + 1
                    If IsNumeric(txtNSBillNo.Text) = True Then
                        wl_NBillNumber = txtNSBillNo.Text
                        wp_RetrieveFromBillNo()
                        txtNSBillNo.SelectAll()
                    End If
                Case 34 '= pagedown
                    ' Stepping below zero is not blocked. "0" becomes -1, IsNumeric accepts it,
                    ' and a retrieve for -1 is attempted.
                    txtNSBillNo.Text = Val(txtNSBillNo.Text) - 1
                    If IsNumeric(txtNSBillNo.Text) = True Then
                        wl_NBillNumber = txtNSBillNo.Text
                        wp_RetrieveFromBillNo()
                        txtNSBillNo.SelectAll()
                    End If
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub txtNSBillNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNSBillNo.KeyPress
        Try
            ' Character 13 is Enter. A typed number is fetched only when the text is numeric;
            ' anything else is silently ignored.
            If Asc(e.KeyChar) = 13 Then
                If IsNumeric(txtNSBillNo.Text) = True Then
                    wl_NBillNumber = txtNSBillNo.Text
                    wp_RetrieveFromBillNo()
                    txtNSBillNo.SelectAll()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub btnSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Dim ls_SQL As String
        Dim objClsConBuilder As New ClsConditionBuilder
        Try
            ' The base query always limits the search to the current department and year.
            ' ClsConditionBuilder appends each optional filter to this query.
            ls_SQL = "SELECT nbihId,nbihNumber,nbihDate, nbihName, nbihAmountBilled FROM BillHeaderNonStock WHERE depID = " & comm_lw_depID & " AND YearID = " & comm_lw_YearID
            objClsConBuilder.BaseQuery = ls_SQL
            ' The date filter is applied only when the picker's checkbox is ticked, so an unticked
            ' picker searches all dates.
            If dtpSBillDate.Checked = True Then
                objClsConBuilder.Add("nbihDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, dtpSBillDate.Value, Nothing, True)
            End If

            If txtSBillingName.Text <> "" Then
                ' Names containing the characters listed in the message are rejected. The error
                ' provider marks the box, and the handler exits before any query runs.
                If (BasCommon.HasSpecialChr(txtSBillingName.Text)) = True Then
                    epNSBill.SetError(txtSBillingName, "A search string cannot contain any of the following characters:" + vbCrLf + "',*,[,]")
                    Exit Sub
                Else
                    epNSBill.SetError(txtSBillingName, "")
                    objClsConBuilder.Add("nbihName", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSBillingName.Text, Nothing, True)
                End If
            Else
                epNSBill.SetError(txtSBillingName, "")
            End If

            ls_SQL = objClsConBuilder.GetQuery
            ' Search results are sorted newest date first. Show All instead lists the top ten by
            ' bill number.
            ls_SQL = ls_SQL & " ORDER BY nbihDate DESC"
            grdNSBillHeader.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
            ' Clearing the selection means no bill is loaded until the user explicitly clicks or
            ' keys onto a row.
            grdNSBillHeader.ClearSelection()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ls_SQL = Nothing
            objClsConBuilder = Nothing
        End Try
    End Sub

    Private Sub btnShowAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnShowAll.Click
        Try
            ' Goes back to the default top-ten list and removes any leftover search error from the
            ' name box.
            wp_FillGridNSHeader()
            epNSBill.SetError(txtSBillingName, "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub frmNonStock_Bill_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            ' Drops the reference kept in objfrmNSBill once the form closes.
            objfrmNSBill = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' This toolbar button runs the same guarded cancel flow as btnCancelNSBill, including the
    ''' payment check and the update of the remark labels.
    ''' </summary>
    Private Sub tsbnonbill_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbnonbill.Click


        Dim objfrmCancelBill As New frmCancelNSBill
        Try
            If wl_NBihID = 0 Then
                MsgBox("Please select a Bill. ", MsgBoxStyle.Exclamation, "Please select a Bill")
            ElseIf wf_CancelNSBill() <> 0 Then
                MsgBox("Payment has already done for the selected Bill." & vbNewLine & "Hence, selected Bill cannot be cancelled. ", MsgBoxStyle.Critical, "Bill cannot be cancelled.")
            Else
                objfrmCancelBill.BillHeaderID = wl_NBihID
                objfrmCancelBill.DCHeaderID = wl_NDchID
                objfrmCancelBill.CustomerID = wl_CusID
                objfrmCancelBill.ShowDialog()

                If objfrmCancelBill.txtCancelRemarks.Text <> "" Then
                    lblCancelTitle.Visible = True
                    lblCancelRemarks.Visible = True
                    lblCancelRemarks.Text = "Cancelled Date : " & objfrmCancelBill.dtpCancelDate.Text & vbNewLine & "Cancelled Reason : " & vbNewLine & objfrmCancelBill.txtCancelRemarks.Text
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            objfrmCancelBill = Nothing
        End Try


    End Sub

#End Region

#Region "Function"

    Private Sub wp_CheckBillSeries()
        Dim ls_SQL As String
        Dim bln_IsAuto As Boolean
        Try
            ls_SQL = "SELECT depNSBill_IsAuto FROM Department WHERE depID = " & comm_lw_depID
            ' The department flag is converted implicitly to Boolean. A value that cannot be
            ' converted throws, and the error is shown by the Catch below.
            bln_IsAuto = clsDataStore.Access.GetSingleValue(ls_SQL)

            ' The bill-series label and box are shown only for departments whose non-stock bills
            ' are numbered automatically.
            If bln_IsAuto = True Then
                lblBillSeries.Visible = True
                txtBillSeries.Visible = True

            Else
                lblBillSeries.Visible = False
                txtBillSeries.Visible = False

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ls_SQL = Nothing
            bln_IsAuto = Nothing
        End Try
    End Sub

    Private Sub wp_FillGridNSHeader()
        Dim lsSQL As String

        Try
            ' Lists at most ten bills of the current department and year, highest bill number
            ' first. wp_AddTableStyles styles these five columns by position.
            lsSQL = "SELECT TOP 10 nbihId,nbihNumber,nbihDate, nbihName, nbihAmountBilled FROM BillHeaderNonStock WHERE depID = " & comm_lw_depID & " AND YearID = " & comm_lw_YearID & " ORDER BY nbihNumber DESC"
            grdNSBillHeader.DataSource = clsDataStore.Access.FillStatement(lsSQL)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            lsSQL = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' SelectQuery picks the row set. Mode 1 gives the unbilled lines of entry wl_NDchID. Mode 2
    ''' gives the saved lines of bill wl_NBihID plus that entry's remaining unbilled lines. Mode 3
    ''' gives the saved lines only. Unbilled rows come back with nbidID 0, which later keeps their
    ''' YN empty.
    ''' </summary>
    Private Sub wp_FillGridNSBillDetails(ByVal SelectQuery As Long)
        Dim ls_SQL As String = ""
        Dim odrowrequired As DataRow

        Try
            Select Case SelectQuery
                Case 1
                    ' The amount is derived as delivered quantity times PO rate; for example, 5
                    ' units at 20 give 100. The LEFT JOINs keep a line even when its product or PO
                    ' row is missing, in which case its rate and amount come back empty.
                    ls_SQL = "SELECT 0 as nbidID, 0 as nbihID, dd.ndcdID, dd.nproID, p.nproName, dd.ndcdDeliveredQty as nbidQty, po.npodRate as nbidRate, (ndcdDeliveredQty * po.npodRate) as nbidAmount, '' as YN FROM ((dcDetailNonStock AS dd LEFT JOIN ProductNonStock AS p ON dd.nproID = p.nproID) LEFT JOIN poDetailNonStock AS po ON dd.npodID = po.npodID) WHERE dd.ndchId = " & wl_NDchID & " AND  dd.nBidID = 0"

                Case 2
                    ' UNION ALL requires both halves to return the same nine columns in the same
                    ' order. The literal zeros and the '' YN stand in for the bill columns that
                    ' unbilled lines do not have yet.
                    ls_SQL = "SELECT BillDetailsNonStock.nbidID, BillDetailsNonStock.nbihID, BillDetailsNonStock.ndcdID, BillDetailsNonStock.nproID, ProductNonStock.nproName as nproName, BillDetailsNonStock.nbidQty, " & _
                            " BillDetailsNonStock.nbidRate, BillDetailsNonStock.nbidAmount, '' as YN FROM BillDetailsNonStock " & _
                            " LEFT JOIN ProductNonStock ON BillDetailsNonStock.nproID = ProductNonStock.nproID WHERE nbihID = " & wl_NBihID & _
                            " UNION ALL SELECT 0 as nbidID, 0 as nbihID, dd.ndcdID, dd.nproID, p.nproName, dd.ndcdDeliveredQty as nbidQty, po.npodRate as nbidRate, (ndcdDeliveredQty * po.npodRate) as nbidAmount, '' as YN" & _
                            " FROM ((dcDetailNonStock AS dd LEFT JOIN ProductNonStock AS p ON dd.nproID = p.nproID) LEFT JOIN poDetailNonStock AS po ON dd.npodID = po.npodID) WHERE dd.ndchId = " & wl_NDchID & " AND  dd.nBidID = 0"

                Case 3
                    ls_SQL = "SELECT BillDetailsNonStock.nbidID, BillDetailsNonStock.nbihID, BillDetailsNonStock.ndcdID, BillDetailsNonStock.nproID, ProductNonStock.nproName as nproName, BillDetailsNonStock.nbidQty, BillDetailsNonStock.nbidRate, BillDetailsNonStock.nbidAmount, '' as YN FROM BillDetailsNonStock " & _
                                 "LEFT JOIN ProductNonStock  ON BillDetailsNonStock.nproID = ProductNonStock.nproID WHERE nbihID = " & wl_NBihID & ""

            End Select

            ' The shared table is filled in place, so the dialogs that hold a reference to
            ' odt_NBillDetails see the rows loaded here.
            clsDataStore.Access.FillStatement(ls_SQL, odt_NBillDetails)
            For Each odrowrequired In odt_NBillDetails.Rows

                ' Each row with a real bill-detail ID is marked "Y". The grid click handler relies
                ' on this mark to skip already billed lines.
                If odrowrequired.Item("nbidID") <> 0 Then
                    odrowrequired.Item("YN") = "Y"
                End If
            Next

            grdNSBDetails.DataSource = odt_NBillDetails
            ' Column styling runs after binding because the grid's columns are created from the
            ' bound table.
            wp_AddTblDet()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ls_SQL = Nothing
            odrowrequired = Nothing
        End Try
    End Sub

    Private Sub wp_FillComboPendingBills()
        Dim ls_SQL As String

        Try
            ' Lists entries that have billing type 2, are not cancelled, belong to the current
            ' department and still have at least one unbilled detail line. DISTINCT is needed
            ' because the join to the details produces one row per detail line. The display text
            ' is the number followed by the delivery name.
            ls_SQL = "SELECT DISTINCT dch.ndchID," & ClsFieldParser.ConvertToString("dch.ndchNumber") & "+' '+ dch.ndchDeliveryName as BillingName FROM (dcHeaderNonStock AS dch LEFT JOIN dcDetailNonStock AS dcd ON dch.ndchID = dcd.ndchID) LEFT JOIN PoHeaderNonStock AS poh ON dch.npohID = poh.npohID WHERE dch.ndchBillingType_lstID=2 AND dcd.nBidID=0 AND dch.ndchCancelledDate Is Null AND dch.depID = " & comm_lw_depID & " ORDER BY " & ClsFieldParser.ConvertToString("dch.ndchNumber") & "+' '+ dch.ndchDeliveryName"
            cboDCNumber.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
            cboDCNumber.DisplayMember = "BillingName"
            cboDCNumber.ValueMember = "ndchID"
            If cboDCNumber.Items.Count > 0 Then
                ' No item is preselected. SelectionChangeCommitted fires only on a user's choice,
                ' so the detail lines load only when the user actually picks an entry.
                cboDCNumber.SelectedIndex = -1
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ls_SQL = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Columns are addressed by position, so they must follow the SELECT order of the header
    ''' queries. The ID in column 0 stays hidden but is still read by name when a row is clicked.
    ''' </summary>
    Private Sub wp_AddTableStyles()
        Try

            'Billed Summary
            With Me.grdNSBillHeader
                .Columns(0).Visible = False

                'Column 1 :- Bill Number
                .Columns(1).HeaderText = "Bill No."
                .Columns(1).Width = 70
                .Columns(1).Resizable = DataGridViewTriState.True
                .Columns(1).ReadOnly = True
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                'Column 2 :- Bill Date
                .Columns(2).HeaderText = "Bill Date"
                .Columns(2).Width = 95
                .Columns(2).Resizable = DataGridViewTriState.True
                .Columns(2).ReadOnly = True
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft


                'Column 3 :- Billing Name
                .Columns(3).HeaderText = "Billing Name"
                .Columns(3).Width = 168
                .Columns(3).Resizable = DataGridViewTriState.True
                .Columns(3).ReadOnly = True
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                'Column 4 :- Billed Amount
                .Columns(4).HeaderText = "Billed Amount"
                .Columns(4).Width = 98
                .Columns(4).Resizable = DataGridViewTriState.True
                .Columns(4).ReadOnly = True
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft


            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Styles the detail grid by column position, so it depends on the column order of
    ''' odt_NBillDetails as bound. Only the product, quantity, rate and Y/N columns stay visible,
    ''' all read-only; row edits go through the rate dialog instead.
    ''' </summary>
    Private Sub wp_AddTblDet()

        Try
            With Me.grdNSBDetails
                .Columns(0).Visible = False
                .Columns(1).Visible = False
                .Columns(2).Visible = False
                .Columns(3).Visible = False
                .Columns(4).Visible = False
                'Column 5 :- Product 
                .Columns(5).HeaderText = "Product"
                .Columns(5).Width = 198
                .Columns(5).Resizable = DataGridViewTriState.True
                .Columns(5).ReadOnly = True
                .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                'Column 6 :- Quantity
                .Columns(6).HeaderText = "Quantity"
                .Columns(6).Width = 95
                .Columns(6).Resizable = DataGridViewTriState.True
                .Columns(6).ReadOnly = True
                .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft


                .Columns(7).Visible = False
                .Columns(8).Visible = False
                'Column 9 :- Rate
                .Columns(9).HeaderText = "Rate"
                .Columns(9).Width = 100
                .Columns(9).Resizable = DataGridViewTriState.True
                .Columns(9).ReadOnly = True
                .Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                'column 10 :- Y/N
                .Columns(10).HeaderText = "    Y / N"
                .Columns(10).Width = 80
                .Columns(10).Resizable = DataGridViewTriState.True
                .Columns(10).ReadOnly = True
                .Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            End With

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

#End Region

End Class
End Namespace
