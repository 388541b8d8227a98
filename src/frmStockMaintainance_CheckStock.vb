' Lists stock serial numbers that have a dealer delivery date but no delivered date, oldest
' delivery first, and lets the user filter, edit, delete or export them to Excel. Loading checks
' user rights, fills the shared odt_CheckStock table through wp_Fill and wp_FillGrid, sets the
' grid columns and loads the two filter combos. A grid click or key-up copies the chosen row into
' the wl_, ws_ and wo_ fields, and btnChange and btnDelete read those fields and then reset them.
' A zero wl_SrnID means no row is chosen. Deleting removes the SerialNo row and lowers
' OrderDetail.ordQtyDelivered inside one transaction on OAccessTrans.
Imports Microsoft.Office.Interop

Namespace Organizer
Public Class frmStockMaintainance_CheckStock

    Implements ITransaction
    ''' <summary>
    ''' Holds the srnID of the chosen row. Zero means nothing is chosen, and both action buttons
    ''' check for zero first. btnChange resets it in its Finally block, and btnDelete resets it in
    ''' its own.
    ''' </summary>
    Dim wl_SrnID As Long
    Dim wl_OrdID As Long
    Dim wl_ProID As Long
    Dim ws_ModelName As String
    Dim ws_SerialNo As String
    Dim ws_DealerDeliveryDate As String
    Dim ws_Remarks As String
    ''' <summary>
    ''' Typed as Object so the invoice date and number can hold DBNull from the grid and be passed
    ''' unchanged to frmSerialNoDetail.
    ''' </summary>
    Dim wo_ParentInvoiceDate As Object
    Dim wo_ParentInvoiceNo As Object

    ''' <summary>
    ''' Created once and reused on every full refill. wp_FillGrid clears it and refills it, and
    ''' wp_ExportToExcel reads its rows.
    ''' </summary>
    Dim odt_CheckStock As New DataTable
    ''' <summary>
    ''' These four flags are passed to wf_CheckModuleRights and then read to enable or show the
    ''' edit, print and delete controls.
    ''' </summary>
    Dim wb_Add As Boolean
    Dim wb_Edit As Boolean
    Dim wb_Print As Boolean
    Dim wb_Delete As Boolean
    ''' <summary>
    ''' One transaction object serves wp_Delete and wp_UpdateOrderDetails, so the quantity update
    ''' commits or rolls back together with the delete.
    ''' </summary>
    Dim OAccessTrans As New clsDataStore.Access.Transaction

    Private Sub frmStockMaintainance_CheckStock_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            Me.Icon = My.Resources.GalbetiaLogo
            ' In laptop mode the rights check is skipped, and Change and Delete are always
            ' disabled.
            If bg_Laptop = False Then
                wp_CheckRightsOnLoad()
            ElseIf ModLogin.bg_Laptop = True Then
                btnChange.Enabled = False
                btnDelete.Enabled = False
            End If
            ' wp_FillGrid already applies the column styles, so the next call applies them a
            ' second time.
            wp_Fill()
            wp_AddTableStyles()
            ' Both combos end with no selection, so the first search applies no brand or product
            ' filter.
            wp_FillComboParentCompany()
            wp_FillComboProduct()
        Catch Ex As Exception
            MsgBox(Ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub tsbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClose.Click
        Try
            Me.Close()
        Catch Ex As Exception
            MsgBox(Ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Copies the current row into the cached fields and then shows its product name through
    ''' wp_Retrieve. If the grid is empty, nothing is cached and wp_Retrieve runs with the previous
    ''' wl_SrnID.
    ''' </summary>
    Private Sub grdSMCheckStock_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdSMCheckStock.CellClick
        Me.Cursor = Cursors.WaitCursor
        Try
            If grdSMCheckStock.RowCount > 0 Then
                ' The cell indexes follow the SELECT column order: 0 srnID, 1 ordID, 2 proID, 3
                ' SrNo, 4 proName, 5 serial, 6 dealer delivery date, 7 parent invoice date, 8
                ' parent invoice no, 9 remarks, 10 rate. Any change to the queries must keep this
                ' order.
                wl_SrnID = grdSMCheckStock.Item(0, grdSMCheckStock.CurrentRow.Index).Value
                wl_OrdID = grdSMCheckStock.Item(1, grdSMCheckStock.CurrentRow.Index).Value
                wl_ProID = grdSMCheckStock.Item(2, grdSMCheckStock.CurrentRow.Index).Value
                ' proName comes from a LEFT JOIN and can be DBNull. ToString turns DBNull into an
                ' empty string.
                ws_ModelName = grdSMCheckStock.Item(4, grdSMCheckStock.CurrentRow.Index).Value.ToString
                ws_SerialNo = grdSMCheckStock.Item(5, grdSMCheckStock.CurrentRow.Index).Value
                ws_DealerDeliveryDate = grdSMCheckStock.Item(6, grdSMCheckStock.CurrentRow.Index).Value
                wo_ParentInvoiceDate = grdSMCheckStock.Item(7, grdSMCheckStock.CurrentRow.Index).Value
                wo_ParentInvoiceNo = grdSMCheckStock.Item(8, grdSMCheckStock.CurrentRow.Index).Value
                ' A DBNull remark is stored as an empty string so the detail dialog gets a String.
                If IsDBNull(grdSMCheckStock.Item(9, grdSMCheckStock.CurrentRow.Index).Value) Then
                    ws_Remarks = ""
                Else
                    ws_Remarks = grdSMCheckStock.Item(9, grdSMCheckStock.CurrentRow.Index).Value
                End If
            End If
            wp_Retrieve()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Keeps the cached selection in step with keyboard navigation, using the same column mapping
    ''' as CellClick. It does not call wp_Retrieve, so lblDisplay is not refreshed here.
    ''' </summary>
    Private Sub grdSMCheckStock_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdSMCheckStock.KeyUp
        Me.Cursor = Cursors.WaitCursor
        Try
            If grdSMCheckStock.RowCount > 0 Then
                wl_SrnID = grdSMCheckStock.Item(0, grdSMCheckStock.CurrentRow.Index).Value
                wl_OrdID = grdSMCheckStock.Item(1, grdSMCheckStock.CurrentRow.Index).Value
                wl_ProID = grdSMCheckStock.Item(2, grdSMCheckStock.CurrentRow.Index).Value
                ws_ModelName = grdSMCheckStock.Item(4, grdSMCheckStock.CurrentRow.Index).Value.ToString
                ws_SerialNo = grdSMCheckStock.Item(5, grdSMCheckStock.CurrentRow.Index).Value
                ' CDate turns the cell value into a Date first, and then the assignment turns it
                ' into the String field.
                ws_DealerDeliveryDate = CDate(grdSMCheckStock.Item(6, grdSMCheckStock.CurrentRow.Index).Value)
                wo_ParentInvoiceDate = grdSMCheckStock.Item(7, grdSMCheckStock.CurrentRow.Index).Value
                wo_ParentInvoiceNo = grdSMCheckStock.Item(8, grdSMCheckStock.CurrentRow.Index).Value
                If IsDBNull(grdSMCheckStock.Item(9, grdSMCheckStock.CurrentRow.Index).Value) Then
                    ws_Remarks = ""
                Else
                    ws_Remarks = grdSMCheckStock.Item(9, grdSMCheckStock.CurrentRow.Index).Value
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub


    ''' <summary>
    ''' Passes the cached row to frmSerialNoDetail as a modal dialog. Afterwards it refills the full
    ''' list and clears the selection and label, because the cached values may no longer match the
    ''' grid.
    ''' </summary>
    Private Sub btnChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChange.Click
        Dim OfrmCSND As New frmSerialNoDetail
        Try
            If wl_SrnID = 0 Then
                MsgBox("Please select a Stock item", MsgBoxStyle.Exclamation, "ORGANiZER")
            Else
                OfrmCSND.SerialNo = ws_SerialNo
                OfrmCSND.DeliveryDate = ws_DealerDeliveryDate
                ' The parent invoice date and number come from the cached selection fields.
                OfrmCSND.ParentInvoiceDate = wo_ParentInvoiceDate
                OfrmCSND.InvoiceNo = wo_ParentInvoiceNo
                OfrmCSND.Remarks = ws_Remarks
                OfrmCSND.SrnID = wl_SrnID
                ' ShowDialog blocks until the dialog closes, so the refill below runs only after
                ' the user is finished with it.
                OfrmCSND.ShowDialog()
                wp_Fill()
                grdSMCheckStock.ClearSelection()
                lblDisplay.Text = ""
            End If
        Catch Ex As Exception
            MsgBox(Ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ' Resets the selection cache whether or not the dialog opened, so the next Change or
            ' Delete needs a fresh row pick. The wo_ fields are left as they are until the next
            ' pick overwrites them.
            ws_SerialNo = Nothing
            ws_DealerDeliveryDate = Nothing
            ws_Remarks = Nothing
            wl_SrnID = 0
            wl_OrdID = 0
            wl_ProID = 0
            ws_ModelName = Nothing
            ' Disposing in Finally frees the dialog even when it was never shown because no row
            ' was chosen.
            OfrmCSND.Dispose()


        End Try
    End Sub

    ''' <summary>
    ''' The inner Try shows any error, and the outer Finally always sets wl_SrnID back to zero.
    ''' Every delete attempt therefore needs a new selection, even after a cancel or a failure.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        Try
            Try

                If wl_SrnID = 0 Then
                    MsgBox("Please select a stock item to delete", MsgBoxStyle.Exclamation, "ORGANiZER")
                Else
                    If MessageBox.Show("Are you sure you want to Delete this stock : - " & vbNewLine & "Product : " & ws_ModelName & vbNewLine & "Serial No : " & ws_SerialNo, "About to Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                        ' wp_Delete catches its own errors, so the refill below still runs after a
                        ' rolled-back delete.
                        wp_Delete()
                        wp_Fill()
                        lblDisplay.Text = ""
                    End If
                    ' The label is cleared whether the user confirms or declines.
                    lblDisplay.Text = ""
                End If
            Catch Ex As Exception
                MsgBox(Ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
            End Try
        Finally
            wl_SrnID = 0
        End Try
    End Sub

    ''' <summary>
    ''' Runs the same base query as wp_FillGrid with optional filters added by ClsConditionBuilder.
    ''' The results go into a new local table, so odt_CheckStock keeps the full list. The columns
    ''' match wp_FillGrid, so the fixed indexes in wp_AddTableStyles still apply.
    ''' </summary>
    Private Sub btnSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Dim l_Counter As Long
        Dim OCondBuild As New ClsConditionBuilder
        Dim ws_Sql As String
        Dim dt_SearchStock As New DataTable
        Try


            ws_Sql = "SELECT s.srnID, s.ordID, s.proID, 0 AS SrNo, p.proName, s.srnSerialNumber, s.srnDealerlDeliveryDate," & _
                       "srnParentInvoiceDate , s.srnParentInvoiceNo, s.srnRemarks,ordRate FROM ((SerialNo AS s LEFT JOIN Product AS p " & _
                       "ON s.proID = p.proID) LEFT JOIN OrderDetail ON s.ordID = OrderDetail.ordID) LEFT JOIN OrderHeader ON OrderDetail.orhID " & _
                       "= OrderHeader.orhID WHERE s.srnDealerlDeliveryDate Is Not Null AND s.srnDelivedDate Is Null "

            OCondBuild.BaseQuery = ws_Sql

            ' Each text filter goes through HasSpecialChr. The first bad field marks its box and
            ' exits, which leaves the grid unchanged and skips checking the fields after it.
            If Not txtSSerialNo.Text = "" Then
                If HasSpecialChr(txtSSerialNo.Text) = True Then
                    epSMCheckStock.SetError(txtSSerialNo, "A search string cannot contain any of the following characters:" & vbNewLine & "',*,[,]")
                    Exit Sub
                Else
                    epSMCheckStock.SetError(txtSSerialNo, "")
                    OCondBuild.Add("s.srnSerialNumber", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSSerialNo.Text, Nothing, True)
                End If
            Else
                epSMCheckStock.SetError(txtSSerialNo, "")
            End If

            If Not IsNothing(cboSearchBrand.SelectedValue) Then ' Brand ID is stored in ParentCompany table
                ' A bound combo with SelectedIndex -1 returns Nothing for SelectedValue, so an
                ' unused combo adds no condition.
                OCondBuild.Add("p.pcoID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboSearchBrand.SelectedValue, Nothing, True)
            End If

            If Not IsNothing(cboSearchProduct.SelectedValue) Then
                OCondBuild.Add("s.proID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboSearchProduct.SelectedValue, Nothing, True)
            End If

            If Not txtSPInvoiceNo.Text = "" Then
                If HasSpecialChr(txtSPInvoiceNo.Text) = True Then
                    epSMCheckStock.SetError(txtSPInvoiceNo, "A search string cannot contain any of the following characters:" & vbNewLine & "',*,[,]")
                    Exit Sub
                Else
                    epSMCheckStock.SetError(txtSPInvoiceNo, "")
                    OCondBuild.Add("s.srnParentInvoiceNo", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSPInvoiceNo.Text, Nothing, True)
                End If
            Else
                epSMCheckStock.SetError(txtSPInvoiceNo, "")
            End If

            If Not txtSRemarks.Text = "" Then
                If HasSpecialChr(txtSRemarks.Text) = True Then
                    epSMCheckStock.SetError(txtSRemarks, "A search string cannot contain any of the following characters:" & vbNewLine & "',*,[,]")
                    Exit Sub
                Else
                    epSMCheckStock.SetError(txtSRemarks, "")
                    OCondBuild.Add("s.srnRemarks", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSRemarks.Text, Nothing, True)
                End If
            Else
                epSMCheckStock.SetError(txtSRemarks, "")
            End If

            ' ORDER BY is added only after GetQuery, so every condition comes before it in the
            ' SQL.
            ws_Sql = OCondBuild.GetQuery
            ws_Sql = ws_Sql & " Order By srnDealerlDeliveryDate ASC "

            clsDataStore.Access.FillStatement(ws_Sql, dt_SearchStock)
            ' Renumbers the filtered rows in delivery-date order. Three matches get SrNo 1, 2 and
            ' 3, taking the place of the constant 0 from the query.
            For l_Counter = 0 To dt_SearchStock.Rows.Count - 1
                dt_SearchStock.Rows(l_Counter).Item("SrNo") = l_Counter + 1
            Next
            grdSMCheckStock.DataSource = dt_SearchStock
            wp_AddTableStyles()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    ''' <summary>
    ''' Brings back the unfiltered list and clears the three error marks. The filter text boxes and
    ''' combos keep their values.
    ''' </summary>
    Private Sub btnShowAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowAll.Click
        Try
            wp_Fill()

            epSMCheckStock.SetError(txtSSerialNo, "")
            epSMCheckStock.SetError(txtSPInvoiceNo, "")
            epSMCheckStock.SetError(txtSRemarks, "")

        Catch Ex As Exception
            MsgBox(Ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub


    ''' <summary>
    ''' Shows a wait cursor during the export. Export errors are caught inside wp_ExportToExcel, so
    ''' the cursor is restored afterwards.
    ''' </summary>
    Private Sub tsbExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbExcel.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_ExportToExcel()
        Catch Ex As Exception
            MsgBox(Ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Clears the shared reference objfrmSMCheckStock when this form closes.
    ''' </summary>
    Private Sub frmStockMaintainance_CheckStock_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try
            objfrmSMCheckStock = Nothing
        Catch Ex As Exception
            MsgBox(Ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Clear removes the rows but keeps the columns, so the table is refilled into the same schema
    ''' and bound to the grid again.
    ''' </summary>
    Private Sub wp_FillGrid()
        Dim lo_Counter As Long
        Dim ws_Sql As String
        Try
            odt_CheckStock.Clear()
            ws_Sql = "SELECT s.srnID, s.ordID, s.proID, 0 AS SrNo, p.proName, s.srnSerialNumber, s.srnDealerlDeliveryDate," & _
                    "srnParentInvoiceDate , s.srnParentInvoiceNo, s.srnRemarks,OrderDetail.ordRate FROM ((SerialNo AS s LEFT JOIN Product AS p " & _
                    "ON s.proID = p.proID) LEFT JOIN OrderDetail ON s.ordID = OrderDetail.ordID) LEFT JOIN OrderHeader ON OrderDetail.orhID " & _
                    "= OrderHeader.orhID WHERE s.srnDealerlDeliveryDate Is Not Null AND s.srnDelivedDate Is Null Order By srnDealerlDeliveryDate ASC "

            clsDataStore.Access.FillStatement(ws_Sql, odt_CheckStock)
            ' Overwrites the 0 placeholder in SrNo with the 1-based row position. The fifth oldest
            ' delivery shows SrNo 5.
            For lo_Counter = 0 To odt_CheckStock.Rows.Count - 1
                odt_CheckStock.Rows(lo_Counter).Item("SrNo") = lo_Counter + 1
            Next lo_Counter

            grdSMCheckStock.DataSource = odt_CheckStock
            wp_AddTableStyles()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            lo_Counter = 0
            ws_Sql = Nothing
        End Try
    End Sub

    Private Sub wp_FillComboProduct()
        Dim ws_SQL As String
        Try
            ' ClsValueParser.BooleanValue(True) supplies the true literal for the query, so only
            ' active products are listed, sorted by name.
            ws_SQL = "SELECT proID, proName FROM Product Where ProIsActive = " & ClsValueParser.BooleanValue(True) & " ORDER BY proName"
            cboSearchProduct.DataSource = clsDataStore.Access.FillStatement(ws_SQL)
            cboSearchProduct.DisplayMember = "proName"
            cboSearchProduct.ValueMember = "proID"
            If cboSearchProduct.Items.Count > 0 Then
                ' Setting SelectedIndex to -1 removes the first item that binding would select
                ' automatically, so no product filter is preset.
                cboSearchProduct.SelectedIndex = -1
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ws_SQL = Nothing
        End Try
    End Sub

    Private Sub wp_FillComboParentCompany()
        Dim ws_SQL As String
        Try
            ' Lists only active parent companies for the brand filter. The query has no ORDER BY,
            ' so the order is whatever the database returns.
            ws_SQL = "SELECT pcoID, pcoName FROM ParentCompany Where PcoIsActive = " & ClsValueParser.BooleanValue(True) & " "
            cboSearchBrand.DataSource = clsDataStore.Access.FillStatement(ws_SQL)
            cboSearchBrand.DisplayMember = "pcoName"
            cboSearchBrand.ValueMember = "pcoID"
            If cboSearchBrand.Items.Count > 0 Then
                cboSearchBrand.SelectedIndex = -1
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ws_SQL = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Hides the three ID columns and labels columns 3 to 10 by position. It depends on every grid
    ''' source having at least eleven columns in the SELECT order.
    ''' </summary>
    Private Sub wp_AddTableStyles()

        Try
            With grdSMCheckStock
                .Columns(0).Visible = False
                .Columns(1).Visible = False
                .Columns(2).Visible = False

                .Columns(3).HeaderText = "Sr No."
                .Columns(3).Width = 88
                .Columns(3).Resizable = DataGridViewTriState.True
                .Columns(3).ReadOnly = True
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(4).HeaderText = "Product"
                .Columns(4).Width = 100
                .Columns(4).Resizable = DataGridViewTriState.True
                .Columns(4).ReadOnly = True
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(5).HeaderText = "Serial No."
                .Columns(5).Width = 100
                .Columns(5).Resizable = DataGridViewTriState.True
                .Columns(5).ReadOnly = True
                .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(6).HeaderText = "Delivery Date"
                .Columns(6).Width = 100
                .Columns(6).Resizable = DataGridViewTriState.True
                .Columns(6).ReadOnly = True
                .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(7).HeaderText = "Parent Invoice Date"
                .Columns(7).Width = 130
                .Columns(7).Resizable = DataGridViewTriState.True
                .Columns(7).ReadOnly = True
                .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(8).HeaderText = "Parent Invoice No."
                .Columns(8).Width = 150
                .Columns(8).Resizable = DataGridViewTriState.True
                .Columns(8).ReadOnly = True
                .Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(9).HeaderText = "Remarks"
                .Columns(9).Width = 100
                .Columns(9).Resizable = DataGridViewTriState.True
                .Columns(9).ReadOnly = True
                .Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(10).HeaderText = "Rate"
                .Columns(10).Width = 100
                .Columns(10).Resizable = DataGridViewTriState.True
                .Columns(10).ReadOnly = True
                .Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Lowers the delivered count on the order line of the deleted serial. When ordQty is 1,
    ''' ordQtyDelivered is set to 0. Otherwise it drops by one, so ordQty 5 with 3 delivered becomes
    ''' 2. NULL columns are read as 0.
    ''' </summary>
    Private Sub wp_UpdateOrderDetails()
        Dim wl_QtyOrd As Double
        Dim wl_QtyDelivered As Long
        Dim wl_QtyTransferred As Long
        Dim ws_SQL As String
        Dim odt_UpdateOrderDetails As New DataTable
        Try
            ' wl_OrdID must still hold the deleted row's order ID. btnDelete resets only wl_SrnID,
            ' so it is still set when this runs.
            ws_SQL = "SELECT ordQtyDelivered, ordQty, ordRate FROM OrderDetail WHERE ordID = " & wl_OrdID
            clsDataStore.Access.FillStatement(ws_SQL, odt_UpdateOrderDetails)
            If odt_UpdateOrderDetails.Rows.Count > 0 Then

                If odt_UpdateOrderDetails.Rows(0).IsNull("ordQtyDelivered") Then
                    wl_QtyDelivered = 0
                Else
                    wl_QtyDelivered = odt_UpdateOrderDetails.Rows(0).Item("ordQtyDelivered")
                End If

                If odt_UpdateOrderDetails.Rows(0).IsNull("ordRate") Then
                    wl_QtyOrd = 0
                Else
                    wl_QtyOrd = odt_UpdateOrderDetails.Rows(0).Item("ordRate")
                End If

                If odt_UpdateOrderDetails.Rows(0).IsNull("ordQty") Then
                    wl_QtyTransferred = 0
                Else
                    wl_QtyTransferred = odt_UpdateOrderDetails.Rows(0).Item("ordQty")
                End If
            End If
            ' If no OrderDetail row is found, both counts stay 0 and the else branch runs. Its
            ' UPDATE then matches no row.
            If wl_QtyTransferred = 1 Then
                wl_QtyDelivered = 0
                ws_SQL = "UPDATE OrderDetail SET ordQtyDelivered = " & wl_QtyDelivered & " WHERE ordID = " & wl_OrdID
                ' Runs through OAccessTrans, so this must be called after BeginTransaction and
                ' before CommitTransaction.
                OAccessTrans.UpdateStatement(ws_SQL)
            Else
                wl_QtyDelivered = wl_QtyDelivered - 1
                ws_SQL = "UPDATE OrderDetail SET ordQtyDelivered = " & wl_QtyDelivered & " WHERE ordID = " & wl_OrdID
                OAccessTrans.UpdateStatement(ws_SQL)
            End If

        Catch Ex As Exception
            ' Rethrowing sends the error to wp_Delete, which rolls back the serial deletion as
            ' well.
            Throw
        Finally
            wl_QtyOrd = Nothing
            wl_QtyDelivered = Nothing
            wl_QtyTransferred = Nothing
            ws_SQL = Nothing
            odt_UpdateOrderDetails = Nothing
        End Try
    End Sub


    ''' <summary>
    ''' Opens a new Excel instance through COM interop, writes six headers in row 1, and writes the
    ''' rows of odt_CheckStock from row 2 down.
    ''' </summary>
    Private Sub wp_ExportToExcel()
        Dim objExcel As Excel.Application
        Dim objWorkBook As Excel.Workbook
        Dim objWorkSheet As Excel.Worksheet

        Dim wi_Count As Integer
        Dim odr_CheckStock As DataRow

        Try
            ' An empty grid exits before Excel is started, so no empty workbook is created.
            If grdSMCheckStock.Rows.Count = 0 Then Exit Sub

            objExcel = New Excel.ApplicationClass
            objWorkBook = objExcel.Workbooks.Add
            objWorkSheet = CType(objWorkBook.Worksheets(1), Excel.Worksheet)

            With objWorkSheet
                .Columns.ColumnWidth = 21.71
                .Columns.AutoFit()
                .Range("A1").Value = "Sr No."
                .Range("A1").Font.Bold = True
                .Range("B1").Value = "Model"
                .Range("B1").Font.Bold = True
                .Range("C1").Value = "Serial Number"
                .Range("C1").Font.Bold = True
                .Range("D1").Value = "Dealer Delivery Date"
                .Range("D1").Font.Bold = True
                .Range("E1").Value = "Remarks"
                .Range("E1").Font.Bold = True
                .Range("F1").Value = "Rate"
                .Range("F1").Font.Bold = True

                ' Data starts under the header row, so the first record fills A2:F2 and the tenth
                ' fills A11:F11.
                wi_Count = 2

                For Each odr_CheckStock In odt_CheckStock.Rows
                    .Range("A" & wi_Count.ToString).Value = odr_CheckStock.Item("SrNo")
                    .Range("B" & wi_Count.ToString).Value = odr_CheckStock.Item("proName")
                    .Range("C" & wi_Count.ToString).Value = CStr(odr_CheckStock.Item("srnSerialNumber")).ToString
                    .Range("D" & wi_Count.ToString).Value = odr_CheckStock.Item("srnDealerlDeliveryDate")
                    .Range("E" & wi_Count.ToString).Value = odr_CheckStock.Item("srnRemarks")
                    .Range("F" & wi_Count.ToString).Value = odr_CheckStock.Item("ordRate")
                    wi_Count = wi_Count + 1
                Next

                MsgBox("Data exported to Excel !", MsgBoxStyle.Information, "Export to Excel")
                ' Excel is made visible only after all cells are written. The references are then
                ' dropped without closing Excel, which leaves the workbook open for the user.
                objExcel.Visible = True
                objExcel = Nothing
                objWorkBook = Nothing
                objWorkSheet = Nothing
                odr_CheckStock = Nothing

            End With

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

#Region "rigths pprovide to the user."
    ''' <summary>
    ''' A profile ID of -1 skips the rights lookup and only shows Delete. Otherwise the edit right
    ''' enables Change, the print right enables toolbar items 4 and 6, and the delete right shows or
    ''' hides Delete.
    ''' </summary>
    Private Sub wp_CheckRightsOnLoad()
        Try
            If log_ProfileID <> -1 Then
                wf_CheckModuleRights(12, wb_Add, wb_Edit, wb_Print, wb_Delete)
                If wb_Edit = True Then
                    btnChange.Enabled = True
                Else
                    btnChange.Enabled = False
                End If
                If wb_Print = True Then
                    tsSMCheckStock.Items(4).Enabled = True
                    tsSMCheckStock.Items(6).Enabled = True
                Else
                    tsSMCheckStock.Items(4).Enabled = False
                    tsSMCheckStock.Items(6).Enabled = False
                End If
                If wb_Delete = True Then
                    ' Delete is shown or hidden here, while Change is enabled or disabled.
                    btnDelete.Visible = True
                Else
                    btnDelete.Visible = False
                End If
            Else
                btnDelete.Visible = True
            End If
        Catch Ex As Exception
            MsgBox(Ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub
#End Region

    Private Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
        ' Returning Nothing from a Boolean function gives False.
        Return Nothing
    End Function

    Private Sub wp_Add() Implements ITransaction.wp_Add

    End Sub

    Private Sub wp_Clear() Implements ITransaction.wp_Clear

    End Sub

    ''' <summary>
    ''' Deletes the chosen serial row and adjusts its order line within one transaction. Any
    ''' exception in either step rolls back both steps and shows the message instead of passing it
    ''' on.
    ''' </summary>
    Private Sub wp_Delete() Implements ITransaction.wp_Delete
        Try
            OAccessTrans.BeginTransaction()
            Dim msql As String = "DELETE FROM SerialNo WHERE srnID = " & wl_SrnID
            OAccessTrans.DeleteStatement(msql)

            'Also update the quantity
            Call wp_UpdateOrderDetails()

            OAccessTrans.CommitTransaction()
        Catch ex As Exception
            OAccessTrans.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub wp_Edit() Implements ITransaction.wp_Edit

    End Sub

    ''' <summary>
    ''' Wraps wp_FillGrid for the ITransaction interface. This is the refill path the load and
    ''' button handlers use.
    ''' </summary>
    Private Sub wp_Fill() Implements ITransaction.wp_Fill
        Try
            Call wp_FillGrid()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Looks up the chosen srnID again with the same stock filters and shows its product name. If
    ''' the row no longer matches, because it was delivered or deleted, the label keeps its old
    ''' text.
    ''' </summary>
    Private Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
        Dim msql As String
        Dim odt_Stock As New DataTable
        Try
            msql = "SELECT s.srnID, s.ordID, s.proID, 0 AS SrNo, p.proName, s.srnSerialNumber, s.srnDealerlDeliveryDate,srnParentInvoiceDate , s.srnParentInvoiceNo, s.srnRemarks,OrderDetail.ordRate FROM ((SerialNo AS s LEFT JOIN Product AS p ON s.proID = p.proID) LEFT JOIN OrderDetail ON s.ordID = OrderDetail.ordID) LEFT JOIN OrderHeader ON OrderDetail.orhID = OrderHeader.orhID WHERE s.srnDealerlDeliveryDate Is Not Null AND s.srnDelivedDate Is Null AND SrnID =" & wl_SrnID
            clsDataStore.Access.FillStatement(msql, odt_Stock)

            If odt_Stock.Rows.Count > 0 Then
                ' A product missing from the LEFT JOIN gives a NULL proName, which blanks the
                ' label.
                If odt_Stock.Rows(0).IsNull("proName") Then
                    lblDisplay.Text = ""
                Else
                    lblDisplay.Text = odt_Stock.Rows(0).Item("proName")
                End If
            End If

        Catch Ex As Exception
            MsgBox(Ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            odt_Stock = Nothing
            msql = Nothing
        End Try
    End Sub

End Class
End Namespace
