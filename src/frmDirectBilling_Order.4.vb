' Runs the working procedures behind the direct-billing order form: it lays out the order and
' detail grids, fills the customer, parent-company and payment-mode combos, and loads a stored
' order into the form's controls by its number. Order numbers come from a per-department, per-year
' counter row in LastNo. wp_GetOrderNo creates that row when it is missing, reads it and adds one.
' wp_UpdateOdrNo must then write the new value back, or the next call hands out the same number.
' The detail table odt_OrderDetails is shared: wp_RetFromOrdNo fills it and wp_TotalOrderAmount
' sums it. Toolbar items are enabled or disabled from the module rights of the logged-in profile.
Namespace Organizer
Partial Public Class frmDirectBilling_Order
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region "DataSpace"
#End Region

#Region "Directives"
#End Region

#Region "Procedure"

    ''' <summary>
    ''' Styles both grids by column position, not by name, so it must run after each grid is bound
    ''' and the column order must match the SELECTs that feed them. grdDBOrder needs at least 5
    ''' columns and grdOrderDetails at least 10. If a grid has fewer, the index error is shown in a
    ''' message box and the remaining styling is skipped.
    ''' </summary>
    Private Sub wp_AddTableStyles()
        Try
            With grdDBOrder
                .Columns(0).Visible = False
                'Order No.
                .Columns(1).HeaderText = "Order No."
                .Columns(1).Width = 85
                .Columns(1).Resizable = DataGridViewTriState.True
                .Columns(1).ReadOnly = True
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                'Billing Name
                .Columns(2).HeaderText = "Billing Name"
                .Columns(2).Width = 160
                .Columns(2).Resizable = DataGridViewTriState.True
                .Columns(2).ReadOnly = True
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                'Order Date
                .Columns(3).HeaderText = "Order Date"
                .Columns(3).Width = 99
                .Columns(3).Resizable = DataGridViewTriState.True
                .Columns(3).ReadOnly = True
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                'Billed Amount
                .Columns(4).HeaderText = "Billed Amount"
                .Columns(4).Width = 95
                .Columns(4).Resizable = DataGridViewTriState.True
                .Columns(4).ReadOnly = True
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            End With

            'Table Style for Order Details
            With grdOrderDetails
                ' The first four detail columns hold key values (ordID, orhID and similar) that
                ' are kept in the data but not shown to the user.
                .Columns(0).Visible = False
                .Columns(1).Visible = False
                .Columns(2).Visible = False
                .Columns(3).Visible = False
                'Product
                .Columns(4).HeaderText = "Product"
                .Columns(4).Width = 120
                .Columns(4).Resizable = DataGridViewTriState.True
                .Columns(4).ReadOnly = True
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                'Qty
                .Columns(5).HeaderText = "Quantity"
                .Columns(5).Width = 89
                .Columns(5).Resizable = DataGridViewTriState.True
                .Columns(5).ReadOnly = True
                .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                'Rate
                .Columns(6).HeaderText = "Rate"
                .Columns(6).Width = 110
                .Columns(6).Resizable = DataGridViewTriState.True
                .Columns(6).ReadOnly = True
                .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                'Amount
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
    ''' Sums ordAmount over the detail rows that are not flagged deleted and shows the result
    ''' rounded to 2 places. For example, amounts 12.5 and 7.25 plus a deleted row of 3 give 19.75.
    ''' If an error occurs, the textbox keeps its previous value.
    ''' </summary>
    Private Sub wp_TotalOrderAmount()
        Try
            Dim dbl_TotalAmt As Double
            For Each row As DataRow In odt_OrderDetails.Rows
                ' IsDeleted is compared with the string "False", so the test depends on late-bound
                ' conversion. A DBNull in IsDeleted makes the comparison throw, which drops the
                ' whole total into the Catch block.
                If row.Item("IsDeleted") = "False" Then
                    dbl_TotalAmt = row.Item("ordAmount") + dbl_TotalAmt
                End If
            Next
            txtTotalAmount.Text = Math.Round(dbl_TotalAmt, 2)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Looks up the name and address of the customer in wl_CusID and uses them to prefill both the
    ''' billing and the delivery fields. wl_CusID is concatenated as a number, so it must be set
    ''' before this call.
    ''' </summary>
    Private Sub wp_RetrieveCusAdd()
        Dim lsStr As String
        Dim ltab As New DataTable
        Try
            Try
                lsStr = "SELECT cusName, cusAddress " & _
                        "FROM Customer " & _
                        "WHERE cusID = " & wl_CusID
                clsDataStore.Access.FillStatement(lsStr, ltab)

                ' When no customer row matches, the billing boxes keep whatever they held. The
                ' delivery copy below still runs, so it repeats those old values.
                If ltab.Rows.Count > 0 Then
                    If ltab.Rows(0).IsNull("cusName") Then
                        txtBillingName.Text = ""
                    Else
                        txtBillingName.Text = ltab.Rows(0).Item("cusName")
                    End If
                    If ltab.Rows(0).IsNull("cusAddress") Then
                        txtBillingAddress.Text = ""
                    Else
                        txtBillingAddress.Text = ltab.Rows(0).Item("cusAddress")
                    End If
                End If

                ' The delivery fields are copied from the billing fields on every call, which
                ' overwrites any delivery details typed earlier.
                txtDeliveryName.Text = txtBillingName.Text
                txtDeliveryAddress.Text = txtBillingAddress.Text
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
            End Try
        Finally
            lsStr = Nothing
            ltab = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Filters active customers whose name contains the text typed in Cbo. Single quotes are
    ''' doubled so a name such as O'Neil stays inside the SQL literal. The result is always bound to
    ''' cboCustomer, whichever combo is passed in.
    ''' </summary>
    Private Sub wp_FillCboSearch(ByVal Cbo As ComboBox)
        Dim lstr_SQLStatement As String
        Try
            lstr_SQLStatement = "SELECT cusID, cusName FROM Customer WHERE cusName like '%" & Cbo.Text.Replace("'", "''") & "%'" & _
                               " AND CusIsActive = " & ClsValueParser.BooleanValue(True) & _
                               " ORDER BY cusName"
            cboCustomer.DataSource = clsDataStore.Access.FillStatement(lstr_SQLStatement)
            cboCustomer.DisplayMember = "CusName"
            cboCustomer.ValueMember = "cusID"

            ' Binding a non-empty list selects its first item automatically. Setting the index to
            ' -1 leaves the combo with nothing chosen until the user picks a customer.
            If cboCustomer.Items.Count > 0 Then
                cboCustomer.SelectedIndex = -1
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            lstr_SQLStatement = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Binds active parent companies, sorted by name, to cboParentCompany, showing pcoName and
    ''' storing pcoID. The selection is cleared the same way as in the customer combo.
    ''' </summary>
    Private Sub wp_FillComboPC()
        Dim lstr_SQLStatement As String
        Try
            lstr_SQLStatement = "SELECT pcoID,pcoName FROM ParentCompany Where pcoIsActive = " & ClsValueParser.BooleanValue(True) & " ORDER BY pcoName"
            cboParentCompany.DataSource = clsDataStore.Access.FillStatement(lstr_SQLStatement)
            cboParentCompany.DisplayMember = "pcoName"
            cboParentCompany.ValueMember = "pcoID"

            If cboParentCompany.Items.Count > 0 Then
                cboParentCompany.SelectedIndex = -1
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            lstr_SQLStatement = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Lists every active customer for the entry combo. Unlike wp_FillCboSearch, no text filter is
    ''' applied.
    ''' </summary>
    Private Sub wp_FillComboCus()
        Dim lstr_SQLStatement As String
        Try
            lstr_SQLStatement = " SELECT cusID,CusName FROM Customer Where CusIsActive = " & ClsValueParser.BooleanValue(True) & " ORDER BY CusName"
            cboCustomer.DataSource = clsDataStore.Access.FillStatement(lstr_SQLStatement)
            cboCustomer.DisplayMember = "CusName"
            cboCustomer.ValueMember = "cusID"

            If cboCustomer.Items.Count > 0 Then
                cboCustomer.SelectedIndex = -1
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            lstr_SQLStatement = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same query as wp_FillComboCusSearch's sibling wp_FillComboCus, but binds the result
    ''' to the separate search combo, so the two lists can be filtered or selected independently.
    ''' </summary>
    Private Sub wp_FillComboCusSearch()
        Dim lstr_SQLStatement As String
        Try
            lstr_SQLStatement = " SELECT cusID,CusName FROM Customer Where CusIsActive = " & ClsValueParser.BooleanValue(True) & " ORDER BY CusName"
            cboSearchCus.DataSource = clsDataStore.Access.FillStatement(lstr_SQLStatement)
            cboSearchCus.DisplayMember = "CusName"
            cboSearchCus.ValueMember = "cusID"

            If cboSearchCus.Items.Count > 0 Then
                cboSearchCus.SelectedIndex = -1
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            lstr_SQLStatement = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Payment modes are the active sysChild rows under the parent list id shown in the query.
    ''' lstID becomes the combo value that wp_RetFromOrdNo later matches against
    ''' orhPaymentType_lstID.
    ''' </summary>
    Private Sub wp_FillComboPayMode()
        Dim lstr_SQLStatement As String
        Try
            lstr_SQLStatement = "SELECT lstID,lstName FROM sysChild WHERE pstID = 23 AND lstIsActive = " & ClsValueParser.BooleanValue(True) & " ORDER BY lstName"
            cboPaymentType.DataSource = clsDataStore.Access.FillStatement(lstr_SQLStatement)
            cboPaymentType.DisplayMember = "lstName"
            cboPaymentType.ValueMember = "lstID"
            If cboPaymentType.Items.Count > 0 Then
                cboPaymentType.SelectedIndex = -1
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            lstr_SQLStatement = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Puts the next order number into wl_OrderNo without saving it. For example, a stored last
    ''' number of 41 yields 42, and the counter stays at 41 until wp_UpdateOdrNo runs. Errors are
    ''' rethrown, so the caller decides how to react.
    ''' </summary>
    Private Sub wp_GetOrderNo()
        Dim lstr_SQLStatement As String
        Try
            Try
                'Check if the Last No. exists, if not then initialise record
                If wf_CheckOrderNo() = 0 Then
                    wp_InitOrderNo()
                End If

                'Add 1 to the Order No.
                lstr_SQLStatement = "SELECT lnoLastNumber FROM LastNo " & _
                                    " WHERE lnoType_lstID = " & 2 & _
                                    "  AND YearID = " & ObjectForm.comm_lw_YearID & " AND depID = " & ObjectForm.comm_lw_depID & ""
                ' Reads through oAccessTrans, the same object that wp_InitOrderNo and
                ' wp_UpdateOdrNo use to write the counter.
                wl_OrderNo = oAccessTrans.GetSingleValue(lstr_SQLStatement)
                wl_OrderNo = wl_OrderNo + 1
            Catch ex As Exception
                Throw ex
            End Try
        Finally
            lstr_SQLStatement = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Returns the number of counter rows for this department and year. Errors are only shown,
    ''' which leaves the result at 0.
    ''' </summary>
    Private Function wf_CheckOrderNo() As Long
        Dim lstr_SQLStatement As String
        Try
            Try
                lstr_SQLStatement = "SELECT COUNT(*) FROM LastNo WHERE lnoType_lstID = " & 2 & " AND depID = " & ObjectForm.comm_lw_depID & " AND YearID = " & ObjectForm.comm_lw_YearID & ""
                ' The count of matching counter rows is converted to Long. A count of 0 is what
                ' tells wp_GetOrderNo to create the row.
                wf_CheckOrderNo = oAccessTrans.GetSingleValue(lstr_SQLStatement)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
            End Try
        Finally
            lstr_SQLStatement = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Creates the counter row with a last number of 0, so the first order of a department and year
    ''' gets number 1. Failures are only shown, so wp_GetOrderNo goes on to read the counter anyway.
    ''' </summary>
    Private Sub wp_InitOrderNo()
        Dim lstr_SQLStatement As String
        Try
            Try
                lstr_SQLStatement = "INSERT INTO LastNo(depID,lnoType_lstID,lnoLastNumber,lnoDescription,YearID) VALUES(" & _
                                    ObjectForm.comm_lw_depID & ", " & 2 & ",0,'Direct Billing - Order Form'," & ObjectForm.comm_lw_YearID & ")"
                oAccessTrans.InsertStatement(lstr_SQLStatement)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
            End Try
        Finally
            lstr_SQLStatement = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Stores wl_OrderNo as the new last number for this department and year. It must run after
    ''' wp_GetOrderNo, using the number actually saved with the order. Errors are rethrown to the
    ''' caller.
    ''' </summary>
    Private Sub wp_UpdateOdrNo()
        Dim lstr_SQLStatement As String
        Try
            Try
                lstr_SQLStatement = "UPDATE LastNo set lnoLastNumber = " & wl_OrderNo & _
                                        " WHERE lnoType_lstID = " & 2 & _
                                        " AND YearID = " & ObjectForm.comm_lw_YearID & _
                                        " AND depID = " & ObjectForm.comm_lw_depID & ""
                oAccessTrans.UpdateStatement(lstr_SQLStatement)
            Catch ex As Exception
                Throw ex
            End Try
        Finally
            lstr_SQLStatement = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Loads the order whose number is in wl_OrderNo, limited to billing type 1 and the current
    ''' department and year. It fills every header control, substituting a default wherever a column
    ''' is null. It then loads the order's lines into odt_OrderDetails using the header id found in
    ''' wl_OrhID.
    ''' </summary>
    Private Sub wp_RetFromOrdNo()
        Dim lstr_SQLStatement As String
        Dim oDataTable As New DataTable
        Try
            ' The form is cleared first, so fields that the header query does not fill keep their
            ' cleared values.
            wp_Clear()

            lstr_SQLStatement = " SELECT OrderHeader.orhID, OrderHeader.orhNumber, OrderHeader.orhDate, OrderHeader.pcoID, OrderHeader.orhPaymentType_lstID, " & _
                                "Customer.cusName, OrderHeader.orhPaymentDate, OrderHeader.orhAmount, OrderHeader.orhBank, OrderHeader.orhPaymentNo, " & _
                                "OrderHeader.orhBillingName, OrderHeader.orhBillingAddress, OrderHeader.orhDeliveryName, OrderHeader.orhDeliveryAddress, " & _
                                "OrderHeader.orhAmountBilled, OrderHeader.orhRemarks, OrderHeader.orhCompanyOrderNo, Orderheader.orhCancelledDate, " & _
                                "OrderHeader.orhCancelledReason " & _
                                "FROM OrderHeader LEFT JOIN Customer ON OrderHeader.cusId = Customer.cusID " & _
                                "WHERE OrderHeader.orhBillingType_lstID=1 AND depID = " & ObjectForm.comm_lw_depID & " AND YearID = " & ObjectForm.comm_lw_YearID & _
                                "  AND orhNumber = " & wl_OrderNo
            clsDataStore.Access.FillStatement(lstr_SQLStatement, oDataTable)

            ' When no header row matches, wl_OrhID keeps the value it had after wp_Clear. The
            ' detail query and the not-found test below then use that value.
            If oDataTable.Rows.Count > 0 Then
                If oDataTable.Rows(0).IsNull("orhID") Then
                    wl_OrhID = 0
                Else
                    wl_OrhID = oDataTable.Rows(0).Item("orhID")
                End If

                If oDataTable.Rows(0).IsNull("orhNumber") Then
                    txtOrderNo.Text = "<<NEW>>"
                Else
                    txtOrderNo.Text = oDataTable.Rows(0).Item("orhNumber")
                End If

                If oDataTable.Rows(0).IsNull("orhDate") Then
                    dtpOrderDate.Value = Today
                Else
                    dtpOrderDate.Value = oDataTable.Rows(0).Item("orhDate")
                End If

                If oDataTable.Rows(0).IsNull("pcoID") Then
                    cboParentCompany.SelectedValue = 0
                Else
                    cboParentCompany.SelectedValue = oDataTable.Rows(0).Item("pcoID")
                End If

                If oDataTable.Rows(0).IsNull("cusName") Then
                    cboCustomer.Text = ""
                Else
                    cboCustomer.Text = oDataTable.Rows(0).Item("cusName")
                End If

                If oDataTable.Rows(0).IsNull("orhPaymentType_lstID") Then
                    cboPaymentType.SelectedValue = 0
                Else
                    cboPaymentType.SelectedValue = oDataTable.Rows(0).Item("orhPaymentType_lstID")
                End If

                ' A null payment date unticks the picker, which separates "no payment date" from a
                ' real date of today.
                If oDataTable.Rows(0).IsNull("orhPaymentDate") Then
                    dtpPaymentDate.Value = Today
                    dtpPaymentDate.Checked = False
                Else
                    dtpPaymentDate.Value = oDataTable.Rows(0).Item("orhPaymentDate")
                    dtpPaymentDate.Checked = True
                End If

                If oDataTable.Rows(0).IsNull("orhBank") Then
                    txtBankName.Text = ""
                Else
                    txtBankName.Text = oDataTable.Rows(0).Item("orhBank")
                End If

                If oDataTable.Rows(0).IsNull("orhPaymentNo") Then
                    ' Null cheque numbers and amounts are shown as 0, not as blank.
                    txtChequeNo.Text = 0
                Else
                    txtChequeNo.Text = oDataTable.Rows(0).Item("orhPaymentNo")
                End If

                If oDataTable.Rows(0).IsNull("orhRemarks") Then
                    txtRemarks.Text = ""
                Else
                    txtRemarks.Text = oDataTable.Rows(0).Item("orhRemarks")
                End If

                If oDataTable.Rows(0).IsNull("orhAmount") Then
                    txtAmount.Text = 0
                Else
                    txtAmount.Text = oDataTable.Rows(0).Item("orhAmount")
                End If

                If oDataTable.Rows(0).IsNull("orhCompanyOrderNo") Then
                    txtCompanyOrderNo.Text = ""
                Else
                    txtCompanyOrderNo.Text = oDataTable.Rows(0).Item("orhCompanyOrderNo")
                End If

                If oDataTable.Rows(0).IsNull("orhBillingName") Then
                    txtBillingName.Text = ""
                Else
                    txtBillingName.Text = oDataTable.Rows(0).Item("orhBillingName")
                End If

                If oDataTable.Rows(0).IsNull("orhBillingAddress") Then
                    txtBillingAddress.Text = ""
                Else
                    txtBillingAddress.Text = oDataTable.Rows(0).Item("orhBillingAddress")
                End If

                If oDataTable.Rows(0).IsNull("orhDeliveryName") Then
                    txtDeliveryName.Text = ""
                Else
                    txtDeliveryName.Text = oDataTable.Rows(0).Item("orhDeliveryName")
                End If

                If oDataTable.Rows(0).IsNull("orhDeliveryAddress") Then
                    txtDeliveryAddress.Text = ""
                Else
                    txtDeliveryAddress.Text = oDataTable.Rows(0).Item("orhDeliveryAddress")
                End If

                If oDataTable.Rows(0).IsNull("orhAmountBilled") Then
                    txtTotalAmount.Text = 0
                Else
                    txtTotalAmount.Text = oDataTable.Rows(0).Item("orhAmountBilled")
                End If

                ' The cancel labels are shown only for orders that have a cancelled date. The
                ' reason is appended from orhCancelledReason on the line after its caption.
                If oDataTable.Rows(0).IsNull("orhCancelledDate") Then
                    lblCancelRemarks.Visible = False
                    lblCancelTitle.Visible = False
                Else
                    lblCancelRemarks.Visible = True
                    lblCancelTitle.Visible = True
                    lblCancelRemarks.Text = "Cancelled Date: " & oDataTable.Rows(0).Item("orhCancelledDate") & _
                                            vbNewLine & "Cancelled Reason: " & vbNewLine & oDataTable.Rows(0).Item("orhCancelledReason")
                End If
            End If

            ' Customer and parent company are locked once an order has been loaded, so they cannot
            ' be changed on an existing order.
            cboCustomer.Enabled = False
            cboParentCompany.Enabled = False

            lstr_SQLStatement = "SELECT OrderDetail.ordID, OrderDetail.orhID, Product.proName, OrderDetail.proID, " & _
                                "OrderDetail.ordQty, OrderDetail.ordRate, OrderDetail.ordAmount, OrderDetail.ordQtyDelivered " & _
                                "FROM OrderDetail LEFT JOIN Product ON OrderDetail.proID = Product.proID WHERE orhID = " & wl_OrhID
            ' Fills the shared detail table that wp_TotalOrderAmount and the detail grid read.
            clsDataStore.Access.FillStatement(lstr_SQLStatement, odt_OrderDetails)


            ' An id of 0 means the header was not found. The user is told, the form is cleared
            ' again, and the detail grid is refilled instead of the order list.
            If wl_OrhID = 0 Then
                MsgBox("Order No. does not exists !", MsgBoxStyle.Exclamation, "Invalid Order No.")
                wp_Clear()
                wp_FillOrdDetails()
            Else
                wp_FillGridDBOrder()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            lstr_SQLStatement = Nothing
            oDataTable = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Returns the total quantity delivered across all lines of the order in wl_OrhID. Any error is
    ''' shown in a message box and leaves the result at 0.
    ''' </summary>
    Private Function wf_CheckReceQty() As Long
        Dim lstr_SQLStatement As String
        Dim atab_Count As Long
        Dim objTrans As New clsDataStore.Access.Transaction
        Try
            lstr_SQLStatement = "SELECT Sum(OrderDetail.ordQtyDelivered)" & _
                                "FROM OrderDetail " & _
                                "WHERE orhID = " & wl_OrhID
            atab_Count = clsDataStore.Access.GetSingleValue(lstr_SQLStatement)
            wf_CheckReceQty = atab_Count
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            lstr_SQLStatement = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Enables toolbar items by position from the rights of module 7. When log_ProfileID is -1, no
    ''' checks run and the toolbar keeps its current state.
    ''' </summary>
    Private Sub wp_CheckRightsOnLoad()
        Try
            If log_ProfileID <> -1 Then
                wf_CheckModuleRights(7, wb_Add, wb_Edit, wb_Print, wb_Delete, wb_Cancel)

                If wb_Add = False Then
                    tsDBOrder.Items(0).Enabled = False
                    tsDBOrder.Items(2).Enabled = False
                ElseIf wb_Add = True Then
                    tsDBOrder.Items(0).Enabled = True
                    tsDBOrder.Items(2).Enabled = True
                End If

                ' Item 2 is first set to follow the add right. This block changes it only when add
                ' and edit agree; with mixed rights it keeps the value set above.
                If wb_Edit = False And wb_Add = False Then
                    tsDBOrder.Items(2).Enabled = False
                ElseIf wb_Edit = True And wb_Add = True Then
                    tsDBOrder.Items(2).Enabled = True
                End If

                ' Item 6 needs both the add and print rights. Item 4 is set here too, but the next
                ' block overwrites it.
                If wb_Add = True And wb_Print = True Then
                    tsDBOrder.Items(6).Enabled = True
                    tsDBOrder.Items(4).Enabled = True
                Else
                    tsDBOrder.Items(6).Enabled = False
                    tsDBOrder.Items(4).Enabled = False
                End If

                ' The final state of item 4 depends only on the edit and print rights. For
                ' example, with add and print on and edit off, item 6 ends enabled and item 4
                ' disabled.
                If wb_Edit = True And wb_Print = True Then
                    tsDBOrder.Items(4).Enabled = True
                Else
                    tsDBOrder.Items(4).Enabled = False
                End If

                If wb_Delete = False Then
                    tsDBOrder.Items(8).Enabled = False
                Else
                    tsDBOrder.Items(8).Enabled = True
                End If


                ' The cancel-order button follows the cancel right alone.
                If wb_Cancel = True Then
                    tsbcancelorder.Enabled = True
                ElseIf wb_Cancel = False Then
                    tsbcancelorder.Enabled = False
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

#End Region
End Class
End Namespace
