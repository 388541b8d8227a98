' Lists the current department's direct-billing order lines (orhBillingType_lstID=1, not
' cancelled) whose delivered quantity is still below the ordered quantity, and lets the user open
' a receiving dialog for one of them. A grid click or key press copies the current row's ids and
' quantities into the wl_ fields, and btnReceived_Click reads those fields to fill
' frmDBReceivedOrderDetail. After the dialog closes, the grid is refilled and the fields are
' reset. Load must fill the grid before wp_AddTableStyles runs, because the styling addresses
' columns by index. Those indexes also tie every SELECT's column order to the row handlers.
Option Strict Off
Option Explicit On
Imports System.ComponentModel

Namespace Organizer
Public Class frmDirectBilling_Receiving
    Implements ITransaction

    ''' <summary>
    ''' Values copied from the selected grid row. A wl_ordID of zero means nothing is selected, both
    ''' at load and after each receive.
    ''' </summary>
    Dim wl_ordID, wl_proID, wl_cusID, wl_QtyDelivered, wl_QtyOrdered As Long
    ''' <summary>
    ''' These flags are passed to wf_CheckModuleRights and are read afterward to decide whether
    ''' Received is enabled.
    ''' </summary>
    Dim wb_Add, wb_Edit As Boolean

    Private Function ITransaction_wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid

    End Function

    Private Sub ITransaction_wp_Add() Implements ITransaction.wp_Add

    End Sub

    Private Sub ITransaction_wp_Clear() Implements ITransaction.wp_Clear

    End Sub

    Private Sub ITransaction_wp_Delete() Implements ITransaction.wp_Delete

    End Sub

    Private Sub ITransaction_wp_Edit() Implements ITransaction.wp_Edit

    End Sub

    Private Sub ITransaction_wp_Fill() Implements ITransaction.wp_Fill
        Dim ls_SQL As String
        Try
            ' Lines stay listed only while partly delivered. For example, ordered 10 and delivered
            ' 4 stays in the list, while 10 and 10 drops out. Unlike the retrieve and search
            ' queries, this one has no YearID filter. The column order must stay as written,
            ' because the grid handlers read cells 0, 1, 2, 7 and 8.
            ls_SQL = "SELECT od.ordID, od.proID, oh.cusId, oh.orhNumber, oh.orhDate, oh.orhBillingName, p.proName, od.ordQty, od.ordQtyDelivered " & _
                        "FROM (OrderDetail AS od LEFT JOIN Product AS p ON od.proID = p.proID) LEFT JOIN OrderHeader AS oh ON od.orhID = oh.orhID " & _
                        "WHERE od.ordQtyDelivered < od.ordQty AND oh.orhBillingType_lstID=1 AND oh.orhCancelledDate Is Null AND oh.depID = " & comm_lw_depID & " " & _
                        " ORDER BY oh.orhNumber DESC"
            ' On failure the message box appears and the grid keeps its previous contents.
            grdDBReceiving.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
        Catch ex As Exception : MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER") : Exit Sub
        Finally : ls_SQL = Nothing
        End Try
    End Sub

    Private Sub ITransaction_wp_Retrieve() Implements ITransaction.wp_Retrieve
        Dim ls_SQL As String
        Dim ldt_table As New DataTable
        Try
            ' This is the same query narrowed to the selected ordID and the current year. Its
            ' result is used only to show the billing name.
            ls_SQL = "SELECT od.ordID, od.proID, oh.cusId, oh.orhNumber, oh.orhDate, oh.orhBillingName, p.proName, od.ordQty, od.ordQtyDelivered " & _
                       "FROM (OrderDetail AS od LEFT JOIN Product AS p ON od.proID = p.proID) LEFT JOIN OrderHeader AS oh ON od.orhID = oh.orhID " & _
                       "WHERE od.ordQtyDelivered < od.ordQty AND oh.orhBillingType_lstID=1 AND oh.orhCancelledDate Is Null AND oh.depID = " & comm_lw_depID & _
                       " AND ordID = " & wl_ordID & " AND oh.YearID= " & comm_lw_YearID & " ORDER BY oh.orhNumber DESC"
            clsDataStore.Access.FillStatement(ls_SQL, ldt_table)
            ' If no row matches, for example a line from another year, lblDisplay keeps its old
            ' text.
            If ldt_table.Rows.Count > 0 Then
                ' A null billing name is shown as an empty label instead of raising a conversion
                ' error.
                If ldt_table.Rows(0).IsNull("orhBillingName") Then
                    lblDisplay.Text = ""
                Else
                    lblDisplay.Text = ldt_table.Rows(0)("orhBillingName")
                End If
            End If
        Catch ex As Exception : MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER") : Exit Sub
        Finally : ldt_table = Nothing : ls_SQL = Nothing
        End Try
    End Sub

    Private Sub frmDirectBilling_Receiving_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Me.Icon = My.Resources.GalbetiaLogo
            'check user rights
            If bg_Laptop = False Then wp_CheckRightsOnLoad()
            If bg_Laptop = True Then
                btnReceived.Enabled = False
            End If

            ' Fill must come first. The styling indexes Columns(0) to Columns(8), which exist only
            ' once the data source has generated them.
            Call ITransaction_wp_Fill()
            Call wp_AddTableStyles()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER") : Exit Sub
        End Try
    End Sub

    Private Sub grdDBReceiving_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdDBReceiving.CellClick
        Me.Cursor = Cursors.WaitCursor
        Try

            If grdDBReceiving.RowCount > 0 Then
                ' The indexes follow the SELECT order: 0 ordID, 1 proID, 2 cusId, 7 ordQty, 8
                ' ordQtyDelivered. With Option Strict Off, the cell values convert to Long
                ' implicitly. A DBNull value throws and is reported by the Catch.
                wl_ordID = grdDBReceiving.Item(0, Me.grdDBReceiving.CurrentRow.Index).Value
                wl_proID = grdDBReceiving.Item(1, Me.grdDBReceiving.CurrentRow.Index).Value
                wl_cusID = grdDBReceiving.Item(2, Me.grdDBReceiving.CurrentRow.Index).Value
                wl_QtyOrdered = grdDBReceiving.Item(7, Me.grdDBReceiving.CurrentRow.Index).Value
                wl_QtyDelivered = grdDBReceiving.Item(8, Me.grdDBReceiving.CurrentRow.Index).Value

                ' Only a click refreshes the billing-name label. Keyboard navigation updates the
                ' fields but leaves the label unchanged.
                Call ITransaction_wp_Retrieve()
            End If
        Catch ex As Exception : MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub grdDBReceiving_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdDBReceiving.KeyUp
        Me.Cursor = Cursors.WaitCursor
        Try
            If grdDBReceiving.RowCount > 0 Then
                ' CInt converts through Integer, so a value outside the Integer range overflows
                ' here even though the fields are Long.
                wl_ordID = CInt(grdDBReceiving.Item(0, Me.grdDBReceiving.CurrentRow.Index).Value)
                wl_proID = CInt(grdDBReceiving.Item(1, Me.grdDBReceiving.CurrentRow.Index).Value)
                wl_cusID = CInt(grdDBReceiving.Item(2, Me.grdDBReceiving.CurrentRow.Index).Value)
                wl_QtyOrdered = CInt(grdDBReceiving.Item(7, Me.grdDBReceiving.CurrentRow.Index).Value)
                wl_QtyDelivered = CInt(grdDBReceiving.Item(8, Me.grdDBReceiving.CurrentRow.Index).Value)
            End If
        Catch ex As Exception : MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnReceived_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReceived.Click
        Dim lfrm_Receive As New frmDBReceivedOrderDetail
        ' The Finally block zeroes every selection field and releases the dialog on every path,
        ' including errors and the no-selection exit. The next receive therefore needs a fresh row
        ' selection.
        Try
            ' A zero ordID means no row has been chosen since load or since the last receive.
            If wl_ordID = 0 Then
                MsgBox("Please select an item to receive", MsgBoxStyle.Exclamation, "ORGANiZER")
                Exit Sub
            Else
                lfrm_Receive.OrderDetID = wl_ordID
                lfrm_Receive.ProductID = wl_proID
                lfrm_Receive.CustomerID = wl_cusID
                lfrm_Receive.OrderedQty = wl_QtyOrdered
                lfrm_Receive.DeliveredQty = wl_QtyDelivered

                ' ShowDialog blocks until the detail form closes. The grid is then reloaded from
                ' the database, so a line whose delivered quantity has reached the ordered
                ' quantity no longer appears.
                lfrm_Receive.ShowDialog()
                Call ITransaction_wp_Fill()

                lblDisplay.Text = ""
            End If
        Catch ex As Exception : MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER") : Exit Sub
        Finally : lfrm_Receive = Nothing : wl_cusID = 0 : wl_ordID = 0 : wl_proID = 0 : wl_QtyDelivered = 0 : wl_QtyOrdered = 0
        End Try
    End Sub

    Private Sub tsbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClose.Click
        Try
            Me.Close()
        Catch ex As Exception : MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER") : Exit Sub
        End Try

    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Dim objCondition As New ClsConditionBuilder
        Dim ls_SQl As String

        Try
            ls_SQl = "SELECT od.ordID, od.proID, oh.cusId, oh.orhNumber, oh.orhDate, oh.orhBillingName, p.proName, od.ordQty, od.ordQtyDelivered " & _
                      "FROM (OrderDetail AS od LEFT JOIN Product AS p ON od.proID = p.proID) LEFT JOIN OrderHeader AS oh ON od.orhID = oh.orhID " & _
                      "WHERE od.ordQtyDelivered < od.ordQty AND oh.orhBillingType_lstID=1 AND oh.orhCancelledDate IS NULL AND oh.depID = " & comm_lw_depID & " AND oh.YearID= " & comm_lw_YearID & " "


            ' The base query ends with a space so that the builder can append the optional
            ' billing-name condition. GetQuery returns the combined statement.
            objCondition.BaseQuery = ls_SQl


            If txtSBillingName.Text <> "" Then
                ' Rejected text sets the error provider and exits before any query runs, so the
                ' grid keeps its current rows.
                If HasSpecialChr(txtSBillingName.Text) = True Then          'If the name contains not allowed characters
                    epDBReceiving.SetError(txtSBillingName, "A search string cannot contain any of the following characters:" & vbNewLine & "',*,[,]")
                    Exit Sub
                Else
                    epDBReceiving.SetError(txtSBillingName, "")
                    ' A Contains condition on orhBillingName narrows the base query to billing
                    ' names that include the typed text.
                    objCondition.Add("orhBillingName", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSBillingName.Text, Nothing, True)
                End If
            Else
                ' An empty search box clears any earlier error and runs the base query alone. That
                ' query filters by YearID and has no ORDER BY, so it can differ from Show All.
                epDBReceiving.SetError(txtSBillingName, "")
            End If

            ls_SQl = objCondition.GetQuery()
            grdDBReceiving.DataSource = clsDataStore.Access.FillStatement(ls_SQl)
        Catch ex As Exception : MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub btnShowAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowAll.Click
        Try
            ' Show All returns to the full list by reusing Fill, which drops the billing-name
            ' filter.
            Call ITransaction_wp_Fill()
        Catch ex As Exception : MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub frmDirectBilling_Receiving_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            objfrmDBReceiving = Nothing
        Catch ex As Exception : MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub wp_AddTableStyles()
        Try
            With grdDBReceiving
                ' Columns 0 to 2 are hidden but must stay in the grid, because the row handlers
                ' read the ids from them.
                .Columns(0).Visible = False
                .Columns(1).Visible = False
                .Columns(2).Visible = False
                .Columns(3).HeaderText = "Order No."
                .Columns(3).Width = 80
                .Columns(3).Resizable = DataGridViewTriState.True
                .Columns(3).ReadOnly = True
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(4).HeaderText = "Order Date"
                .Columns(4).Width = 92
                .Columns(4).Resizable = DataGridViewTriState.True
                .Columns(4).ReadOnly = True
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(5).HeaderText = "Billing Name"
                .Columns(5).Width = 142
                .Columns(5).Resizable = DataGridViewTriState.True
                .Columns(5).ReadOnly = True
                .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(6).HeaderText = "Product"
                .Columns(6).Width = 140
                .Columns(6).Resizable = DataGridViewTriState.True
                .Columns(6).ReadOnly = True
                .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(7).HeaderText = "Ordered Qty"
                .Columns(7).Width = 100
                .Columns(7).Resizable = DataGridViewTriState.True
                .Columns(7).ReadOnly = True
                .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(8).HeaderText = "Delivered Qty"
                .Columns(8).Width = 100
                .Columns(8).Resizable = DataGridViewTriState.True
                .Columns(8).ReadOnly = True
                .Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            End With
        Catch ex As Exception : MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER") : Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' In Administrator mode (log_ProfileID=-1) the check is skipped and btnReceived keeps whatever
    ''' state it had.
    ''' </summary>
    Private Sub wp_CheckRightsOnLoad()
        'When in Administrator mode (log_ProfileID=-1), the user can add, edit and delete records
        Try
            If Not log_ProfileID = -1 Then
                wf_CheckModuleRights(8, wb_Add, wb_Edit)
                ' Either the add right or the edit right is enough to enable Received. Only when
                ' both are False is it disabled.
                If wb_Add = True Or wb_Edit = True Then
                    btnReceived.Enabled = True
                Else
                    btnReceived.Enabled = False
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

End Class
End Namespace
