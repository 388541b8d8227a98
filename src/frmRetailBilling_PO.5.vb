' Builds and fills the purchase-order screen of retail billing: an in-memory order-line table,
' grid styling, customer lookups, loading a saved order by number, the order total, the yearly
' order-number counter and toolbar rights. odt_PODetails is shared state: wp_DataTable creates it,
' wp_RetFromOdrNo loads lines into it, and wp_TotalOrderAmount sums it, so the table must exist
' before either runs. wl_OrderNo links the numbering routines: wp_GetPurchaseOrderNo sets it to
' the next free number and wp_UpdatePurchaseOrder writes it back. The counter routines use
' OAccessTrans and rethrow errors, while the display routines use clsDataStore.Access and show a
' message box instead.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports Infragistics.Win

Namespace Organizer
Partial Public Class frmRetailBilling_PO
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    ''' <summary>
    ''' Recreates odt_PODetails with ten columns in a fixed order, then rebinds the line grid; any
    ''' exception is shown as a message and leaves the table partly built.
    ''' </summary>
    Private Sub wp_DataTable()
        Try
            'ordering products datatable
            odt_PODetails = New DataTable
            ' Columns.Add with no arguments creates a column with a generated name, so each column
            ' is renamed before its type and default are set by name.
            odt_PODetails.Columns.Add.ColumnName = "PODStaticID"
            odt_PODetails.Columns("PODStaticID").DataType = GetType(Long)
            ' The primary key is the local counter and not PodID, so several lines that all still
            ' carry PodID 0 remain distinct rows.
            odt_PODetails.PrimaryKey = New DataColumn() {odt_PODetails.Columns("PODStaticID")}
            ' With seed 1 and the default step of 1, rows get 1, 2, 3 in the order they are added,
            ' including rows loaded from the database.
            odt_PODetails.Columns("PODStaticID").AutoIncrement = True
            odt_PODetails.Columns("PODStaticID").AutoIncrementSeed = 1
            'PRODUCT DATATABLE
            odt_PODetails.Columns.Add.ColumnName = "PodID"
            odt_PODetails.Columns("PodID").DataType = GetType(Long)
            ' Defaults apply to any row that arrives without a value for the column, such as rows
            ' loaded by wp_RetFromOdrNo, whose query returns no IsDeleted column.
            odt_PODetails.Columns("PodID").DefaultValue = 0

            odt_PODetails.Columns.Add.ColumnName = "PohID"
            odt_PODetails.Columns("PohID").DataType = GetType(Long)
            odt_PODetails.Columns("PohID").DefaultValue = 0

            odt_PODetails.Columns.Add.ColumnName = "ProID"
            odt_PODetails.Columns("ProID").DataType = GetType(Long)
            odt_PODetails.Columns("ProID").DefaultValue = 0

            odt_PODetails.Columns.Add.ColumnName = "ProName"
            odt_PODetails.Columns("ProName").DataType = GetType(String)
            odt_PODetails.Columns("ProName").DefaultValue = ""

            odt_PODetails.Columns.Add.ColumnName = "PodQty"
            odt_PODetails.Columns("PodQty").DataType = GetType(Long)
            odt_PODetails.Columns("PodQty").DefaultValue = 0

            odt_PODetails.Columns.Add.ColumnName = "PodRate"
            odt_PODetails.Columns("PodRate").DataType = GetType(Double)
            odt_PODetails.Columns("PodRate").DefaultValue = 0

            odt_PODetails.Columns.Add.ColumnName = "PodAmount"
            odt_PODetails.Columns("PodAmount").DataType = GetType(Double)
            ' The zero default keeps PodAmount numeric for rows added without an amount, because
            ' wp_TotalOrderAmount adds it without a null check.
            odt_PODetails.Columns("PodAmount").DefaultValue = 0

            odt_PODetails.Columns.Add.ColumnName = "PodQtyDelivered"
            odt_PODetails.Columns("PodQtyDelivered").DataType = GetType(Long)
            odt_PODetails.Columns("PodQtyDelivered").DefaultValue = 0

            odt_PODetails.Columns.Add.ColumnName = "IsDeleted"
            odt_PODetails.Columns("IsDeleted").DataType = GetType(Boolean)
            ' IsDeleted marks a line as removed while keeping the row in the table;
            ' wp_TotalOrderAmount skips rows where it is True.
            odt_PODetails.Columns("IsDeleted").DefaultValue = False

            ' Binding happens last, after all ten columns exist, because wp_AddTableStyles
            ' addresses grid columns by position.
            wp_FillGridPODetails()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub
    ''' <summary>
    ''' Styles both grids by column index, so it must run after they are bound and it depends on the
    ''' column order of their data sources.
    ''' </summary>
    Private Sub wp_AddTableStyles()
        Try
            With grdRBPOHeader
                ' In the header grid, index 0 is hidden and indexes 1 to 3 are shown read-only as
                ' order number, date and billing name.
                .Columns(0).Visible = False

                .Columns(1).HeaderText = "Order No."
                .Columns(1).Width = 100
                .Columns(1).Resizable = DataGridViewTriState.True
                .Columns(1).ReadOnly = True
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(2).HeaderText = "Order Date"
                .Columns(2).Width = 150
                .Columns(2).Resizable = DataGridViewTriState.True
                .Columns(2).ReadOnly = True
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(3).HeaderText = "Billing Name"
                .Columns(3).Width = 182
                .Columns(3).Resizable = DataGridViewTriState.True
                .Columns(3).ReadOnly = True
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            End With

            'GRDPRODUCT
            With grdRBPODetails
                ' If this grid is bound to odt_PODetails, indexes 0 to 3 are the internal ID
                ' columns and 4 to 7 are ProName, PodQty, PodRate and PodAmount, so adding or
                ' moving a column in wp_DataTable shifts what each index styles.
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

                ' Indexes 8 and 9 (delivered quantity and the IsDeleted flag in table order) stay
                ' in the data but are not displayed.
                .Columns(8).Visible = False
                .Columns(9).Visible = False

            End With


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Loads the name and address of the customer in wl_CusID into the billing boxes, then copies
    ''' them into the delivery boxes.
    ''' </summary>
    Private Sub wp_RetrieveCusAdd()
        Dim lsSQL As String
        Dim ldt_CustomerDetails As New DataTable
        Try
            ' wl_CusID is concatenated into the SQL as a number, so it must hold a valid customer
            ' ID before the call.
            lsSQL = "SELECT cusName, cusAddress FROM Customer WHERE cusID = " & wl_CusID
            clsDataStore.Access.FillStatement(lsSQL, ldt_CustomerDetails)
            ' When no customer row matches, the billing boxes keep their previous text, and that
            ' text is still copied to delivery below.
            If ldt_CustomerDetails.Rows.Count > 0 Then
                If ldt_CustomerDetails.Rows(0).IsNull("cusName") Then
                    txtBillingName.Text = ""
                Else
                    txtBillingName.Text = ldt_CustomerDetails.Rows(0)("cusName")
                End If

                If ldt_CustomerDetails.Rows(0).IsNull("cusAddress") Then
                    txtBillingAddress.Text = ""
                Else
                    txtBillingAddress.Text = ldt_CustomerDetails.Rows(0)("cusAddress")
                End If
            End If
            ' The delivery fields start as a copy of the billing fields; the user can then edit
            ' them separately.
            txtDeliveryName.Text = txtBillingName.Text
            txtDeliveryAddress.Text = txtBillingAddress.Text

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            lsSQL = Nothing
            ldt_CustomerDetails = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Binds cboCustomer to all active customers ordered by name and leaves no item selected.
    ''' </summary>
    Private Sub wp_FillComboCus()
        Dim lsSQL As String
        Try
            ' ClsValueParser.BooleanValue supplies the literal for True in the form the database
            ' query expects.
            lsSQL = " SELECT cusID,CusName FROM Customer Where cusIsActive = " & ClsValueParser.BooleanValue(True) & " ORDER BY CusName"

            cboCustomer.DataSource = clsDataStore.Access.FillStatement(lsSQL)
            cboCustomer.DisplayMember = "CusName"
            cboCustomer.ValueMember = "cusID"
            ' SelectedIndex -1 stops the first customer from being chosen automatically once the
            ' list is bound.
            If cboCustomer.Items.Count > 0 Then cboCustomer.SelectedIndex = -1 Else Exit Sub

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            lsSQL = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Filters active customers by a substring of the text typed in Cbo; the filtered result is
    ''' always bound to cboCustomer, whichever combo is passed.
    ''' </summary>
    Private Sub wp_FillCboSearch(ByVal Cbo As ComboBox)
        Dim lsSQL As String
        Try
            ' Doubling single quotes keeps a typed name that contains an apostrophe inside the
            ' string literal, and the surrounding % signs match the text anywhere in cusName.
            lsSQL = "SELECT cusID, cusName FROM Customer WHERE cusName like '%" & Cbo.Text.Replace("'", "''") & "%'" & " And  CusIsActive = " & ClsValueParser.BooleanValue(True) & " ORDER BY cusName"

            ' Rebinding replaces the whole item list, so any earlier selection is lost.
            cboCustomer.DataSource = clsDataStore.Access.FillStatement(lsSQL)
            cboCustomer.DisplayMember = "CusName"
            cboCustomer.ValueMember = "cusID"
            If cboCustomer.Items.Count > 0 Then cboCustomer.SelectedIndex = -1 Else Exit Sub

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally

            lsSQL = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Sums PodAmount over lines not marked deleted and shows the result rounded to two decimals.
    ''' </summary>
    Private Sub wp_TotalOrderAmount()
        Dim ld_TotalAmount As Double
        Try
            Dim ldr_PODetails As DataRow
            For Each ldr_PODetails In odt_PODetails.Rows
                ' Rows flagged as deleted are left out; for example, lines of 100.25 and 50.5 plus
                ' a deleted line of 30 give 150.75.
                If ldr_PODetails("IsDeleted") = "False" Then ld_TotalAmount = ldr_PODetails("PodAmount") + ld_TotalAmount
            Next
            ' Math.Round without a mode rounds midpoints to the even digit, so a midpoint such as
            ' 2.125 becomes 2.12, not 2.13.
            txtTotalAmount.Text = Math.Round(ld_TotalAmount, 2)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub
    ''' <summary>
    ''' Sets wl_OrderNo to the next order number for the current department and year, creating the
    ''' counter row first if it is absent.
    ''' </summary>
    Private Sub wp_GetPurchaseOrderNo()
        Dim lsSQL As String
        Try
            ' A result of 0 from the check means no LastNo row exists for this type, department
            ' and year, so one is inserted with a last number of 0.
            If wf_CheckPurchaseOrderNo() = 0 Then wp_InitPurchaseOrderNo()

            ' The counter row is keyed by type 12, YearID and depID, so each department gets its
            ' own sequence for each year.
            lsSQL = "SELECT lnoLastNumber FROM LastNo WHERE lnoType_lstID = " & 12 & " AND YearID = " & ObjectForm.comm_lw_YearID & " AND depID = " & ObjectForm.comm_lw_depID
            wl_OrderNo = OAccessTrans.GetSingleValue(lsSQL)

            ' The number is only reserved in memory here; the stored counter stays the same until
            ' wp_UpdatePurchaseOrder writes it, e.g. a stored 41 gives wl_OrderNo 42.
            wl_OrderNo += 1

        Catch ex As Exception
            ' Errors propagate to the caller instead of being shown here, unlike the display
            ' routines in this form.
            Throw ex
        Finally
            lsSQL = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Returns the lnoID of the counter row for this type, department and year;
    ''' wp_GetPurchaseOrderNo treats 0 as missing.
    ''' </summary>
    Private Function wf_CheckPurchaseOrderNo() As Long
        Dim lsSQL As String
        Try
            lsSQL = "SELECT lnoID FROM LastNo WHERE lnoType_lstID = " & 12 & " AND depID = " & ObjectForm.comm_lw_depID & " AND YearID = " & ObjectForm.comm_lw_YearID
            wf_CheckPurchaseOrderNo = OAccessTrans.GetSingleValue(lsSQL)
            Exit Function

        Catch ex As Exception
            Throw ex
        Finally
            lsSQL = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Inserts a fresh counter row starting at 0, so the first order of a department and year gets
    ''' number 1.
    ''' </summary>
    Private Sub wp_InitPurchaseOrderNo()
        Dim lsSQL As String
        Try
            lsSQL = "INSERT INTO LastNo(depID,lnoType_lstID,lnoLastNumber,lnoDescription,YearID) " & _
                    "VALUES(" & ObjectForm.comm_lw_depID & ", " & 12 & ", 0,'Retail Billing - Purchase Order'," & ObjectForm.comm_lw_YearID & ")"
            OAccessTrans.InsertStatement(lsSQL)

        Catch ex As Exception
            Throw ex
        Finally
            lsSQL = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Stores wl_OrderNo as the last used number in the same counter row, so it must follow
    ''' wp_GetPurchaseOrderNo; e.g. after 42 is reserved, the next call reads 42 and yields 43.
    ''' </summary>
    Private Sub wp_UpdatePurchaseOrder()
        Dim lsSQL As String
        Try
            lsSQL = "UPDATE LastNo set lnoLastNumber = " & wl_OrderNo & " WHERE lnoType_lstID = " & 12 & "  and YearID = " & ObjectForm.comm_lw_YearID & " AND depID = " & ObjectForm.comm_lw_depID
            OAccessTrans.UpdateStatement(lsSQL)
        Catch ex As Exception
            Throw ex
        Finally
            lsSQL = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Counts active dcHeader rows that reference the loaded order; a nonzero result means such
    ''' documents exist for wl_PohID.
    ''' </summary>
    Private Function wf_CheckLBDC() As Long
        Dim lsSQL As String
        Try
            ' Rows with a cancelled date are not counted, so cancelled documents do not count
            ' against the order.
            lsSQL = "SELECT count(dchID) FROM dcHeader WHERE dchCancelledDate IS NULL AND pohID = " & wl_PohID

            ' If the query fails, the message is shown and the function returns its default of 0.
            wf_CheckLBDC = clsDataStore.Access.GetSingleValue(lsSQL)
            Exit Function

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            lsSQL = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Loads the order whose number is in wl_OrderNo for the current department and year: header
    ''' fields into the form controls, then its lines into odt_PODetails and the grid, then the
    ''' total.
    ''' </summary>
    Private Sub wp_RetFromOdrNo()
        Dim lsSQL As String
        Dim ldt_DocDetails As New DataTable
        Try

            ' The form is cleared first so that fields from a previously shown order do not remain
            ' when the new one has null or missing values.
            wp_Clear()

            ' Only orders with pohBillingType_lstID 7 are matched, and the LEFT JOIN keeps an
            ' order even when it has no matching customer, in which case cusName is null.
            lsSQL = "SELECT poHeader.pohID, Customer.cusName, poHeader.pohNumber, poHeader.pohDate, poHeader.pohPaymentType_lstID, poHeader.pohPaymentNo, poHeader.pohPaymentDate, poHeader.pohAmount, poHeader.pohBank, poHeader.pohBillingName, poHeader.pohBillingAddress, poHeader.pohDeliveryName, poHeader.pohDeliveryAddress, poHeader.pohRemarks, poHeader.pohCustomerOrderNo, poHeader.pohCancelledDate, poHeader.pohCancelledReason, poHeader.pohOrderSeries " & _
            "FROM poHeader LEFT JOIN Customer ON poHeader.cusID = Customer.cusID " & _
            "WHERE pohBillingType_lstID = 7 " & _
            " AND depID = " & ObjectForm.comm_lw_depID & _
            " AND YearID = " & ObjectForm.comm_lw_YearID & _
            " AND  pohNumber = " & wl_OrderNo
            clsDataStore.Access.FillStatement(lsSQL, ldt_DocDetails)

            ' When no header row matches, every header control keeps the state set by wp_Clear.
            If ldt_DocDetails.Rows.Count > 0 Then

                '################################################
                'Fill Header
                '################################################
                If ldt_DocDetails.Rows(0).IsNull("pohID") Then
                    wl_PohID = 0
                Else
                    wl_PohID = ldt_DocDetails.Rows(0)("pohID")
                End If

                ' The customer is shown through Text rather than SelectedValue, so the combo
                ' displays the stored name even if that customer is no longer in its list.
                If ldt_DocDetails.Rows(0).IsNull("cusName") Then
                    cboCustomer.Text = ""
                Else
                    cboCustomer.Text = ldt_DocDetails.Rows(0)("cusName")
                End If

                If ldt_DocDetails.Rows(0).IsNull("pohNumber") Then
                    txtRBPONo.Text = ""
                Else
                    txtRBPONo.Text = ldt_DocDetails.Rows(0)("pohNumber")
                End If

                If ldt_DocDetails.Rows(0).IsNull("pohPaymentNo") Then
                    txtChequeNo.Text = ""
                Else
                    txtChequeNo.Text = ldt_DocDetails.Rows(0)("pohPaymentNo")
                End If

                ' A null date becomes today, because the date picker cannot hold an empty value.
                If ldt_DocDetails.Rows(0).IsNull("pohDate") Then
                    dtpRBPODate.Value = Today
                Else
                    dtpRBPODate.Value = ldt_DocDetails.Rows(0)("pohDate")
                End If

                ' A null payment type becomes SelectedValue 0.
                If ldt_DocDetails.Rows(0).IsNull("pohPaymentType_lstID") Then
                    cboPaymentType.SelectedValue = 0
                Else
                    cboPaymentType.SelectedValue = ldt_DocDetails.Rows(0)("pohPaymentType_lstID")
                End If

                If ldt_DocDetails.Rows(0).IsNull("pohPaymentType_lstID") Then
                    cboPaymentType.SelectedValue = 0
                Else
                    cboPaymentType.SelectedValue = ldt_DocDetails.Rows(0)("pohPaymentType_lstID")
                End If


                If ldt_DocDetails.Rows(0).IsNull("pohPaymentNo") Then
                    txtChequeNo.Text = ""
                Else
                    txtChequeNo.Text = ldt_DocDetails.Rows(0)("pohPaymentNo")
                End If

                ' A null payment date leaves the picker unchecked, so the date shown is only a
                ' placeholder.
                If ldt_DocDetails.Rows(0).IsNull("pohPaymentDate") Then
                    dtpPaymentDate.Value = Today
                    dtpPaymentDate.Checked = False
                Else
                    dtpPaymentDate.Value = ldt_DocDetails.Rows(0)("pohPaymentDate")
                    dtpPaymentDate.Checked = True
                End If

                ' A null amount is shown as 0, not as an empty box.
                If ldt_DocDetails.Rows(0).IsNull("pohAmount") Then
                    txtAmount.Text = 0
                Else
                    txtAmount.Text = ldt_DocDetails.Rows(0)("pohAmount")
                End If

                If ldt_DocDetails.Rows(0).IsNull("pohBank") Then
                    txtBankName.Text = ""
                Else
                    txtBankName.Text = ldt_DocDetails.Rows(0)("pohBank")
                End If

                If ldt_DocDetails.Rows(0).IsNull("pohBillingName") Then
                    txtBillingName.Text = ""
                Else
                    txtBillingName.Text = ldt_DocDetails.Rows(0)("pohBillingName")
                End If

                If ldt_DocDetails.Rows(0).IsNull("pohBillingAddress") Then
                    txtBillingAddress.Text = ""
                Else
                    txtBillingAddress.Text = ldt_DocDetails.Rows(0)("pohBillingAddress")
                End If

                If ldt_DocDetails.Rows(0).IsNull("pohDeliveryName") Then
                    txtDeliveryName.Text = ""
                Else
                    txtDeliveryName.Text = ldt_DocDetails.Rows(0)("pohDeliveryName")
                End If

                If ldt_DocDetails.Rows(0).IsNull("pohDeliveryAddress") Then
                    txtDeliveryAddress.Text = ""
                Else
                    txtDeliveryAddress.Text = ldt_DocDetails.Rows(0)("pohDeliveryAddress")
                End If

                If ldt_DocDetails.Rows(0).IsNull("pohRemarks") Then
                    txtRemarks.Text = ""
                Else
                    txtRemarks.Text = ldt_DocDetails.Rows(0)("pohRemarks")
                End If

                If ldt_DocDetails.Rows(0).IsNull("pohCustomerOrderNo") Then
                    txtCustomerOrderNo.Text = ""
                Else
                    txtCustomerOrderNo.Text = ldt_DocDetails.Rows(0)("pohCustomerOrderNo")
                End If

                If ldt_DocDetails.Rows(0).IsNull("pohOrderSeries") Then
                    txtPOSeries.Text = ""
                Else
                    txtPOSeries.Text = ldt_DocDetails.Rows(0)("pohOrderSeries")
                End If

                ' The cancellation labels are shown only for orders that have a cancelled date,
                ' and they are hidden again for orders that do not.
                If ldt_DocDetails.Rows(0).IsNull("pohCancelledDate") Then
                    lblCancelRemarks.Visible = False
                    lblCancelTitle.Visible = False
                Else
                    lblCancelRemarks.Visible = True
                    lblCancelTitle.Visible = True

                    ' The label shows the date and reason on separate lines, with the reason text
                    ' starting below its caption.
                    lblCancelRemarks.Text = "Cancelled Date: " & ldt_DocDetails.Rows(0)("pohCancelledDate") & vbNewLine & "Cancelled Reason: " & vbNewLine & ldt_DocDetails.Rows(0)("pohCancelledReason")

                End If
            End If
            ' The customer combo is locked once an order is loaded, whether or not a header row
            ' was found.
            cboCustomer.Enabled = False
            '################################################
            'Fill Order Details
            '################################################
            lsSQL = "SELECT poDetail.podID, poDetail.pohID, poDetail.proId, Product.proName, poDetail.podQty, poDetail.podRate, poDetail.podAmount, poDetail.podQtyDelivered " & _
            " FROM poDetail LEFT JOIN Product ON poDetail.proId = Product.proID " & _
            " WHERE poDetail.pohID = " & wl_PohID
            ' Lines are loaded by wl_PohID; query columns are matched to table columns by name,
            ' and columns the query does not return, such as IsDeleted, get their defaults.
            clsDataStore.Access.FillStatement(lsSQL, odt_PODetails)

            ' An order that was not found is detected by wl_PohID being 0; the user is told, and
            ' the form and grid are reset.
            If wl_PohID = 0 Then
                MsgBox("Order No. does not exists !", MsgBoxStyle.Exclamation, "Invalid Order No.")
                wp_Clear()
                wp_FillGridPODetails()
                Exit Sub
            End If

            ' The grid is refreshed before the total so that both reflect the lines just loaded.
            wp_FillGridPODetails()
            wp_TotalOrderAmount()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Sets toolbar buttons from the rights of module 17; with log_ProfileID -1 nothing is changed.
    ''' </summary>
    Private Sub wp_CheckRightsOnLoad()
        Try
            If log_ProfileID <> -1 Then
                ' The wb_Add, wb_Edit, wb_Print, wb_Delete and wb_Cancel flags tested below are
                ' the fields passed to this call.
                Call wf_CheckModuleRights(17, wb_Add, wb_Edit, wb_Print, wb_Delete, wb_Cancel)

                If wb_Add = False Then
                    tsRBPO.Items(0).Enabled = False
                    tsRBPO.Items(2).Enabled = False
                ElseIf wb_Add = True Then
                    tsRBPO.Items(0).Enabled = True
                    tsRBPO.Items(2).Enabled = True
                End If

                ' After this block, item 2 is enabled only when wb_Add is true, whatever wb_Edit
                ' is.
                If (wb_Edit = False And wb_Add = False) Then
                    tsRBPO.Items(2).Enabled = False
                ElseIf (wb_Edit = True And wb_Add = True) Then
                    tsRBPO.Items(2).Enabled = True
                End If

                If wb_Add = True And wb_Print = True Then
                    tsRBPO.Items(6).Enabled = True
                    tsRBPO.Items(4).Enabled = True
                Else
                    tsRBPO.Items(6).Enabled = False
                    tsRBPO.Items(4).Enabled = False
                End If

                ' This block overrides the previous one for item 4, so item 4 ends up enabled only
                ' when both edit and print rights are granted; e.g. add and print rights without
                ' edit enable items 0, 2 and 6 but not 4.
                If wb_Edit = True And wb_Print = True Then
                    tsRBPO.Items(4).Enabled = True
                Else
                    tsRBPO.Items(4).Enabled = False
                End If

                ' Item 8 follows the delete right directly.
                If wb_Delete = False Then
                    tsRBPO.Items(8).Enabled = False
                Else : tsRBPO.Items(8).Enabled = True
                End If

                ' The cancel button tsbrbcancelpo follows the cancel right directly.
                If wb_Cancel = True Then
                    tsbrbcancelpo.Enabled = True
                ElseIf wb_Cancel = False Then
                    tsbrbcancelpo.Enabled = False
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Resets toolbar rights when a saved order is selected in the grid: item 2 follows the edit
    ''' right.
    ''' </summary>
    Private Sub wp_CheckRightsOnGridClick()
        Try
            If log_ProfileID <> -1 Then
                If wb_Edit = True Then
                    tsRBPO.Items(2).Enabled = True
                ElseIf wb_Edit = False Then
                    tsRBPO.Items(2).Enabled = False
                End If

                If wb_Add = True And wb_Print = True Then
                    tsRBPO.Items(6).Enabled = True
                    tsRBPO.Items(4).Enabled = True
                Else
                    tsRBPO.Items(6).Enabled = False
                    tsRBPO.Items(4).Enabled = False
                End If

                ' This block overrides the one above, so items 4 and 6 are enabled only with both
                ' edit and print rights; e.g. add and print rights without edit disable both.
                If wb_Edit = True And wb_Print = True Then
                    tsRBPO.Items(6).Enabled = True
                    tsRBPO.Items(4).Enabled = True
                Else
                    tsRBPO.Items(6).Enabled = False
                    tsRBPO.Items(4).Enabled = False
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Adjusts toolbar rights for a new order; item 4 is not changed here.
    ''' </summary>
    Private Sub wp_CheckRightsOnNew()
        Try
            If log_ProfileID <> -1 Then
                If wb_Edit = True Then
                    tsRBPO.Items(2).Enabled = True
                ElseIf wb_Edit = False And wb_Add = True Then
                    tsRBPO.Items(2).Enabled = True
                End If
                ' Without both add and print rights, items 6 and 2 are disabled, so item 2 ends up
                ' enabled only when both rights are granted, even if edit alone enabled it above.
                If wb_Add = True And wb_Print = True Then
                    tsRBPO.Items(6).Enabled = True
                Else
                    tsRBPO.Items(6).Enabled = False
                    tsRBPO.Items(2).Enabled = False
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

End Class
End Namespace
