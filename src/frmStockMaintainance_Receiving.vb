' Lists order lines that still await delivery and lets the user record a receipt against one of
' them. The lines shown must have billing type 2, a delivered quantity below the ordered quantity,
' no cancellation date and the current department. On load, rights are checked, the grid is filled
' and styled, and the product filter combo is filled. Selecting a row stores the hidden
' order-detail and product IDs in wl_OrdID and wl_ProID. btnReceived passes these IDs and the
' public ws_ fields to frmSMReceivedOrderDetail, then reloads the grid. Search reuses the same
' base query and adds optional filters.
Imports System.ComponentModel

Namespace Organizer
Public Class frmStockMaintainance_Receiving
    Implements ITransaction

#Region "Declarations"
    ''' <summary>
    ''' Selected order-detail ID; zero means no row is selected, which btnReceived rejects. The
    ''' receive, search and show-all handlers reset it to zero in their Finally blocks.
    ''' </summary>
    Dim wl_OrdID As Long
    Dim wl_ProID As Long
    ''' <summary>
    ''' Passed to wf_CheckModuleRights in wp_CheckRightsOnLoad and read right after to decide
    ''' whether receiving is allowed.
    ''' </summary>
    Dim wb_Add As Boolean
    Dim wb_Edit As Boolean
    ''' <summary>
    ''' Not assigned anywhere in this class; btnReceived copies these values unchanged into the
    ''' receiving dialog.
    ''' </summary>
    Public ws_SerialNo As String
    Public ws_DeliveryDate As String
    Public ws_InvoiceNo As String
    Public ws_InvoiceDate As String
    Public ws_Remarks As String
#End Region

#Region "Interface Triggered Methods"

    ''' <summary>
    ''' The interface members down to wp_Edit have empty bodies; as a Function with no Return,
    ''' wf_IsValid yields False.
    ''' </summary>
    Private Function wf_IsValid() As Boolean Implements ITransaction.wf_Isvalid

    End Function

    Private Sub wp_Add() Implements ITransaction.wp_Add

    End Sub

    Private Sub wp_Clear() Implements ITransaction.wp_Clear

    End Sub

    Private Sub wp_Delete() Implements ITransaction.wp_Delete

    End Sub

    Private Sub wp_Edit() Implements ITransaction.wp_Edit

    End Sub

    ''' <summary>
    ''' Column order matters: ordId and proId must stay at positions 0 and 1, because the click
    ''' handlers read them by index and wp_AddTableStyles hides them by index. On error a message is
    ''' shown and the grid keeps its previous data source.
    ''' </summary>
    Private Sub wp_Fill() Implements ITransaction.wp_Fill
        Dim ls_SQL As String
        Try

            ls_SQL = " SELECT od.ordId, od.proId ,oh.orhNumber, oh.orhDate,oh.orhBillingName, p.proName, od.ordQty, od.ordQtyDelivered " & _
            "  from ((OrderDetail as od  " & _
            "left join Product as p on od.proId = p.proId) LEFT JOIN OrderHeader as oh  " & _
            "ON od.orhID = oh.orhId) " & _
            "WHERE oh.orhBillingType_lstID = 2 AND od.ordQtyDelivered < od.ordQty AND  " & _
            "oh.orhCancelledDate IS NULL AND oh.depID = " & comm_lw_depID & " ORDER BY orhDate ASC "

            grdSMReceiving.DataSource = clsDataStore.Access.FillStatement(ls_SQL)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ls_SQL = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Re-queries only the row for wl_OrdID under the same conditions as wp_Fill. If that line has
    ''' since become fully delivered, no row returns and lblDisplay keeps its previous text.
    ''' </summary>
    Private Sub wp_Retrieve() Implements ITransaction.wp_Retrieve


        Dim ls_SQL As String
        Dim ltbl_Retrieve As DataTable = New DataTable
        Try

            ls_SQL = " SELECT od.ordId, od.proId ,oh.orhNumber, oh.orhDate,oh.orhBillingName, p.proName, od.ordQty, od.ordQtyDelivered " & _
            "  from ((OrderDetail as od  " & _
       "left join Product as p on od.proId = p.proId) LEFT JOIN OrderHeader as oh  " & _
       "ON od.orhID = oh.orhId) " & _
       "WHERE oh.orhBillingType_lstID = 2 AND od.ordQtyDelivered < od.ordQty AND ordId =" & wl_OrdID & " AND  " & _
       "oh.orhCancelledDate IS NULL AND oh.depID = " & comm_lw_depID

            clsDataStore.Access.FillStatement(ls_SQL, ltbl_Retrieve)

            If ltbl_Retrieve.Rows.Count > 0 Then

                ' The LEFT JOIN to Product can yield a null proName when no product matches, so
                ' the null check stops a DBNull from being assigned to the label.
                If ltbl_Retrieve.Rows(0).IsNull("proName") Then
                    lblDisplay.Text = ""

                Else
                    lblDisplay.Text = ltbl_Retrieve.Rows(0).Item("proName")

                End If

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ltbl_Retrieve = Nothing
            ls_SQL = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' In laptop mode the receive button is always disabled and rights are not consulted. wp_Fill
    ''' must run before wp_AddTableStyles, because the styling indexes columns that exist only after
    ''' the data source is bound.
    ''' </summary>
    Private Sub frmStockMaintainance_Receiving_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Try

            Me.Icon = My.Resources.GalbetiaLogo

            If bg_Laptop = False Then
                wp_CheckRightsOnLoad()

            ElseIf bg_Laptop = True Then
                btnReceived.Enabled = False

            End If

            wp_Fill()
            wp_AddTableStyles()
            wp_FillCombo()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    ''' <summary>
    ''' Reads the hidden ID columns of the current row and shows its product name. The cursor reset
    ''' sits after the Try, so it runs even when an error is caught.
    ''' </summary>
    Private Sub grdSMReceiving_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdSMReceiving.CellClick
        Me.Cursor = Cursors.WaitCursor
        Try
            If grdSMReceiving.RowCount > 0 Then
                wl_OrdID = CLng(grdSMReceiving.Item(0, grdSMReceiving.CurrentRow.Index).Value)
                wl_ProID = CLng(grdSMReceiving.Item(1, grdSMReceiving.CurrentRow.Index).Value)
                wp_Retrieve()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Keeps the stored IDs in step when the current row moves by keyboard, but does not call
    ''' wp_Retrieve, so lblDisplay is not refreshed here.
    ''' </summary>
    Private Sub grdSMReceiving_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdSMReceiving.KeyUp
        Me.Cursor = Cursors.WaitCursor
        Try

            If grdSMReceiving.RowCount > 0 Then
                wl_OrdID = CLng(grdSMReceiving.Item(0, grdSMReceiving.CurrentRow.Index).Value)
                wl_ProID = CLng(grdSMReceiving.Item(1, grdSMReceiving.CurrentRow.Index).Value)
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' A new dialog instance is created on every click and disposed in Finally, even when the guard
    ''' below shows the warning instead of opening it.
    ''' </summary>
    Private Sub btnReceived_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReceived.Click

        Dim objfrmSMReceivedOrderDetail As New frmSMReceivedOrderDetail
        Try

            ' Style 48 is the exclamation style.
            If wl_OrdID = 0 Then
                MsgBox("Please select an item to receive !", 48, "ORGANiZER")
            Else
                objfrmSMReceivedOrderDetail.SerialNo = ws_SerialNo
                objfrmSMReceivedOrderDetail.DeliveryDate = ws_DeliveryDate
                objfrmSMReceivedOrderDetail.InvoiceNo = ws_InvoiceNo
                objfrmSMReceivedOrderDetail.InvoiceDate = ws_InvoiceDate
                objfrmSMReceivedOrderDetail.Remarks = ws_Remarks
                objfrmSMReceivedOrderDetail.OrderID = wl_OrdID
                objfrmSMReceivedOrderDetail.ProductID = wl_ProID
                objfrmSMReceivedOrderDetail.ShowDialog()
                ' After the dialog closes, the grid is reloaded so that lines now fully delivered
                ' drop out, and selection and label are cleared. The Finally then resets both IDs
                ' to zero, so the user must pick a row again.
                wp_Fill()
                grdSMReceiving.ClearSelection()
                lblDisplay.Text = ""
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")

        Finally
            wl_OrdID = Nothing
            wl_ProID = Nothing
            objfrmSMReceivedOrderDetail.Dispose()
        End Try
    End Sub

    Private Sub btnSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Dim objclsFilter As New ClsConditionBuilder
        Dim ls_SQL As String

        Try
            Try

                ' The base query has no ORDER BY because the condition builder appends filters to
                ' it; ordering is added after GetQuery.
                ls_SQL = "SELECT od.ordId, od.proId ,oh.orhNumber, oh.orhDate,oh.orhBillingName, p.proName, od.ordQty, " & _
            "od.ordQtyDelivered   from ((OrderDetail as od  " & _
            "left join Product as p on od.proId = p.proId) LEFT JOIN OrderHeader as oh  " & _
            "ON od.orhID = oh.orhId) " & _
            "WHERE oh.orhBillingType_lstID = 2 AND od.ordQtyDelivered < od.ordQty AND  " & _
            "oh.orhCancelledDate IS NULL AND oh.depID = " & comm_lw_depID & ""

                objclsFilter.BaseQuery = ls_SQL

                If txtSOrderNo.Text <> "" Then

                    ' Rejects the search and leaves the grid unchanged when the order number has a
                    ' special character. Exit Sub still runs the outer Finally, so wl_OrdID is
                    ' reset.
                    If HasSpecialChr(txtSOrderNo.Text) = True Then
                        epSMReceiving.SetError(txtSOrderNo, "A search string cannot contain any of the following characters:" & vbNewLine & "',*,[,]")

                        Exit Sub
                    Else
                        epSMReceiving.SetError(txtSOrderNo, "")

                        ' Each filter is added only when its control has input: a non-empty order
                        ' number, a checked date, or a selected product. For example, order number
                        ' "12" plus a selected product gives the base query with a Contains test
                        ' on orhNumber and an Equals test on od.proId.
                        objclsFilter.Add("orhNumber", ClsConditionBuilder.ComparisionOperator.Contains, _
                              ClsConditionBuilder.DataType.StringType, txtSOrderNo.Text, Nothing, True)
                    End If

                Else
                    epSMReceiving.SetError(txtSOrderNo, "")
                End If

                If dtpSOrderDate.Checked = True Then
                    objclsFilter.Add("orhDate", ClsConditionBuilder.ComparisionOperator.Equals, _
                                               ClsConditionBuilder.DataType.DateType, dtpSOrderDate.Value, Nothing, True)
                End If

                ' SelectedValue is Nothing while SelectedIndex is -1, so the product filter is
                ' skipped until the user picks a product.
                If IsNothing(cboSProduct.SelectedValue) = False Then
                    objclsFilter.Add("od.proId", ClsConditionBuilder.ComparisionOperator.Equals, _
                                   ClsConditionBuilder.DataType.NumericType, cboSProduct.SelectedValue, Nothing, True)
                End If

                ls_SQL = objclsFilter.GetQuery
                ls_SQL &= " ORDER BY orhNumber ASC "

                grdSMReceiving.DataSource = clsDataStore.Access.FillStatement(ls_SQL)

                grdSMReceiving.ClearSelection()


            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
            End Try


        Finally
            wl_OrdID = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the unfiltered list and clears the order-number error, but leaves the filter
    ''' controls as they are, so a later Search applies them again.
    ''' </summary>
    Private Sub btnShowAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnShowAll.Click
        Try
            wp_Fill()
            epSMReceiving.SetError(txtSOrderNo, "")

            grdSMReceiving.ClearSelection()


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")

        Finally
            wl_OrdID = Nothing
        End Try

    End Sub

    Private Sub tsbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Sets the objfrmSMReceiving reference to Nothing while the form closes.
    ''' </summary>
    Private Sub frmStockMaintainance_Receiving_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try

            objfrmSMReceiving = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub
#End Region

#Region "Local Methods"

    ''' <summary>
    ''' Fills the product filter with active products only, in name order. Setting SelectedIndex to
    ''' -1 leaves the combo empty, so a search has no product condition by default.
    ''' </summary>
    Private Sub wp_FillCombo()
        Dim ls_Sql As String
        Try


            ls_Sql = "SELECT proID, proName FROM Product Where proIsActive = " & _
                ClsValueParser.BooleanValue(True) & " ORDER BY proName"

            cboSProduct.DataSource = clsDataStore.Access.FillStatement(ls_Sql)

            cboSProduct.DisplayMember = "ProName"
            cboSProduct.ValueMember = "ProID"

            If cboSProduct.Items.Count > 0 Then
                cboSProduct.SelectedIndex = -1
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")

        Finally
            ls_Sql = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Styles columns by position and assumes the eight columns in the order of wp_Fill's SELECT.
    ''' Indexes 0 and 1 hold the IDs, which are hidden but still read by the row handlers.
    ''' </summary>
    Private Sub wp_AddTableStyles()

        Try
            With grdSMReceiving

                .Columns(0).Visible = False
                .Columns(1).Visible = False

                With .Columns(2)
                    .HeaderText = "Order No."
                    .Width = 80
                    .Resizable = DataGridViewTriState.True
                    .ReadOnly = True
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                End With

                With .Columns(3)
                    .HeaderText = "Order Date"
                    .Width = 90
                    .Resizable = DataGridViewTriState.True
                    .ReadOnly = True
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                End With

                With .Columns(4)
                    .HeaderText = "Billing Name"
                    .Width = 142
                    .Resizable = DataGridViewTriState.True
                    .ReadOnly = True
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                End With

                With .Columns(5)
                    .HeaderText = "Product"
                    .Width = 140
                    .Resizable = DataGridViewTriState.True
                    .ReadOnly = True
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                End With
                With .Columns(6)
                    .HeaderText = "Ordered Qty"
                    .Width = 100
                    .Resizable = DataGridViewTriState.True
                    .ReadOnly = True
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                End With
                With .Columns(7)
                    .HeaderText = "Delivered Qty"
                    .Width = 100
                    .Resizable = DataGridViewTriState.True
                    .ReadOnly = True
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                End With

            End With


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub
    Private Sub wp_CheckRightsOnLoad()
        Try
            ' When log_ProfileID is -1, no rights check is made and btnReceived keeps its designer
            ' state.
            If log_ProfileID <> -1 Then

                wf_CheckModuleRights(11, wb_Add, wb_Edit)

                ' Receiving is allowed when either the add or the edit right is granted.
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
#End Region

End Class
End Namespace
