' Works with delivery challans of billing type 7 for the current department and year. It lists
' recent challan headers and offers purchase orders that still have undelivered quantity. A chosen
' order's remaining quantities are expanded into one grid row per unit so each unit can carry a
' serial number. Picking a header row by click or key loads it through wp_Retrieve using wl_DchID,
' while typing or paging a challan number loads it through wp_RetFromOdrNo using wl_DCNumber.
' Save-and-print checks a license limit and validates, then adds when wl_DchID is zero or edits
' otherwise, and finally refreshes, prints, resets and reloads the order list. Cancelling opens a
' modal dialog only when wf_CheckLBBill returns zero, and hands it odt_DCDetailRowwise.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports Microsoft.Win32
Imports System.math
Namespace Organizer
Partial Public Class frmRetailBilling_DC
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region "Data"
#End Region

#Region "General procedures and functions"
    ''' <summary>
    ''' Shows the series label and box only when the department's depRBDC_IsAuto flag is true and
    ''' hides them when it is false; if reading or converting the value fails, the error is shown
    ''' and visibility stays as it was.
    ''' </summary>
    Private Sub wp_CheckDCSeries()
        Dim lb_isAuto As Boolean
        Try
            Dim ls_sql As String
            ls_sql = "SELECT depRBDC_IsAuto FROM Department WHERE depID = " & comm_lw_depID
            lb_isAuto = clsDataStore.Access.GetSingleValue(ls_sql)
            If lb_isAuto Then
                lblDCSeries.Visible = True
                txtDCSeries.Visible = True
            ElseIf Not lb_isAuto Then
                lblDCSeries.Visible = False
                txtDCSeries.Visible = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            lb_isAuto = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Loads the ten newest challans, highest dchID first, into the header grid. Column 0 of the
    ''' result is dchID, which the header grid's click and key handlers read back as the selected
    ''' challan.
    ''' </summary>
    Private Sub wp_FillGridDCHeader()
        Dim ls_SQL As String
        Try
            ls_SQL = "SELECT TOP 10 dc.dchID, po.cusID, dc.dchNumber, dc.dchDate, " _
                & "dc.dchDeliveryName, dc.dchDeliveryAddress " _
                & "FROM dcHeader AS dc LEFT JOIN PoHeader AS po ON dc.pohID = po.pohID " _
                & "WHERE(((dc.dchBillingType_lstID) = 7) AND ((dc.YearID) = " & comm_lw_YearID _
                & ") And ((dc.depId)  = " & comm_lw_depID & ")) ORDER BY dc.dchID DESC"
            grdRBDCHeader.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ls_SQL = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Turns each detail line of order wl_PohID into one row per outstanding unit. For example,
    ''' lines with remaining quantities 3 and 0 give three rows for the first product and none for
    ''' the second; each new row has zero ids and an empty serial number.
    ''' </summary>
    Private Sub wp_FillGridDCDetails()
        Dim li_rowno As Long
        Dim ll_questy As Long
        Dim i As Long
        Dim odt_DtDCDetail As New DataTable
        Dim li_cnt As Integer
        Dim ls_sql As String
        Try
            ls_sql = "SELECT p.proname,pd.proid, pd.podID,pd.podQty-pd.podQtyDelivered AS quantity FROM podetail pd LEFT OUTER JOIN product p " _
            & " on pd.proid=p.proID WHERE pohID =  " & wl_PohID & ""
            clsDataStore.Access.FillStatement(ls_sql, odt_DtDCDetail)
            ' li_rowno starts at zero and counts only the rows this loop adds, so the indexed
            ' writes below land on the new rows only if odt_DCDetailRowwise is empty when the loop
            ' begins.
            wp_DataTableDCDetails()
            For li_cnt = 0 To odt_DtDCDetail.Rows.Count - 1 Step 1
                ' Column 3 is podQty minus podQtyDelivered from the SELECT; a zero or negative
                ' value makes the inner loop run no times, and a null cannot convert to Long, so
                ' it ends in the message box.
                ll_questy = odt_DtDCDetail.Rows(li_cnt)(3)
                For i = 0 To ll_questy - 1 Step 1

                    ' Rows.Add with no arguments appends a row holding column defaults; the
                    ' following lines then fill it through its index li_rowno.
                    odt_DCDetailRowwise.Rows.Add()
                    odt_DCDetailRowwise.Rows(li_rowno)("dcdID") = 0
                    odt_DCDetailRowwise.Rows(li_rowno)("dchID") = 0
                    odt_DCDetailRowwise.Rows(li_rowno)("proID") = odt_DtDCDetail.Rows(li_cnt)(1)
                    odt_DCDetailRowwise.Rows(li_rowno)("srnID") = 0
                    odt_DCDetailRowwise.Rows(li_rowno)("podID") = odt_DtDCDetail.Rows(li_cnt)(2)
                    odt_DCDetailRowwise.Rows(li_rowno)("proName") = odt_DtDCDetail.Rows(li_cnt)(0)
                    odt_DCDetailRowwise.Rows(li_rowno)("srnSerialNumber") = ""
                    li_rowno = li_rowno + 1
                Next
            Next
            grdRBDCdetails.DataSource = odt_DCDetailRowwise
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub
    ''' <summary>
    ''' Lists uncancelled orders of billing type 7 in this department and year that have at least
    ''' one detail line whose ordered and delivered quantities differ. DISTINCT is needed because
    ''' the join to poDetail returns one row per detail line. The shown text is the order number as
    ''' a string, a space, and the billing name.
    ''' </summary>
    Private Sub wp_FillComboPO()
        Dim ls_SQL As String
        Try
            ls_SQL = "SELECT DISTINCT p.pohID," & ClsFieldParser.ConvertToString("p.pohNumber") & " +' '+p.pohBillingName as BillingName FROM ((poHeader AS p" _
                    & " LEFT JOIN poDetail AS pod ON p.pohID = pod.pohID) LEFT JOIN Department AS d ON p.depID = d.depID)" _
                    & " LEFT JOIN SysChild AS sc ON p.pohPaymentType_lstID = sc.lstID WHERE p.pohBillingType_lstID=7 AND pod.podQty<>[pod].[podQtyDelivered]" _
                    & " AND p.pohCancelledDate Is Null AND p.depID = " & comm_lw_depID & " AND p.YearID = " & comm_lw_YearID

            cboPONumber.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
            cboPONumber.DisplayMember = "BillingName"
            cboPONumber.ValueMember = "pohID"
            ' Binding selects the first item by itself, so the index is reset to -1 to leave no
            ' order chosen until the user picks one; the count check skips this when the list is
            ' empty.
            If cboPONumber.Items.Count > 0 Then
                cboPONumber.SelectedIndex = -1
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ls_SQL = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Builds two in-memory tables. odt_DCDetail holds challan lines keyed by an auto-numbered
    ''' DcdStaticID starting at 1. odt_ProSerialNo holds serial numbers keyed by srnStaticID and
    ''' carries an IsDeleted flag, and its view filter is applied at the end.
    ''' </summary>
    Private Sub wp_DataTable()
        Try

            odt_DCDetail = New DataTable

            With odt_DCDetail

                .Columns.Add().ColumnName = "DcdStaticID"
                .Columns("DcdStaticID").DataType = Type.GetType("System.Int64")
                ' Making DcdStaticID the primary key rejects duplicate keys and allows lookup with
                ' Rows.Find; auto-increment then supplies a fresh key for each added row.
                .PrimaryKey = New DataColumn() {.Columns("DcdStaticID")}
                .Columns("DcdStaticID").AutoIncrement = True
                .Columns("DcdStaticID").AutoIncrementSeed = 1


                .Columns.Add().ColumnName = "dcdID"
                .Columns("dcdID").DataType = Type.GetType("System.Int64")
                .Columns("dcdID").DefaultValue = 0

                .Columns.Add().ColumnName = "dchID"
                .Columns("dchID").DataType = Type.GetType("System.Int64")
                .Columns("dchID").DefaultValue = 0

                .Columns.Add().ColumnName = "ProID"
                .Columns("ProID").DataType = Type.GetType("System.Int64")
                .Columns("ProID").DefaultValue = 0

                .Columns.Add().ColumnName = "srnID"
                .Columns("srnID").DataType = Type.GetType("System.Int64")
                .Columns("srnID").DefaultValue = 0


                .Columns.Add().ColumnName = "PodID"
                .Columns("PodID").DataType = Type.GetType("System.Int64")
                .Columns("PodID").DefaultValue = 0


                .Columns.Add().ColumnName = "ProName"
                .Columns("ProName").DataType = Type.GetType("System.String")
                .Columns("ProName").DefaultValue = 0

                .Columns.Add().ColumnName = "srnSerialNumber"
                .Columns("srnSerialNumber").DataType = Type.GetType("System.String")
                .Columns("srnSerialNumber").DefaultValue = ""
            End With

            odt_ProSerialNo = New DataTable

            With odt_ProSerialNo

                .Columns.Add().ColumnName = "srnStaticID"
                .Columns("srnStaticID").DataType = Type.GetType("System.Int64")
                .PrimaryKey = New DataColumn() {.Columns("srnStaticID")}
                .Columns("srnStaticID").AutoIncrement = True
                .Columns("srnStaticID").AutoIncrementSeed = 1

                .Columns.Add().ColumnName = "srnID"
                .Columns("srnID").DataType = Type.GetType("System.Int64")
                .Columns("srnID").DefaultValue = 0

                .Columns.Add().ColumnName = "ProID"
                .Columns("ProID").DataType = Type.GetType("System.Int64")
                .Columns("ProID").DefaultValue = 0

                .Columns.Add().ColumnName = "ProName"
                .Columns("ProName").DataType = Type.GetType("System.String")
                .Columns("ProName").DefaultValue = 0

                .Columns.Add().ColumnName = "srnSerialNumber"
                .Columns("srnSerialNumber").DataType = Type.GetType("System.String")
                .Columns("srnSerialNumber").DefaultValue = 0

                .Columns.Add().ColumnName = "srnDealerlDeliveryDate"
                .Columns("srnDealerlDeliveryDate").DataType = Type.GetType("System.String")
                .Columns("srnDealerlDeliveryDate").DefaultValue = 0

                .Columns.Add().ColumnName = "srnRemarks"
                .Columns("srnRemarks").DataType = Type.GetType("System.String")
                .Columns("srnRemarks").DefaultValue = 0

                ' A new row defaults IsDeleted to False, so it stays visible through the filter
                ' set in wp_FillProSerial; setting the flag to True hides the row from DefaultView
                ' without removing it from the table.
                .Columns.Add().ColumnName = "IsDeleted"
                .Columns("IsDeleted").DataType = Type.GetType("System.Boolean")
                .Columns("IsDeleted").DefaultValue = False

            End With

            Call wp_FillProSerial()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub
    ''' <summary>
    ''' Limits the default view of odt_ProSerialNo to rows whose IsDeleted is false; controls bound
    ''' to that view see only those rows.
    ''' </summary>
    Private Sub wp_FillProSerial()
        Try
            odt_ProSerialNo.DefaultView.RowFilter = "IsDeleted = FALSE"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub
    ''' <summary>
    ''' Assumes the detail grid is bound to at least eight columns. Positions 0 to 5 are hidden, 6
    ''' is shown as the product and 7 as the serial number, both read-only. A missing column index
    ''' raises an error, which is shown in the message box.
    ''' </summary>
    Private Sub wp_AddTableStyles()
        Try
            With grdRBDCdetails
                .Columns(0).Visible = False
                .Columns(1).Visible = False
                .Columns(2).Visible = False
                .Columns(3).Visible = False
                .Columns(4).Visible = False
                .Columns(5).Visible = False

                .Columns(6).HeaderText = "Product"
                .Columns(6).Width = 150
                .Columns(6).Resizable = DataGridViewTriState.True
                .Columns(6).ReadOnly = True
                .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(7).HeaderText = "Serial No."
                .Columns(7).Width = 270
                .Columns(7).Resizable = DataGridViewTriState.True
                .Columns(7).ReadOnly = True
                .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Applies the same column layout as wp_AddTableStyles after a cancel; the two must be changed
    ''' together, or the grid will look different before and after cancelling.
    ''' </summary>
    Private Sub wp_AddTblStlAfterCancel()
        Try
            With Me.grdRBDCdetails
                .Columns(0).Visible = False
                .Columns(1).Visible = False
                .Columns(2).Visible = False
                .Columns(3).Visible = False
                .Columns(4).Visible = False
                .Columns(5).Visible = False

                .Columns(6).HeaderText = "Product"
                .Columns(6).Width = 150
                .Columns(6).Resizable = DataGridViewTriState.True
                .Columns(6).ReadOnly = True
                .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(7).HeaderText = "Serial No."
                .Columns(7).Width = 270
                .Columns(7).Resizable = DataGridViewTriState.True
                .Columns(7).ReadOnly = True
                .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub


#End Region

#Region "Form events"
    ''' <summary>
    ''' Skips the rights check when bg_Laptop is true, then loads the challan whose dchID sits in
    ''' column 0 of the current row. The cursor is reset after the Try block, so it returns to the
    ''' arrow even when loading fails.
    ''' </summary>
    Private Sub grdRBDCHeader_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdRBDCHeader.CellClick
        Me.Cursor = Cursors.WaitCursor
        Try
            If Not bg_Laptop Then
                wp_CheckRightsOnGridClick()
            End If
            ' An empty grid has no CurrentRow, so the count check keeps the index lookup from
            ' failing.
            If grdRBDCHeader.RowCount > 0 Then
                wl_DchID = grdRBDCHeader.Item(0, grdRBDCHeader.CurrentRow.Index).Value
                Call wp_Retrieve()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Repeats the click logic on every key release, so moving through rows with the keyboard also
    ''' loads the challan now under the cursor, even for keys that do not move the selection.
    ''' </summary>
    Private Sub grdRBDCHeader_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdRBDCHeader.KeyUp
        Me.Cursor = Cursors.WaitCursor
        Try
            If Not bg_Laptop Then
                wp_CheckRightsOnGridClick()
            End If
            If grdRBDCHeader.RowCount > 0 Then
                wl_DchID = grdRBDCHeader.Item(0, grdRBDCHeader.CurrentRow.Index).Value
                Call wp_Retrieve()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Needs a loaded challan (wl_DchID not zero) and no bill for it (wf_CheckLBBill returning
    ''' zero). The dialog receives the challan id and the per-unit detail table. It is disposed in
    ''' Finally on every path, including the early messages.
    ''' </summary>
    Private Sub btnCancelRBDC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelRBDC.Click
        Dim frmCancelDC As frmCancelRBDC
        frmCancelDC = New frmCancelRBDC
        Try
            If wl_DchID = 0 Then
                MsgBox("Please select a DC to cancel", MsgBoxStyle.Exclamation, "ORGANiZER")
            Else
                If wf_CheckLBBill() = 0 Then
                    frmCancelDC.DCHeaderID = wl_DchID
                    frmCancelDC.odt_DeliveryChallnDetails = odt_DCDetailRowwise
                    frmCancelDC.ShowDialog()
                    ' The only result read back from the dialog is its remarks box. Non-empty
                    ' remarks are taken to mean the cancel went through, and the date and reason
                    ' are shown on this form.
                    If Not frmCancelDC.txtCancelRemarks.Text = "" Then
                        lblCancelTitle.Visible = True
                        lblCancelRemarks.Visible = True
                        lblCancelRemarks.Text = "Cancelled Date : " & frmCancelDC.dtpCancelDate.Text & vbCrLf _
                                                & "Cancelled Reason : " & vbCrLf _
                                                & frmCancelDC.txtCancelRemarks.Text
                    End If
                Else
                    MsgBox("Bill already generated for the selected DC." & vbCrLf & "Please Cancel the Bill.", MsgBoxStyle.Exclamation, "DC cannot be cancelled.")
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            frmCancelDC.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' PageUp and PageDown step the challan number by one and load it. Val returns 0 for text that
    ''' is not numeric, so "abc" becomes "1" on PageUp. PageDown from "0" gives "-1", which is still
    ''' numeric and is looked up.
    ''' </summary>
    Private Sub txtRBDCNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtRBDCNo.KeyDown
        Try
            Select Case e.KeyValue
                Case Keys.PageUp
                    txtRBDCNo.Text = Val(txtRBDCNo.Text) + 1
                    If IsNumeric(txtRBDCNo.Text) Then
                        wl_DCNumber = txtRBDCNo.Text
                        Call wp_RetFromOdrNo()
                        txtRBDCNo.SelectAll()
                    End If
                Case Keys.PageDown
                    txtRBDCNo.Text = Val(txtRBDCNo.Text) - 1
                    If IsNumeric(txtRBDCNo.Text) Then
                        wl_DCNumber = txtRBDCNo.Text
                        Call wp_RetFromOdrNo()
                        txtRBDCNo.SelectAll()
                    End If
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub
    ''' <summary>
    ''' Enter, character code 13, loads the typed number, but only when the text is numeric;
    ''' otherwise nothing happens.
    ''' </summary>
    Private Sub txtRBDCNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRBDCNo.KeyPress
        Try
            If Asc(e.KeyChar) = 13 Then
                If IsNumeric(txtRBDCNo.Text) Then
                    wl_DCNumber = txtRBDCNo.Text
                    Call wp_RetFromOdrNo()
                    txtRBDCNo.SelectAll()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub
    'Search
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        ' Starts from a base query already limited to billing type 7, this department and this
        ' year. An optional exact date and an optional delivery-name match are then added through
        ' ClsConditionBuilder before the query runs.
        Dim query As New ClsConditionBuilder
        Dim ls_SQL As String
        Try
            ls_SQL = " SELECT dc.dchID, po.cusID, dc.dchNumber, " _
            & "dc.dchDate, dc.dchDeliveryName, dc.dchDeliveryAddress " _
            & "FROM dcHeader AS dc LEFT JOIN PoHeader AS po ON dc.pohID = po.pohID " _
            & "WHERE dc.dchBillingType_lstID = 7 And dc.depId = " & comm_lw_depID _
            & " AND dc.YearID=" & comm_lw_YearID & ""
            query.BaseQuery = ls_SQL

            If dtpSDCDate.Checked = True Then
                query.Add("dc.dchDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, dtpSDCDate.Value)
            End If

            If txtSDeliveryName.Text <> "" Then
                ' A name that HasSpecialChr rejects marks the box with an error and leaves without
                ' searching; Exit Sub inside Try still runs the Finally block.
                If HasSpecialChr(txtSDeliveryName.Text) Then
                    epRBDC.SetError(txtSDeliveryName, "A search string cannot contain any of the following characters:" + vbCrLf + "',*,[,]")
                    Exit Sub
                Else
                    epRBDC.SetError(txtSDeliveryName, "")
                    query.Add("dc.dchDeliveryName", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSDeliveryName.Text)
                End If
            Else
                epRBDC.SetError(txtSDeliveryName, "")
            End If

            ls_SQL = query.GetQuery()
            grdRBDCHeader.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
            grdRBDCHeader.ClearSelection()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ls_SQL = Nothing
            query = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Goes back to the default ten newest challans and clears any error left on the name box by a
    ''' rejected search.
    ''' </summary>
    Private Sub btnShowAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowAll.Click
        Try
            wp_FillGridDCHeader()
            epRBDC.SetError(txtSDeliveryName, "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub
    'print
    Private Sub tsbPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbPrint.Click
        ' Runs the report for the current challan without saving first; the cursor is restored
        ' whether or not printing fails.
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_GetReport()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' For license type 0, the count covers challans of billing type 7 in every department and
    ''' year. Saving stops once that count reaches log_DataLock, and the user is offered the chance
    ''' to send a mail.
    ''' </summary>
    Private Sub tsbSavePrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbSavePrint.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If lg_LicenseType = 0 Then
                Dim ls_SQL As String
                ls_SQL = "SELECT COUNT(1) FROM dcHeader WHERE dchBillingType_lstID = 7"
                Dim ll_TrialCount As Long
                ll_TrialCount = clsDataStore.Access.GetSingleValue(ls_SQL)
                If ll_TrialCount >= log_DataLock Then
                    Dim ll_mailReplay As Long
                    ll_mailReplay = MsgBox("You have reached the maximum limit of 10 trial entries." & vbCrLf & "If you wish to purchase kindly mail us at sales@vendor.example" & vbCrLf & vbCrLf & "Do you wish to mail now ?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "ORGANiZER")
                    ' 6 is the value MsgBox returns for Yes.
                    If ll_mailReplay = 6 Then
                        Dim ls_mailto As String
                        ls_mailto = "mailto:sales@vendor.example owner@vendor.example?subject=Intersted to buy Organizer " & Product_Edition & " Edition"
                        Cursor = Cursors.WaitCursor
                        wp_ProcessInfo(ls_mailto)
                        Cursor = Cursors.Arrow
                    End If
                    Exit Sub
                End If
            End If
            ' Nothing is saved unless wf_Isvalid passes. After a save, the header grid is
            ' refreshed so the challan appears, the report is printed, and the form is reset. The
            ' order list is then reloaded, which re-runs its undelivered-quantity filter.
            If wf_Isvalid() Then
                ' Zero means no existing challan is loaded, so a new one is added; any other id is
                ' edited in place.
                If wl_DchID = 0 Then
                    wp_Add()
                Else
                    wp_Edit()
                End If
                wp_FillGridDCHeader()
                wp_GetReport()
                wp_New()
                wp_FillComboPO()
                wp_TrialCount()
                cboPONumber.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Clears the shared reference to this form when it closes.
    ''' </summary>
    Private Sub frmRetailBilling_DC_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try
            objfrmRBDeliveryChallan = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub
    ''' <summary>
    ''' Toolbar version of the cancel button with the same checks, dialog and label update; keep the
    ''' two handlers in step.
    ''' </summary>
    Private Sub tsbrbcanceldc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbrbcanceldc.Click
        Dim frmCancelDC As frmCancelRBDC
        frmCancelDC = New frmCancelRBDC
        Try
            If wl_DchID = 0 Then
                MsgBox("Please select a DC to cancel", MsgBoxStyle.Exclamation, "ORGANiZER")
            Else
                If wf_CheckLBBill() = 0 Then
                    frmCancelDC.DCHeaderID = wl_DchID
                    frmCancelDC.odt_DeliveryChallnDetails = odt_DCDetailRowwise
                    frmCancelDC.ShowDialog()
                    If Not frmCancelDC.txtCancelRemarks.Text = "" Then
                        lblCancelTitle.Visible = True
                        lblCancelRemarks.Visible = True
                        lblCancelRemarks.Text = "Cancelled Date : " & frmCancelDC.dtpCancelDate.Text & vbCrLf _
                                                & "Cancelled Reason : " & vbCrLf _
                                                & frmCancelDC.txtCancelRemarks.Text
                    End If
                Else
                    MsgBox("Bill already generated for the selected DC." & vbCrLf & "Please Cancel the Bill.", MsgBoxStyle.Exclamation, "DC cannot be cancelled.")
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            frmCancelDC.Dispose()
        End Try
    End Sub
#End Region

End Class
End Namespace
