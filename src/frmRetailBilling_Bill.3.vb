' Handlers and helpers of the retail billing form: they load unbilled lines from a chosen DC into
' shared DataTables, let dialogs edit rates, extra items, taxes and terms in those same tables,
' then save, print and reset the bill. The form-level values wl_DchID, wl_BihID and wl_CusID and
' the tables odt_BillDetails, odt_Others, odt_Tax and odt_TermsConditions carry state between the
' handlers and the dialogs. Choosing a DC fills the tables, clicking a saved bill in the header
' grid retrieves it, and saving chooses between add and edit by whether wl_BihID is zero. Every
' query is limited to billing type 7 and, where filtered, the current department and year.
#Region "** Imports **"
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.ComponentModel.Component
#End Region

Namespace Organizer
Partial Public Class frmRetailBilling_Bill
    Inherits System.Windows.Forms.Form
    Implements ITransaction


#Region "   Variables   "

#End Region

#Region "   Controls   "

#End Region

#Region "   Menu striped clicks  "


    ''' <summary>
    ''' Saves the bill and then prints it. Under license type 0 the count of type-7 bills is
    ''' compared with log_DataLock first, and reaching the limit stops the save entirely.
    ''' </summary>
    Private Sub tsbSavePrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSavePrint.Click
        Me.Cursor = Cursors.WaitCursor
        Try

            If ModLogin.lg_LicenseType = 0 Then
                Dim lngvalue As Long
                Dim msg As Long
                Dim sql2 As String
                Dim mailto As String
                sql2 = "SELECT COUNT(1) FROM BillHeader WHERE bihBillingType_lstID = 7"
                lngvalue = CLng(clsDataStore.Access.GetSingleValue(sql2))

                ' At or above the limit the user may open a mail link through wp_ProcessInfo;
                ' either answer ends the handler without saving.
                If lngvalue >= ModLogin.log_DataLock Then
                    msg = MsgBox("You have reached the maximum limit of 10 trial entries." & vbCrLf & "If you wish to purchase kindly mail us at sales@vendor.example" & vbCrLf & vbCrLf & "Do you wish to mail now ?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "ORGANiZER")
                    If msg = vbYes Then
                        mailto = "mailto:sales@vendor.example" & " " & "contact@vendor.example" & "?subject=Intersted to buy Organizer" & " " & BasCommon.Product_Edition & " " & "Edition"
                        Me.Cursor = Cursors.WaitCursor
                        wp_ProcessInfo(mailto)
                        Me.Cursor = Cursors.Arrow
                    End If
                    Exit Sub
                End If
            End If

            ' Steps run in order: the header grid is refreshed so the new bill appears, the report
            ' is produced before wp_New clears the form state it may read, and the trial count is
            ' updated last.
            If wf_Isvalid() Then
                ' A wl_BihID of 0 means no saved bill is loaded, so a new one is added; any other
                ' value edits that bill.
                If wl_BihID = 0 Then
                    wp_Add()
                Else
                    wp_Edit()
                End If
                wp_FillGridLBBillHeader()
                wp_GetReport()
                wp_New()
                wp_TrialCount()
                cboDCNumber.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub tsbDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbDelete.Click
        Try
            wp_Delete()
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

#End Region

    ''' <summary>
    ''' Rebuilds the bill from the DC the user picked: the three working tables are emptied, then
    ''' refilled with that DC's unbilled lines (mode 1) and with other charges.
    ''' </summary>
    Private Sub cboDCNumber_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDCNumber.SelectionChangeCommitted
        Try
            odt_BillDetails.Clear()
            odt_Others.Clear()
            odt_Tax.Clear()
            ' wl_DchID must be set before the fill calls, since their queries read it.
            wl_DchID = cboDCNumber.SelectedValue
            wp_RetBillingNamenAddress()
            wp_FillGridLBBillDetails(1)
            wp_FillGridOthers()
            ' Totals are reset to 0 because the newly loaded lines have not yet been confirmed
            ' through the rate dialog.
            txtGrossTotal.Text = 0
            txtTaxAmount.Text = 0
            txtBilledAmount.Text = 0
            utcRB.Tabs("Stock").Selected = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the rate confirmation dialog for a detail line that is not yet billed, then recomputes
    ''' totals.
    ''' </summary>
    Private Sub grdRBDetails_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdRBDetails.CellClick
        Dim lfrmConfirmRate As New frmConfirmRate
        Try
            If grdRBDetails.RowCount > 0 Then
                ' YN is "Y" only for rows whose bidID is nonzero, as set in
                ' wp_FillGridLBBillDetails, so lines already saved on a bill cannot be
                ' re-confirmed here.
                If grdRBDetails.Rows(grdRBDetails.CurrentRow.Index).Cells("YN").Value <> "" Then Exit Sub
                lfrmConfirmRate.Amount = grdRBDetails.Rows(grdRBDetails.CurrentRow.Index).Cells("bidRate").Value
                lfrmConfirmRate.StaticID = grdRBDetails.Rows(grdRBDetails.CurrentRow.Index).Cells("BidStaticID").Value
                ' The dialog gets the form's own DataTable objects, not copies, so any change it
                ' makes to details or tax appears in this form's grids when it closes.
                lfrmConfirmRate.BillDetails = odt_BillDetails
                lfrmConfirmRate.Tax = odt_Tax

                lfrmConfirmRate.ShowDialog()
                ' Runs after the modal dialog returns so the totals reflect whatever the dialog
                ' changed.
                wp_CalTotalAmount()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            lfrmConfirmRate.Dispose()
        End Try
    End Sub

#Region "   Buttons  "
    ''' <summary>
    ''' Lets the user add non-stock items; the dialog writes into odt_Others and odt_Tax directly,
    ''' and totals are recomputed after it closes.
    ''' </summary>
    Private Sub btnAddNonStock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddNonStock.Click
        Try
            objfrmRBNonstockProduct = New frmRBBillProductNonStock
            objfrmRBNonstockProduct.NonStockProduct = odt_Others
            objfrmRBNonstockProduct.TaxDetail = odt_Tax
            objfrmRBNonstockProduct.ShowDialog()
            wp_CalTotalAmount()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ' The dialog is held in a form-level field, so it is disposed and set to Nothing here
            ' even when ShowDialog throws.
            If Not IsNothing(objfrmRBNonstockProduct) Then objfrmRBNonstockProduct.Dispose()
            objfrmRBNonstockProduct = Nothing
        End Try
    End Sub

    Private Sub btnTax_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTax.Click
        Dim lfrmRBTaxDetails As New frmRBTaxDetails
        Try
            ' The tax dialog opens only when at least one detail line is loaded; with no lines the
            ' click does nothing.
            If odt_BillDetails.Rows.Count > 0 Then
                lfrmRBTaxDetails.TaxDetails = odt_Tax
                lfrmRBTaxDetails.BillDetail = odt_BillDetails
                lfrmRBTaxDetails.Others = odt_Others
                lfrmRBTaxDetails.ShowDialog()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            lfrmRBTaxDetails.Dispose()
            lfrmRBTaxDetails = Nothing
        End Try
    End Sub

    Private Sub btnTermsAndCondition_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTermsAndCondition.Click

        Dim lfrmRBTermsandConditions As New frmRBTermsandConditions
        Try

            ' The terms dialog edits odt_TermsConditions in place, so nothing is copied back after
            ' it closes.
            lfrmRBTermsandConditions.TermsAndConditions = odt_TermsConditions
            lfrmRBTermsandConditions.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            lfrmRBTermsandConditions.Dispose()
        End Try
    End Sub
#End Region



    ''' <summary>
    ''' Loads the bill from the clicked header row. Rights are checked first unless bg_Laptop is
    ''' set.
    ''' </summary>
    Private Sub grdRBBillHeader_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdRBBillHeader.CellClick
        Me.Cursor = Cursors.WaitCursor
        Try
            If ModLogin.bg_Laptop = False Then
                wp_CheckRightsOnGridClick()
            End If
            If grdRBBillHeader.RowCount > 0 Then
                ' Column 0 holds bihId, since it is the first column selected by both the list
                ' query and the search query.
                wl_BihID = grdRBBillHeader.Item(0, grdRBBillHeader.CurrentRow.Index).Value
                wp_Retrieve()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Same retrieval as a cell click, so moving through the header grid with the keyboard also
    ''' loads the current bill.
    ''' </summary>
    Private Sub grdRBBillHeader_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdRBBillHeader.KeyUp
        Me.Cursor = Cursors.WaitCursor
        Try
            If ModLogin.bg_Laptop = False Then
                wp_CheckRightsOnGridClick()
            End If
            If grdRBBillHeader.RowCount > 0 Then
                wl_BihID = grdRBBillHeader.Item(0, grdRBBillHeader.CurrentRow.Index).Value
                wp_Retrieve()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Cancels the loaded bill. This requires a selected bill and a zero result from
    ''' wf_CheckCancelBill, which here means no payment is recorded against it.
    ''' </summary>
    Private Sub btnCancelLBBill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelRBBill.Click
        Dim lfrmCancelRBBill As New frmCancelRBBill
        Try
            If wl_BihID = 0 Then
                MsgBox("Please select a Bill. ", MsgBoxStyle.Exclamation, "Please select a Bill")
                Exit Sub
            End If

            If Not wf_CheckCancelBill() = 0 Then
                MsgBox("Payment has already done for the selected Bill." & vbCrLf & "Hence, selected Bill cannot be cancelled. ", MsgBoxStyle.Critical, "Bill cannot be cancelled.")
                Exit Sub
            End If
            ' The dialog gets the bill, DC and customer ids of the currently loaded bill.
            lfrmCancelRBBill.BillHeaderID = wl_BihID
            lfrmCancelRBBill.DCHeaderID = wl_DchID
            lfrmCancelRBBill.CustomerID = wl_CusID
            lfrmCancelRBBill.ShowDialog()

            ' The dialog's controls are read after ShowDialog returns but before Dispose in
            ' Finally. Non-empty remarks are taken to mean the cancellation went through, and the
            ' date and reason are then shown on this form.
            If lfrmCancelRBBill.txtCancelRemarks.Text <> "" Then
                lblCancelTitle.Visible = True
                lblCancelRemarks.Visible = True
                lblCancelRemarks.Text = "Cancelled Date : " & lfrmCancelRBBill.dtpCancelDate.Text & vbCrLf & "Cancelled Reason : " & vbCrLf & lfrmCancelRBBill.txtCancelRemarks.Text
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            lfrmCancelRBBill.Dispose()
            lfrmCancelRBBill = Nothing

        End Try
    End Sub


    ''' <summary>
    ''' Key code 33 moves to the next bill number and 34 to the previous one. Val reads the leading
    ''' number, so "105" becomes 106 or 104, and text with no leading digits counts as 0.
    ''' </summary>
    Private Sub txtLBBillNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtRBBillNo.KeyDown
        Try
            Select Case e.KeyValue
                Case 33
                    txtRBBillNo.Text = Val(txtRBBillNo.Text) + 1
                    If IsNumeric(txtRBBillNo.Text) Then
                        wl_BillNumber = txtRBBillNo.Text
                        wp_RetrieveFromBillNo()
                        txtRBBillNo.SelectAll()
                    End If
                Case 34
                    txtRBBillNo.Text = Val(txtRBBillNo.Text) - 1
                    If IsNumeric(txtRBBillNo.Text) Then
                        wl_BillNumber = txtRBBillNo.Text
                        wp_RetrieveFromBillNo()
                        txtRBBillNo.SelectAll()
                    End If
            End Select

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Character code 13 (carriage return) looks up the typed bill number, but only when the text
    ''' is numeric.
    ''' </summary>
    Private Sub txtLBBillNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRBBillNo.KeyPress
        Try
            If Asc(e.KeyChar) = 13 Then
                If IsNumeric(txtRBBillNo.Text) Then
                    wl_BillNumber = txtRBBillNo.Text
                    wp_RetrieveFromBillNo()
                    txtRBBillNo.SelectAll()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Builds a filtered header list. The base query fixes department, year and billing type, and
    ''' ClsConditionBuilder appends an optional exact-date condition and a name-contains condition.
    ''' </summary>
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Dim lstrSelectQuery As String
        Dim lobjClsCon As New ClsConditionBuilder
        Try
            lstrSelectQuery = "SELECT BillHeader.bihId, BillHeader.dchID, BillHeader.bihNumber, BillHeader.bihDate, BillHeader.bihName" & _
                              " FROM BillHeader" & _
                              " WHERE depID = " & ObjectForm.comm_lw_depID & " AND YearID= " & ObjectForm.comm_lw_YearID & " AND BillHeader.bihBillingType_lstID = 7 "
            lobjClsCon.BaseQuery = lstrSelectQuery
            ' The date filter applies only when the date picker's check box is ticked.
            If dtpSBillDate.Checked Then
                lobjClsCon.Add("BillHeader.bihDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, dtpSBillDate.Value, , True)
            End If
            If Not txtSBillingName.Text = "" Then
                ' Names containing any character from the error message are rejected with an
                ' ErrorProvider mark, and the search stops without touching the grid.
                If HasSpecialChr(txtSBillingName.Text) Then
                    epRBBill.SetError(txtSBillingName, "A search string cannot contain any of the following characters:" & vbCrLf & _
                     "',*,[,]")
                    Exit Sub
                Else
                    epRBBill.SetError(txtSBillingName, "")
                    lobjClsCon.Add("BillHeader.bihName", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSBillingName.Text, , True)
                End If
            Else
                ' An empty name field clears any earlier error mark.
                epRBBill.SetError(txtSBillingName, "")
            End If
            lstrSelectQuery = lobjClsCon.GetQuery
            ' Search results are sorted newest date first, while the default list in
            ' wp_FillGridLBBillHeader sorts by bill number.
            lstrSelectQuery = lstrSelectQuery & " ORDER BY bihDate DESC"
            grdRBBillHeader.DataSource = clsDataStore.Access.FillStatement(lstrSelectQuery)
            ' Clearing the selection means no bill is loaded until the user clicks a row.
            grdRBBillHeader.ClearSelection()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            lstrSelectQuery = Nothing
            lobjClsCon = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Restores the default top-10 list and clears any error mark left by a rejected search.
    ''' </summary>
    Private Sub btnShowAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowAll.Click
        Try
            wp_FillGridLBBillHeader()
            epRBBill.SetError(txtSBillingName, "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Sets objfrmRBBill to Nothing when this form closes.
    ''' </summary>
    Private Sub frmRetailBilling_Bill_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try
            objfrmRBBill = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Same cancellation flow as btnCancelLBBill_Click, started from the toolbar button instead.
    ''' </summary>
    Private Sub tsbrbcancelbill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbrbcancelbill.Click
        Dim lfrmCancelRBBill As New frmCancelRBBill
        Try
            If wl_BihID = 0 Then
                MsgBox("Please select a Bill. ", MsgBoxStyle.Exclamation, "Please select a Bill")
                Exit Sub
            End If

            If Not wf_CheckCancelBill() = 0 Then
                MsgBox("Payment has already done for the selected Bill." & vbCrLf & "Hence, selected Bill cannot be cancelled. ", MsgBoxStyle.Critical, "Bill cannot be cancelled.")
                Exit Sub
            End If
            lfrmCancelRBBill.BillHeaderID = wl_BihID
            lfrmCancelRBBill.DCHeaderID = wl_DchID
            lfrmCancelRBBill.CustomerID = wl_CusID
            lfrmCancelRBBill.ShowDialog()

            If lfrmCancelRBBill.txtCancelRemarks.Text <> "" Then
                lblCancelTitle.Visible = True
                lblCancelRemarks.Visible = True
                lblCancelRemarks.Text = "Cancelled Date : " & lfrmCancelRBBill.dtpCancelDate.Text & vbCrLf & "Cancelled Reason : " & vbCrLf & lfrmCancelRBBill.txtCancelRemarks.Text
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            lfrmCancelRBBill.Dispose()
            lfrmCancelRBBill = Nothing
        End Try
    End Sub


    ''' <summary>
    ''' Shows the bill series label and text box only when the department's depRBBill_IsAuto flag is
    ''' true.
    ''' </summary>
    Private Sub wp_CheckBillSeries()
        Dim lbl_RetBillIsAuto As Boolean
        Dim lstrSQLQuery As String
        Try
            lstrSQLQuery = "SELECT depRBBill_IsAuto FROM Department WHERE depID = " & ObjectForm.comm_lw_depID
            ' The single value from the query is converted to Boolean by assignment, so a zero
            ' value hides the series fields.
            lbl_RetBillIsAuto = clsDataStore.Access.GetSingleValue(lstrSQLQuery)
            If lbl_RetBillIsAuto Then
                lblBillSeries.Visible = True
                txtBillSeries.Visible = True
            Else
                lblBillSeries.Visible = False
                txtBillSeries.Visible = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            lbl_RetBillIsAuto = Nothing
            lstrSQLQuery = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Fills the header grid with at most 10 type-7 bills for the current department and year,
    ''' highest bill number first.
    ''' </summary>
    Private Sub wp_FillGridLBBillHeader()
        Dim lstrSQL As String
        Try
            lstrSQL = "SELECT TOP 10 BillHeader.bihId, BillHeader.dchID, BillHeader.bihNumber, BillHeader.bihDate, BillHeader.bihName FROM BillHeader WHERE depID = " & ObjectForm.comm_lw_depID & " AND YearID = " & ObjectForm.comm_lw_YearID & " AND bihBillingType_lstID = 7 ORDER BY bihNumber DESC"
            grdRBBillHeader.DataSource = clsDataStore.Access.FillStatement(lstrSQL)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            lstrSQL = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Loads odt_BillDetails in one of three modes. Mode 1 loads a DC's unbilled lines. Mode 2
    ''' loads a saved bill's lines plus that DC's still-unbilled lines. Mode 3 loads only the saved
    ''' bill's lines. Any other value leaves the query empty.
    ''' </summary>
    Private Sub wp_FillGridLBBillDetails(ByVal SelectQuery As Long)
        Dim lstrSQL As String = ""
        Dim ldr As DataRow
        Try

            Select Case SelectQuery
                Case 1
                    ' Unbilled DC lines are those with BidID = 0. Each comes back with bidID 0,
                    ' quantity 0, the rate from its purchase-order line, amount 0.01 and an empty
                    ' YN.
                    lstrSQL = " SELECT 0 as bidID, 0 as bihID, dd.dcdId, dd.proId, 0 as bidQty, p.proName,po.podRate as bidRate,0.01 as bidAmount,dd.srnID,s.srnSerialNumber, '' as YN" & _
                        " FROM (((dcDetail AS dd LEFT JOIN Product as p on dd.proId = p.proId) LEFT JOIN SerialNo as s on dd.srnID = s.srnID) LEFT JOIN poDetail  as po  on dd.podID = po.podID)" & _
                        " WHERE dd.BidID = 0 AND dd.dchID = " & wl_DchID
                Case 2
                    ' UNION ALL appends the DC lines that are still unbilled to the lines already
                    ' saved on wl_BihID, so one grid shows both.
                    lstrSQL = " SELECT BillDetails.bidID, BillDetails.bihID, BillDetails.dcdID, BillDetails.proID, BillDetails.bidQty, BillDetails.bidRate, BillDetails.bidAmount, dcDetail.srnID, Product.proName, SerialNo.srnSerialNumber, '' as YN" & _
                        " FROM ((BillDetails LEFT JOIN dcDetail ON BillDetails.dcdID = dcDetail.dcdID) LEFT JOIN Product ON BillDetails.proID = Product.proID) LEFT JOIN SerialNo ON dcDetail.srnID = SerialNo.srnID WHERE bihID = " & wl_BihID & " UNION ALL" & _
                        " SELECT 0 as bidID, 0 as bihID, dd.dcdId, dd.proId, 0 as bidQty,po.podRate as bidRate,0.01 as bidAmount,dd.srnID,p.proName,s.srnSerialNumber, '' as YN FROM" & _
                        " (((dcDetail AS dd LEFT JOIN Product as p on dd.proId = p.proId) LEFT JOIN SerialNo as s on dd.srnID = s.srnID) LEFT JOIN poDetail  as po on dd.podID = po.podID)" & _
                        " WHERE dd.BidID = 0 AND dd.dchID = " & wl_DchID
                Case 3
                    lstrSQL = " SELECT BillDetails.bidID, BillDetails.bihID, BillDetails.dcdID, BillDetails.proID, BillDetails.bidQty, BillDetails.bidRate, BillDetails.bidAmount, dcDetail.srnID, Product.proName, SerialNo.srnSerialNumber, '' as YN" & _
                              " FROM ((BillDetails LEFT JOIN dcDetail ON BillDetails.dcdID = dcDetail.dcdID) LEFT JOIN Product ON BillDetails.proID = Product.proID) LEFT JOIN SerialNo ON dcDetail.srnID = SerialNo.srnID WHERE bihID = " & wl_BihID & ""
            End Select

            ' The rows are loaded into the existing odt_BillDetails object, which the dialogs
            ' share.
            clsDataStore.Access.FillStatement(lstrSQL, odt_BillDetails)
            ' Each row with a nonzero bidID is already stored on a bill and is marked "Y", so
            ' grdRBDetails_CellClick skips it.
            For Each ldr In odt_BillDetails.Rows
                If ldr("bidID") <> 0 Then
                    ldr("YN") = "Y"
                End If
            Next
            grdRBDetails.DataSource = odt_BillDetails

            ' Every mode currently applies the same grid style, wp_AddTblStyDet1.
            If SelectQuery = 1 Then
                wp_AddTblStyDet1()
            ElseIf SelectQuery = 2 Then
                wp_AddTblStyDet1()
            Else
                wp_AddTblStyDet1()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            lstrSQL = Nothing
            ldr = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Loads the non-stock lines of bill wl_BihID into the shared odt_Others, including each line's
    ''' item name from ProductNonStock.
    ''' </summary>
    Private Sub wp_FillGridOthers()
        Dim lstrSQL As String
        Try

            lstrSQL = "SELECT BillDetailsOthers.bidoID, BillDetailsOthers.bihID, BillDetailsOthers.nproID, ProductNonStock.nproName, BillDetailsOthers.bidoDescription, BillDetailsOthers.bidoQty, BillDetailsOthers.bidoRate, BillDetailsOthers.bidoAmount" & _
                  " FROM BillDetailsOthers LEFT JOIN ProductNonStock ON BillDetailsOthers.nproID = ProductNonStock.nproID" & _
                  " WHERE BillDetailsOthers.bihID = " & wl_BihID
            clsDataStore.Access.FillStatement(lstrSQL, odt_Others)


            grdBillOthers.DataSource = odt_Others

            ' Column 0 is bidoID, the row key, which is hidden from the user.
            grdBillOthers.Columns(0).Visible = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            lstrSQL = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Lists the type-7 DCs that are not cancelled and still have at least one line with BidID = 0,
    ''' showing each as its number, a space and the delivery name.
    ''' </summary>
    Private Sub wp_FillComboPendingBills()
        Dim lStrSqlQuery As String
        Try
            ' DISTINCT is needed because the join to dcDetail returns one row per detail line,
            ' which would repeat a DC once for each of its unbilled lines.
            lStrSqlQuery = "SELECT DISTINCT dch.dchID," & ClsFieldParser.ConvertToString("dch.dchNumber") & "+' '+ dch.dchDeliveryName as BillingName" & _
            " FROM ((dcHeader as dch LEFT JOIN dcDetail as dcd on dch.dchID=dcd.dchID) LEFT JOIN PoHeader AS poh on dch.pohID=poh.pohID) WHERE dch.dchBillingType_LstID= 7 And dcd.BidID = 0 AND dch.dchCancelledDate IS NULL"
            cboDCNumber.DataSource = clsDataStore.Access.FillStatement(lStrSqlQuery)
            cboDCNumber.DisplayMember = "BillingName"
            cboDCNumber.ValueMember = "dchID"
            If cboDCNumber.Items.Count > 0 Then
                ' Index -1 leaves the combo blank, so no DC loads until the user makes a choice
                ' that raises SelectionChangeCommitted.
                cboDCNumber.SelectedIndex = -1
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            lStrSqlQuery = Nothing
        End Try
    End Sub

End Class
End Namespace
