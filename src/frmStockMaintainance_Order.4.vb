' Drives an order-entry form over OrderHeader rows of one billing type (orhBillingType_lstID = 2),
' scoped to the current department and year. Selecting a row in grdSMOrder loads that order
' through wp_Retrieve, and txtSMOrderNo loads one through wp_RetFromOdrNo. The search button
' narrows the grid with ClsConditionBuilder, and Show All restores the default list.
' Save-and-print first applies a trial-count gate, then adds or edits, refreshes, prints and
' clears. Cancelling goes through the frmCancelSMOrder dialog after receipt and payment checks.
' The handlers share wl_OrhID (0 means no order is loaded), wl_PcoID and wl_OrderNo.
Imports System.ComponentModel
Imports CrystalDecisions.CrystalReports.Engine

Namespace Organizer
Partial Public Class frmStockMaintainance_Order
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region "Declarations"

#End Region

#Region "MyMenu Control"

    ''' <summary>
    ''' Reloads both parent-company combos through wp_FillComboPC, so companies added or deactivated
    ''' elsewhere appear, then returns focus to cboParentCompany. The wait cursor is reset after the
    ''' Try block, and that line is always reached because every exception is caught and shown.
    ''' </summary>
    Private Sub btnRefPC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefPC.Click
        ' ************************************************************************************************
        ' Purpose      :   To Refresh the Parent Company combo
        ' Parameters   :   NIL
        ' Returns      :   NIL
        ' ************************************************************************************************
        Me.Cursor = Cursors.WaitCursor

        Try
            ' wp_FillComboPC leaves both combos with no selection, but wl_PcoID keeps its last
            ' value. It is written only in cboParentCompany_SelectionChangeCommitted, which fires
            ' for user choices and not for programmatic changes.
            wp_FillComboPC()
            cboParentCompany.Focus()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Opens the parameter maintenance form as an MDI child of the main form and keeps at most one
    ''' instance through the objfrmParameter field. While that field is not Nothing, the existing
    ''' window is focused instead of a second one being created.
    ''' </summary>
    Private Sub btnAddPayMode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddPayMode.Click
        ' ************************************************************************************************
        ' Purpose      :   To Show the parameter form for lookup child entries
        ' Parameters   :   NIL
        ' Returns      :   NIL
        ' ************************************************************************************************
        Me.Cursor = Cursors.WaitCursor

        Try
            ' Create a new frmParameter.
            If IsNothing(objfrmParameter) Then
                objfrmParameter = New frmParameter
                objfrmParameter.MdiParent = My.Forms.frmMain ' Because parent Is MainForm
                objfrmParameter.Show()
                ' The PaymentMode type is preselected after Show, so it is applied once the new
                ' form's Load has run. An entry added there appears in cboPaymentType only after
                ' btnRefPayMode_Click refills that combo.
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
    ''' Refills cboPaymentType through wp_FillComboPayMode, which also clears its selection, then
    ''' focuses it so the user can pick a mode again.
    ''' </summary>
    Private Sub btnRefPayMode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefPayMode.Click
        ' ************************************************************************************************
        ' Purpose      :   To Refresh the Payment Mode combo
        ' Parameters   :   NIL
        ' Returns      :   NIL
        ' ************************************************************************************************

        Me.Cursor = Cursors.WaitCursor

        Try
            wp_FillComboPayMode()
            cboPaymentType.Focus()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

#End Region

#Region "Form Level"

    ''' <summary>
    ''' Loads the clicked order. Rights are rechecked first unless bg_Laptop is set. The RowCount
    ''' guard keeps wp_Retrieve from running on an empty grid, for example after a search that
    ''' matched nothing.
    ''' </summary>
    Private Sub grdSMOrder_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdSMOrder.CellClick
        ' ************************************************************************************************
        ' Purpose      :   To Handle cellclick handler of the grid
        ' Parameters   :   Sender, EventArgs
        ' Returns      :   NIL
        ' ************************************************************************************************

        Me.Cursor = Cursors.WaitCursor

        Try

            If Not bg_Laptop Then
                wp_CheckRightsOnGridClick()
            End If

            If grdSMOrder.RowCount > 0 Then
                wp_Retrieve()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Mirrors the CellClick handler on KeyUp, so moving through rows with the keyboard loads the
    ''' row just reached. It fires for any released key, not only for the arrow keys.
    ''' </summary>
    Private Sub grdSMOrder_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdSMOrder.KeyUp
        ' ************************************************************************************************
        ' Purpose      :   To Handle KeyUp handler of the grid
        ' Parameters   :   Sender, EventArgs
        ' Returns      :   NIL
        ' ************************************************************************************************

        Me.Cursor = Cursors.WaitCursor

        Try

            If Not bg_Laptop Then
                wp_CheckRightsOnGridClick()
            End If

            If grdSMOrder.RowCount > 0 Then
                wp_Retrieve()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

#End Region

#Region "Buttons"

    ''' <summary>
    ''' Cancels the loaded order through the frmCancelSMOrder dialog. The checks run in a fixed
    ''' order: an order must be loaded (wl_OrhID not 0), no goods may have been received
    ''' (wf_CheckReceQty False), and no parent payment may exist (wf_CheckPayBeforeCancel False).
    ''' Only then is the dialog shown. tsbcancelorder_Click repeats this logic, so any change must
    ''' be made in both.
    ''' </summary>
    Private Sub btnCancelSMOrder_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelSMOrder.Click
        ' ************************************************************************************************
        ' Purpose      :   To cancel Order
        ' Parameters   :   Sender, EventArgs
        ' Returns      :   NIL
        ' ************************************************************************************************
        Dim objCancelSMOrder As New frmCancelSMOrder
        ' The dialog is created before the Try so that the Finally block disposes it on every
        ' path, including the early messages where it is never shown.
        Try

            If wl_OrhID = 0 Then
                MsgBox("Please select an Order to cancel", MsgBoxStyle.Exclamation, "ORGANiZER")
            Else
                If wf_CheckReceQty() = False Then
                    If wf_CheckPayBeforeCancel() = False Then
                        objCancelSMOrder.OrderID = wl_OrhID
                        objCancelSMOrder.ParentCompanyID = wl_PcoID
                        objCancelSMOrder.ShowDialog()

                        ' Non-empty remarks after the dialog closes are taken as the sign that a
                        ' cancellation was entered, and the labels then show the dialog's cancel
                        ' date and reason. If the dialog closes with blank remarks, the labels
                        ' keep whatever they showed before.
                        If Not objCancelSMOrder.txtCancelRemarks.Text = "" Then
                            lblCancelTitle.Visible = True
                            lblCancelRemarks.Visible = True
                            lblCancelRemarks.Text = "Cancelled Date : " & objCancelSMOrder.dtpCancelDate.Text & vbCrLf & _
                                                    "Cancelled Reason : " & vbCrLf & objCancelSMOrder.txtCancelRemarks.Text
                        End If
                    Else
                        MsgBox("Please delete the Parent Payment for this Order. ", MsgBoxStyle.Critical, "Delete Parent Payment Details")
                    End If
                Else
                    MsgBox("Goods already received for the selected Order Form." & vbCrLf & "Order form cannot be Cancelled.", MsgBoxStyle.Exclamation, "Order cannot be cancelled.")
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            objCancelSMOrder.Dispose()
            objCancelSMOrder = Nothing
        End Try
    End Sub

#End Region

#Region "Toolstrip menu"

    ''' <summary>
    ''' Toolstrip counterpart of btnCancelSMOrder_Click, with the same checks in the same order, the
    ''' same dialog and the same label update.
    ''' </summary>
    Private Sub tsbcancelorder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbcancelorder.Click
        ' ************************************************************************************************
        ' Purpose      :   To cancel Order
        ' Parameters   :   Sender, EventArgs
        ' Returns      :   NIL
        ' ************************************************************************************************
        Dim objCancelSMOrder As New frmCancelSMOrder
        Try

            If wl_OrhID = 0 Then
                MsgBox("Please select an Order to cancel", MsgBoxStyle.Exclamation, "ORGANiZER")
            Else
                If wf_CheckReceQty() = False Then
                    If wf_CheckPayBeforeCancel() = False Then
                        objCancelSMOrder.OrderID = wl_OrhID
                        objCancelSMOrder.ParentCompanyID = wl_PcoID
                        objCancelSMOrder.ShowDialog()

                        If Not objCancelSMOrder.txtCancelRemarks.Text = "" Then
                            lblCancelTitle.Visible = True
                            lblCancelRemarks.Visible = True
                            lblCancelRemarks.Text = "Cancelled Date : " & objCancelSMOrder.dtpCancelDate.Text & vbCrLf & _
                                                    "Cancelled Reason : " & vbCrLf & objCancelSMOrder.txtCancelRemarks.Text
                        End If
                    Else
                        MsgBox("Please delete the Parent Payment for this Order. ", MsgBoxStyle.Critical, "Delete Parent Payment Details")
                    End If
                Else
                    MsgBox("Goods already received for the selected Order Form." & vbCrLf & "Order form cannot be Cancelled.", MsgBoxStyle.Exclamation, "Order cannot be cancelled.")
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            objCancelSMOrder.Dispose()
            objCancelSMOrder = Nothing
        End Try
    End Sub

#End Region

#Region "Text box events"

    ''' <summary>
    ''' PageUp (key value 33) moves to the next order number and PageDown (34) to the previous one,
    ''' then loads it through wl_OrderNo and wp_RetFromOdrNo. For example, with "105" in the box,
    ''' PageUp writes "106", sets wl_OrderNo to 106 and retrieves that order.
    ''' </summary>
    Private Sub txtSMOrderNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSMOrderNo.KeyDown
        ' ************************************************************************************************
        ' Purpose      :   To Handle keydown events for Next and Previous Order Form
        ' Parameters   :   Sender, EventArgs
        ' Returns      :   NIL
        ' ************************************************************************************************
        Try
            Select Case e.KeyValue
                Case 33

                    ' Val reads only the leading number, so empty or non-numeric text counts as 0.
                    ' An empty box therefore becomes "1" on PageUp and "-1" on PageDown.
                    txtSMOrderNo.Text = Val(txtSMOrderNo.Text) + 1
                    If IsNumeric(txtSMOrderNo.Text) Then
                        wl_OrderNo = CLng(txtSMOrderNo.Text)
                        wp_RetFromOdrNo()
                        ' Selecting all the text lets the next typed number replace the current
                        ' one instead of being appended to it.
                        txtSMOrderNo.SelectAll()
                    End If

                Case 34
                    txtSMOrderNo.Text = Val(txtSMOrderNo.Text) - 1

                    If IsNumeric(txtSMOrderNo.Text) Then
                        wl_OrderNo = CLng(txtSMOrderNo.Text)
                        wp_RetFromOdrNo()
                        txtSMOrderNo.SelectAll()
                    End If

            End Select

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Enter (character code 13) loads the order whose number has been typed. Text that is not
    ''' numeric is ignored without any message.
    ''' </summary>
    Private Sub txtSMOrderNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSMOrderNo.KeyPress
        ' ************************************************************************************************
        ' Purpose      :   To Handle the keypress events
        ' Parameters   :   Sender, EventArgs
        ' Returns      :   NIL
        ' ************************************************************************************************
        Try
            If Asc(e.KeyChar) = 13 Then
                If IsNumeric(txtSMOrderNo.Text) Then
                    wl_OrderNo = CLng(txtSMOrderNo.Text)
                    wp_RetFromOdrNo()
                    txtSMOrderNo.SelectAll()
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

#End Region

#Region "Search Events"

    ''' <summary>
    ''' Lists every order matching the filled-in search fields, scoped like wp_FillGridSMOrder to
    ''' the current department, year and billing type. Unlike that method it has no TOP 10, so all
    ''' matches are shown, newest order number first.
    ''' </summary>
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        ' ************************************************************************************************
        ' Purpose      :   To handle search button events
        ' Parameters   :   Sender, EventArgs
        ' Returns      :   NIL
        ' ************************************************************************************************
        Dim l_nCon As New ClsConditionBuilder
        Dim l_strCondition As String

        ' The base query selects the same five columns in the same order as wp_FillGridSMOrder,
        ' and wp_AddTableStyles relies on that order for its column indexes.
        Try
            ' Set the base query
            l_strCondition = " SELECT OrderHeader.orhID, OrderHeader.orhNumber, " & _
                             "OrderHeader.orhBillingName, OrderHeader.orhDate, " & _
                             "OrderHeader.orhAmountBilled FROM OrderHeader" & _
                             " WHERE depID = " & comm_lw_depID & _
                             " AND YearID = " & comm_lw_YearID & _
                             " AND orhBillingType_lstID = 2"

            l_nCon.BaseQuery = l_strCondition
            ' cboSearchPCompany starts with no selection after wp_FillComboPC, so the pcoID
            ' condition is added only once the user picks a company.
            If Not IsNothing(cboSearchPCompany.SelectedValue) Then
                l_nCon.Add("pcoID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboSearchPCompany.SelectedValue, Nothing, True)
            End If
            If Not txtSCON.Text = "" Then
                ' Each text field is checked with BasCommon.HasSpecialChr before its condition is
                ' added. On the first failure, the error icon is set and the Sub exits without
                ' querying, leaving the grid's current rows in place. Fields after the failing one
                ' are not checked, so their error icons keep their earlier state. The Finally
                ' block still runs on Exit Sub.
                If BasCommon.HasSpecialChr(txtSCON.Text) Then
                    Call epSMOrder.SetError(txtSCON, "A search string cannot contain any of the following characters:" & vbCrLf & "',*,[,]")
                    Exit Sub
                Else
                    Call epSMOrder.SetError(txtSCON, "")
                    l_nCon.Add("orhCompanyOrderNo", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSCON.Text, Nothing, True)
                End If
            Else
                ' An empty field adds no condition and clears any error icon left from a previous
                ' search.
                Call epSMOrder.SetError(txtSCON, "")
            End If

            If Not txtSChequeNo.Text = "" Then
                If BasCommon.HasSpecialChr(txtSChequeNo.Text) Then
                    Call epSMOrder.SetError(txtSChequeNo, "A search string cannot contain any of the following characters:" & vbCrLf & "',*,[,]")
                    Exit Sub
                Else
                    Call epSMOrder.SetError(txtSChequeNo, "")
                    l_nCon.Add("orhPaymentNo", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSChequeNo.Text, Nothing, True)
                End If
            Else
                Call epSMOrder.SetError(txtSChequeNo, "")
            End If

            If Not txtSAmount.Text = "" Then
                If BasCommon.HasSpecialChr(txtSAmount.Text) Then
                    Call epSMOrder.SetError(txtSAmount, "A search string cannot contain any of the following characters:" & vbCrLf & "',*,[,]")
                    Exit Sub
                Else
                    Call epSMOrder.SetError(txtSAmount, "")
                    ' The billed amount is passed as StringType with the Contains operator, so it
                    ' is matched as text rather than compared as a number.
                    l_nCon.Add("orhAmountBilled", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSAmount.Text, Nothing, True)
                End If
            Else
                Call epSMOrder.SetError(txtSAmount, "")
            End If

            l_strCondition = l_nCon.GetQuery
            ' The sort is appended after GetQuery so that it follows every condition the builder
            ' added.
            l_strCondition &= " ORDER BY orhNumber DESC"
            grdSMOrder.DataSource = clsDataStore.Access.FillStatement(l_strCondition)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            l_strCondition = Nothing
            l_nCon = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Restores the default list of the ten highest-numbered orders and clears the error icons that
    ''' btnSearch_Click may have set on its three text boxes. The search texts themselves are left
    ''' as typed.
    ''' </summary>
    Private Sub btnShowAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowAll.Click
        ' ************************************************************************************************
        ' Purpose      :   To handle show all button events
        ' Parameters   :   Sender, EventArgs
        ' Returns      :   NIL
        ' ************************************************************************************************
        Try
            wp_FillGridSMOrder()
            Call epSMOrder.SetError(txtSCON, "")
            Call epSMOrder.SetError(txtSChequeNo, "")
            Call epSMOrder.SetError(txtSAmount, "")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

#End Region

#Region "Combo box events"

    ''' <summary>
    ''' Stores the chosen parent company in wl_PcoID, which both cancel handlers pass to the cancel
    ''' dialog as ParentCompanyID.
    ''' </summary>
    Private Sub cboParentCompany_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboParentCompany.SelectionChangeCommitted
        ' ************************************************************************************************
        ' Purpose      :   To Handle the Combo Box Changes for Parent Company.
        ' Parameters   :   Sender, EventArgs
        ' Returns      :   NIL
        ' ************************************************************************************************
        Try

            wl_PcoID = CLng(cboParentCompany.SelectedValue)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

#End Region

#Region "Toolbar Menu"

    ''' <summary>
    ''' Prints through wp_PrintReports without saving first. tsbSavePrint_Click is the path that
    ''' saves and then prints.
    ''' </summary>
    Private Sub tsbPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPrint.Click
        ' ************************************************************************************************
        ' Purpose      :   To Print Reports
        ' Parameters   :   ByVal Sender As System.Object, ByVal e As System.EventArgs
        ' Returns      :   Nil
        ' ************************************************************************************************
        Try

            wp_PrintReports()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    ''' <summary>
    ''' Saves the form and then prints it. When lg_LicenseType is 0, saving is blocked once the
    ''' count of orders of this billing type reaches log_DataLock. Otherwise, wf_Isvalid must pass
    ''' before wp_Add or wp_Edit runs.
    ''' </summary>
    Private Sub tsbSavePrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbSavePrint.Click
        ' ************************************************************************************************
        ' Purpose      :   To Save and Print the Form
        ' Parameters   :   Sender, EventArgs
        ' Returns      :   NIL
        ' ************************************************************************************************
        Me.Cursor = Cursors.WaitCursor
        Try

            Dim l_int_Message As Long
            Dim l_str_Message As String
            Dim l_int_ProductCount As Long
            Dim l_str_PromptMessage As String
            If lg_LicenseType = 0 Then
                ' The count has no depID or YearID condition, so it covers this billing type
                ' across all departments and years.
                l_str_PromptMessage = "SELECT COUNT(1) FROM OrderHeader WHERE orhBillingType_lstID = 2"
                l_int_ProductCount = CLng(clsDataStore.Access.GetSingleValue(l_str_PromptMessage))

                If l_int_ProductCount >= log_DataLock Then
                    l_int_Message = MsgBox("You have reached the maximum limit of 10 trial entries." & vbCrLf & _
                                           "If you wish to purchase kindly mail us at sales@vendor.example" & vbCrLf & vbCrLf & _
                                           "Do you wish to mail now ?", MsgBoxStyle.Critical Or MsgBoxStyle.YesNo, _
                                           "ORGANiZER")

                    ' Answering Yes passes a mailto: link to wp_ProcessInfo. Either answer ends
                    ' the Sub without saving.
                    If l_int_Message = MsgBoxResult.Yes Then
                        l_str_Message = "mailto:sales@vendor.example owner@vendor.example" & "?subject=Intersted to buy Organizer " & BasCommon.Product_Edition & " Edition"

                        Me.Cursor = Cursors.WaitCursor
                        wp_ProcessInfo(l_str_Message)
                    End If
                    ' The cursor is reset here because Exit Sub skips the reset at the end of the
                    ' method.
                    Me.Cursor = Cursors.Arrow
                    Exit Sub
                End If
            End If

            If wf_Isvalid() Then

                ' wl_OrhID of 0 means no existing order is loaded, so a new one is added; any
                ' other value edits that order.
                If wl_OrhID = 0 Then
                    wp_Add()
                Else
                    wp_Edit()
                End If

                ' After a save, the list is refreshed so the saved order appears, reports are
                ' printed, and the form is cleared. Rights and the trial count are then refreshed
                ' for the next entry. If wf_Isvalid fails, none of these steps run and the entered
                ' data stays on the form.
                Call wp_FillGridSMOrder()
                Call wp_PrintReports()
                wp_Clear()
                wp_CheckRightsOnLoad()
                wp_TrialCount()
                cboParentCompany.Focus()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Clears objfrmSMOrder when the form closes, the same single-instance pattern
    ''' btnAddPayMode_Click uses with objfrmParameter, so a later IsNothing check on that field
    ''' finds no open form.
    ''' </summary>
    Private Sub frmStockMaintainance_Order_Load_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' ************************************************************************************************
        ' Purpose      :   To do Form Level Events
        ' Parameters   :   Sender, EventArgs
        ' Returns      :   NIL
        ' ************************************************************************************************
        Try
            objfrmSMOrder = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

#End Region

#Region "Functions & Procedures"

    ''' <summary>
    ''' Sets headers, widths and visibility by column index, so it must run after both grids are
    ''' bound, and it depends on the column order of their queries. In grdSMOrder, index 0 is orhID
    ''' and 1 to 4 are number, billing name, date and amount, as selected in wp_FillGridSMOrder and
    ''' btnSearch_Click.
    ''' </summary>
    Private Sub wp_AddTableStyles()
        ' ************************************************************************************************
        ' Purpose      : To Display the Headers of the columns of Grid
        ' Parameters   : NIL 
        ' Returns      : NIL
        ' ************************************************************************************************
        Try

            With grdSMOrder

                ' orhID is hidden rather than removed, so each row's key stays in the grid's data
                ' while the user sees only the descriptive columns.
                .Columns(0).Visible = False

                ' To Set Column Width
                .Columns(1).HeaderText = "Order No."
                .Columns(1).Width = 80
                .Columns(1).Resizable = DataGridViewTriState.True
                .Columns(1).ReadOnly = True
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                ' To set the column width 
                .Columns(2).HeaderText = "Billing Name"
                .Columns(2).Width = 160
                .Columns(2).Resizable = DataGridViewTriState.True
                .Columns(2).ReadOnly = True
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                ' To set the column width 
                .Columns(3).HeaderText = "Order Date"
                .Columns(3).Width = 99
                .Columns(3).Resizable = DataGridViewTriState.True
                .Columns(3).ReadOnly = True
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                ' To set the column width 
                .Columns(4).HeaderText = "Billed Amount"
                .Columns(4).Width = 95
                .Columns(4).Resizable = DataGridViewTriState.True
                .Columns(4).ReadOnly = True
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            End With

            ' grdSMOrderDetails needs at least ten columns. A missing index throws, and the
            ' exception is caught and shown as a message, which leaves the remaining columns
            ' unstyled. Of these columns, only 4 to 7 are displayed.
            With grdSMOrderDetails

                .Columns(0).Visible = False
                .Columns(1).Visible = False
                .Columns(2).Visible = False
                .Columns(3).Visible = False

                .Columns(4).HeaderText = "Product"
                .Columns(4).Width = 120
                .Columns(4).Resizable = DataGridViewTriState.True
                .Columns(4).ReadOnly = True
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(5).HeaderText = "Quantity"
                .Columns(5).Width = 89
                .Columns(5).Resizable = DataGridViewTriState.True
                .Columns(5).ReadOnly = True
                .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(6).HeaderText = "Rate"
                .Columns(6).Width = 110
                .Columns(6).Resizable = DataGridViewTriState.True
                .Columns(6).ReadOnly = True
                .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(7).HeaderText = "Amount"
                .Columns(7).Width = 110
                .Columns(7).Resizable = DataGridViewTriState.True
                .Columns(7).ReadOnly = True
                .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(8).Visible = False
                .Columns(9).Visible = False

            End With

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    ''' <summary>
    ''' Lists the ten orders with the highest order numbers for the current department and year,
    ''' limited to the same billing type used by the search and the trial count.
    ''' </summary>
    Private Sub wp_FillGridSMOrder()
        ' ************************************************************************************************
        ' Purpose      :   To Fill The Grid with SM Order Details
        ' Parameters   :   NIL
        ' Returns      :   NIL
        ' ************************************************************************************************
        Dim l_str_Select As String

        Try
            l_str_Select = "SELECT TOP 10 OrderHeader.orhID, OrderHeader.orhNumber, " & _
                           "OrderHeader.orhBillingName, OrderHeader.orhDate, " & _
                           "OrderHeader.orhAmountBilled FROM OrderHeader " & _
                           "WHERE depID = " & comm_lw_depID & " AND yearID = " & comm_lw_YearID & " " & _
                           "AND orhBillingType_lstID = 2" & _
                           " ORDER BY orhNumber DESC"

            grdSMOrder.DataSource = clsDataStore.Access.FillStatement(l_str_Select)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    ''' <summary>
    ''' Fills both the entry combo and the search combo with active parent companies sorted by name,
    ''' then clears their selection so that no company is preselected.
    ''' </summary>
    Private Sub wp_FillComboPC()
        ' ************************************************************************************************
        ' Purpose      :   To Fill the Combo Box with the Parent Company
        ' Parameters   :   NIL
        ' Returns      :   NIL
        ' ************************************************************************************************
        Dim l_str_Select As String

        Try

            l_str_Select = "SELECT pcoID,pcoName FROM ParentCompany" & _
                           " Where pcoIsActive = " & ClsValueParser.BooleanValue(True) & _
                           " ORDER BY pcoName"

            cboParentCompany.DataSource = clsDataStore.Access.FillStatement(l_str_Select)
            cboParentCompany.DisplayMember = "pcoName"
            cboParentCompany.ValueMember = "pcoID"

            ' Setting SelectedIndex to -1 leaves the combo blank and its SelectedValue Nothing.
            ' btnSearch_Click relies on that state of cboSearchPCompany to skip the company
            ' filter.
            If cboParentCompany.Items.Count > 0 Then
                cboParentCompany.SelectedIndex = -1
            End If

            ' The query runs a second time instead of sharing the first result. Two combos bound
            ' to the same list share one binding position, so choosing a company in one would
            ' change the other.
            cboSearchPCompany.DataSource = clsDataStore.Access.FillStatement(l_str_Select)
            cboSearchPCompany.DisplayMember = "pcoName"
            cboSearchPCompany.ValueMember = "pcoID"

            If cboSearchPCompany.Items.Count > 0 Then
                cboSearchPCompany.SelectedIndex = -1
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            l_str_Select = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Fills cboPaymentType with active sysChild entries whose pstID is 23, sorted by name and
    ''' bound by lstID, and leaves the combo without a selection so the user has to choose a mode.
    ''' </summary>
    Private Sub wp_FillComboPayMode()
        ' ************************************************************************************************
        ' Purpose      :   To Fill the Combo Box with the Payment Mode
        ' Parameters   :   NIL
        ' Returns      :   NIL
        ' ************************************************************************************************
        Dim l_str_Select As String

        Try

            l_str_Select = "SELECT lstID,lstName FROM sysChild " & _
                           "WHERE pstID = 23 " & _
                           " AND lstIsActive = " & ClsValueParser.BooleanValue(True) & _
                           " ORDER BY lstName"

            cboPaymentType.DataSource = clsDataStore.Access.FillStatement(l_str_Select)
            cboPaymentType.DisplayMember = "lstName"
            cboPaymentType.ValueMember = "lstID"

            If cboPaymentType.Items.Count > 0 Then
                cboPaymentType.SelectedIndex = -1
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            l_str_Select = Nothing
        End Try
    End Sub

#End Region


End Class
End Namespace
