' Builds and fills the purchase-order screen for local billing: it shapes the in-memory detail
' table and both grids, loads customers and a chosen order from the database, totals the order
' lines, issues order numbers from the LastNo table, and enables toolbar actions from module
' rights. Detail rows live in odt_PODetails, whose column positions the grid layout relies on, and
' the helpers share form fields such as wl_OrderNo, wl_PohID and wl_CusID. Order numbering needs a
' fixed sequence: check the LastNo row, create it if absent, read it and add one, then write the
' new number back. The numbering helpers rethrow errors so their caller decides, while the other
' helpers report errors in a message box and return.
Namespace Organizer
Partial Public Class frmLocalBilling_PO
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region " Windows Procedures "

    ''' <summary>
    ''' Builds the detail table from scratch and then hands it to wp_FillGridPODetails, so it must
    ''' run before any code that reads odt_PODetails or styles grdLBPODetails. The order in which
    ''' columns are added fixes their indexes, which wp_AddTableStyles addresses by position (0 to
    ''' 9).
    ''' </summary>
    Private Sub wp_DataTable()

        'Purpose: TO CREATE COLUMNS CORRESPOND TO DATAGRID's COLUMNS

        Try
            '------------------------

            'THE STRUCTURE OF PODetails TABLE IS SIMILAR TO PODetails TABLE IN SERVER DATABASE

            odt_PODetails = New DataTable()
            ' Each new row gets the next key from the seed, e.g. 1, 2, 3, so rows can be told
            ' apart and found by primary key before the server has issued PodID values.
            odt_PODetails.Columns.Add().ColumnName = "PODStaticID" 'It is a temporary Id created during adding new records
            odt_PODetails.Columns("PODStaticID").DataType = GetType(Long)
            ' Setting the primary key makes the table reject a second row with the same
            ' PODStaticID.
            odt_PODetails.PrimaryKey = New DataColumn() {odt_PODetails.Columns("PODStaticID")}
            odt_PODetails.Columns("PODStaticID").AutoIncrement = True
            odt_PODetails.Columns("PODStaticID").AutoIncrementSeed = 1

            ' Rows that have not come from the server keep the default of 0.
            odt_PODetails.Columns.Add().ColumnName = "PodID" 'Id created in server database when creating a new puchase order
            odt_PODetails.Columns("PodID").DataType = GetType(Long)
            odt_PODetails.Columns("PodID").DefaultValue = 0

            odt_PODetails.Columns.Add().ColumnName = "PohID"
            odt_PODetails.Columns("PohID").DataType = GetType(Long)
            odt_PODetails.Columns("PohID").DefaultValue = 0

            odt_PODetails.Columns.Add().ColumnName = "ProID"
            odt_PODetails.Columns("ProID").DataType = GetType(Long)
            odt_PODetails.Columns("ProID").DefaultValue = 0

            odt_PODetails.Columns.Add().ColumnName = "ProName"
            odt_PODetails.Columns("ProName").DataType = GetType(String)
            odt_PODetails.Columns("ProName").DefaultValue = 0

            odt_PODetails.Columns.Add().ColumnName = "PodQty"
            odt_PODetails.Columns("PodQty").DataType = GetType(Long)
            odt_PODetails.Columns("PodQty").DefaultValue = 0

            odt_PODetails.Columns.Add().ColumnName = "PodRate"
            odt_PODetails.Columns("PodRate").DataType = GetType(Double)
            odt_PODetails.Columns("PodRate").DefaultValue = 0

            odt_PODetails.Columns.Add().ColumnName = "PodAmount"
            odt_PODetails.Columns("PodAmount").DataType = GetType(Double)
            odt_PODetails.Columns("PodAmount").DefaultValue = 0

            odt_PODetails.Columns.Add().ColumnName = "PodQtyDelivered"
            odt_PODetails.Columns("PodQtyDelivered").DataType = GetType(Long)
            odt_PODetails.Columns("PodQtyDelivered").DefaultValue = 0

            ' Lines are flagged as deleted instead of removed, and wp_TotalOrderAmount leaves
            ' flagged lines out of the total.
            odt_PODetails.Columns.Add().ColumnName = "IsDeleted"
            odt_PODetails.Columns("IsDeleted").DataType = GetType(Boolean)
            odt_PODetails.Columns("IsDeleted").DefaultValue = False

            '-----------------------

            wp_FillGridPODetails()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    ''' <summary>
    ''' Columns are addressed by index, so this layout only matches while the header grid's data and
    ''' odt_PODetails keep their present column order. Any column added before position 9 in
    ''' wp_DataTable shifts every index below it.
    ''' </summary>
    Private Sub wp_AddTableStyles()

        Try

            With grdLBPOHeader

                ' Column 0 of the header grid is hidden and the next three are shown read-only
                ' with fixed starting widths.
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

            '-----------------

            With grdLBPODetails

                ' The key and reference columns stay hidden, so only product, quantity, rate and
                ' amount are shown, all read-only.
                .Columns(0).Visible = False 'PODStaticID
                .Columns(1).Visible = False 'PODID
                .Columns(2).Visible = False 'PohID
                .Columns(3).Visible = False 'ProID  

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

                .Columns(8).Visible = False 'PODQtyDelivered
                .Columns(9).Visible = False 'IsDeleted

            End With

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    ''' <summary>
    ''' Reads the name and address of the customer whose ID is in wl_CusID and copies them into the
    ''' billing fields, then mirrors them into the delivery fields.
    ''' </summary>
    Private Sub wp_RetrieveCusAdd()

        'Purpose: Retreive Customer's Details

        Dim ls_SQL As String
        Dim ldt_Customer As New DataTable

        Try
            '-----------------------

            ls_SQL = "SELECT cusName, cusAddress FROM Customer WHERE cusID = " & wl_CusID

            clsDataStore.Access.FillStatement(ls_SQL, ldt_Customer)

            ' When no customer row matches, the billing boxes keep whatever text they already
            ' held, and that text is still copied to the delivery boxes below.
            If ldt_Customer.Rows.Count > 0 Then

                ' A NULL column is shown as an empty box rather than being assigned straight to
                ' Text.
                If ldt_Customer.Rows(0).IsNull("cusName") = True Then
                    txtBillingName.Text = ""
                Else
                    txtBillingName.Text = ldt_Customer.Rows(0)("cusName")
                End If

                If ldt_Customer.Rows(0).IsNull("cusAddress") = True Then
                    txtBillingAddress.Text = ""
                Else
                    txtBillingAddress.Text = ldt_Customer.Rows(0)("cusAddress")
                End If

            End If

            ' Delivery details start as a copy of the billing details, so the user only edits them
            ' when the delivery goes elsewhere.
            txtDeliveryName.Text = txtBillingName.Text
            txtDeliveryAddress.Text = txtBillingAddress.Text

            '------------------

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")

        Finally
            ls_SQL = Nothing
            ldt_Customer = Nothing

        End Try

    End Sub

    ''' <summary>
    ''' Binds the customer combo to the active customers, sorted by name, showing the name and
    ''' returning cusID as the value.
    ''' </summary>
    Private Sub wp_FillComboCus()

        'Purpose: To fill the combo with the active Customers

        Dim ls_SQL As String

        Try
            ls_SQL = " SELECT cusID,CusName FROM Customer Where CusIsActive = " & ClsValueParser.BooleanValue(True) & " ORDER BY CusName"

            cboCustomer.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
            cboCustomer.DisplayMember = "CusName"
            cboCustomer.ValueMember = "cusID"
            ' Binding selects the first item, so the selection is cleared and no customer is
            ' chosen until the user picks one.
            If cboCustomer.Items.Count > 0 Then
                cboCustomer.SelectedIndex = -1
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally

            '----------------------
            ls_SQL = Nothing

        End Try
    End Sub

    ''' <summary>
    ''' Rebinds cboCustomer to the active customers whose name contains the text typed in Cbo, e.g.
    ''' typing "an" matches any name containing "an".
    ''' </summary>
    Private Sub wp_FillCboSearch(ByVal Cbo As ComboBox)

        'Purpose: Look for the Customer Name

        Dim ls_SQL As String

        Try
            '----------------------------------
            ls_SQL = "SELECT cusID, cusName FROM Customer WHERE cusName like '%" & Cbo.Text.Replace("'", "''") & "%' And  CusIsActive = " & ClsValueParser.BooleanValue(True) & " ORDER BY cusName"

            cboCustomer.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
            cboCustomer.DisplayMember = "CusName"
            cboCustomer.ValueMember = "cusID"

            If cboCustomer.Items.Count > 0 Then
                cboCustomer.SelectedIndex = -1
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally

            ls_SQL = Nothing

        End Try

    End Sub

    ''' <summary>
    ''' Sums PodAmount over the detail lines not flagged IsDeleted and shows the result rounded to
    ''' two decimals; an empty table gives 0.
    ''' </summary>
    Private Sub wp_TotalOrderAmount()

        'Purpose: Toatl the Order Amount

        Dim ldbl_Amt As Double
        Dim ldr_Itm As DataRow

        Try
            '--------------------

            For Each ldr_Itm In odt_PODetails.Rows

                ' Example: lines of 120.5 and 79.25 with a deleted line of 50 give a total of
                ' 199.75.
                If ldr_Itm("IsDeleted") = "False" Then
                    ldbl_Amt = ldr_Itm("PodAmount") + ldbl_Amt
                End If

            Next

            txtTotalAmount.Text = Math.Round(ldbl_Amt, 2)

            '----------------------

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")

        End Try

    End Sub

    ''' <summary>
    ''' Sets wl_OrderNo to the next number in this department's and year's series. For example, a
    ''' stored last number of 41 gives 42. The new number is only kept when wp_UpdatePurchaseOrder
    ''' writes it back, so calling this twice without that update returns the same number.
    ''' </summary>
    Private Sub wp_GetPurchaseOrderNo()
        'Purpose: TO FETCH FOR THE LAST NUMBER AND ADD  1  TO IT

        Dim ls_SQL As String

        Try

            '--------------
            If wf_CheckPurchaseOrderNo() = 0 Then
                'If it is true, the last number needs to be initialized
                wp_InitPurchaseOrderNo()
            End If

            ls_SQL = "SELECT lnoLastNumber FROM LastNo WHERE lnoType_lstID = " & 4 & " AND YearID = " & ObjectForm.comm_lw_YearID & " AND depID = " & ObjectForm.comm_lw_depID

            ' Numbering reads and writes go through OAccessTrans, while the lookups elsewhere in
            ' this form use clsDataStore.Access.
            wl_OrderNo = CLng(OAccessTrans.GetSingleValue(ls_SQL))

            wl_OrderNo = wl_OrderNo + 1

            '------------

        Catch ex As Exception
            ' Errors are rethrown instead of shown, leaving the caller to decide whether the save
            ' goes ahead.
            Throw ex
        Finally

            ls_SQL = Nothing

        End Try
    End Sub

    ''' <summary>
    ''' Returns the lnoID of the LastNo row for this series, department and year; a return of 0 is
    ''' what makes wp_GetPurchaseOrderNo create the row.
    ''' </summary>
    Private Function wf_CheckPurchaseOrderNo() As Long
        'Purpose: TO CHECK IF A PURCHASE ORDER NO EXSISTS IN THE LASTNO TABLE

        Dim ls_SQL As String

        Try

            ls_SQL = "SELECT lnoID FROM LastNo WHERE lnoType_lstID = " & 4 & " AND depID = " & ObjectForm.comm_lw_depID & " AND YearID = " & ObjectForm.comm_lw_YearID

            'If no data exsists in the LASTNO Table for a specified series such as local purchase order,then I will active a the function which will insert a value
            ' which is Zero in the database as a starting number

            Return CLng(OAccessTrans.GetSingleValue(ls_SQL))

        Catch ex As Exception

            Throw ex
        Finally

            ls_SQL = Nothing

        End Try
    End Function

    ''' <summary>
    ''' Inserts the starting LastNo row for this series with a last number of 0, scoped to the
    ''' current department and year.
    ''' </summary>
    Private Sub wp_InitPurchaseOrderNo()

        'Purpose: TO INITIALISE LASTNO FOR THE LOCAL BILLING PURCHASE ORDER SERIES

        Dim ls_SQL As String

        Try

            ls_SQL = "INSERT INTO LastNo(depID,lnoType_lstID,lnoLastNumber,lnoDescription,YearID) VALUES(" & ObjectForm.comm_lw_depID & ", " & 4 & ", 0,'Local Billing - Purchase Order'," & ObjectForm.comm_lw_YearID & ")"

            OAccessTrans.InsertStatement(ls_SQL)

        Catch ex As Exception
            Throw ex
        Finally
            ls_SQL = Nothing

        End Try

    End Sub

    ''' <summary>
    ''' Stores wl_OrderNo as the last number used, so the next call to wp_GetPurchaseOrderNo returns
    ''' that number plus one.
    ''' </summary>
    Private Sub wp_UpdatePurchaseOrder()

        'Purpose: TO UPDATE LASTNO TABLE

        Dim ls_SQL As String

        Try

            ls_SQL = "UPDATE LastNo set lnoLastNumber = " & wl_OrderNo & " WHERE lnoType_lstID = " & 4 & "  and YearID = " & ObjectForm.comm_lw_YearID & " AND depID = " & ObjectForm.comm_lw_depID

            OAccessTrans.UpdateStatement(ls_SQL)

        Catch ex As Exception
            Throw ex
        Finally
            ls_SQL = Nothing

        End Try

    End Sub

    ''' <summary>
    ''' Counts the dcHeader rows that are not cancelled and that refer to the current order in
    ''' wl_PohID.
    ''' </summary>
    Private Function wf_CheckLBDC() As Long
        '------------------------------
        'PUROSE:  CHECKS IF ANY LBDC EXISTS FOR THAT RELEVANT LBPO

        Dim ls_SQL As String

        Try

            ls_SQL = "SELECT count(dchID) FROM dcHeader WHERE dchCancelledDate IS NULL AND pohID = " & wl_PohID

            Return CLng(clsDataStore.Access.GetSingleValue(ls_SQL))

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
            ' The challan count is unknown, so the order is treated as having one and is not cancelled or deleted.
            Return 1
        Finally
            ls_SQL = Nothing
        End Try

    End Function

    ''' <summary>
    ''' Loads the header and detail lines of the order whose number is in wl_OrderNo, limited to the
    ''' current department and year, and shows them on the form. The header query also requires
    ''' pohBillingType_lstID = 2.
    ''' </summary>
    Private Sub wp_RetFromOdrNo()

        'Purpose: TO RETRIEVE THE ORDER DETAILS FOR THE CHOSEN ORDER NO

        Dim ls_SQL As String
        Dim ldt_RetOrderNo As New DataTable

        Try
            ' Clearing first keeps fields from a previously shown order from remaining when the
            ' new order leaves a column NULL.
            wp_Clear()


            ls_SQL = "SELECT poHeader.pohID, Customer.cusName, poHeader.pohNumber, poHeader.pohDate, poHeader.pohPaymentType_lstID, poHeader.pohPaymentNo, poHeader.pohPaymentDate, poHeader.pohAmount, poHeader.pohBank, poHeader.pohBillingName, poHeader.pohBillingAddress, poHeader.pohDeliveryName, poHeader.pohDeliveryAddress, poHeader.pohRemarks, poHeader.pohCustomerOrderNo, poHeader.pohCancelledDate, poHeader.pohCancelledReason, poHeader.pohOrderSeries " & _
            "FROM poHeader LEFT JOIN Customer ON poHeader.cusID = Customer.cusID WHERE pohBillingType_lstID = 2 " & _
            " AND depID = " & ObjectForm.comm_lw_depID & " AND YearID = " & ObjectForm.comm_lw_YearID & " AND  pohNumber = " & wl_OrderNo

            clsDataStore.Access.FillStatement(ls_SQL, ldt_RetOrderNo)

            ' wl_PohID is only assigned here when a header row is found, and both the detail query
            ' and the not-found test below depend on its value.
            If ldt_RetOrderNo.Rows.Count > 0 Then

                If ldt_RetOrderNo.Rows(0).IsNull("pohID") = True Then
                    wl_PohID = 0
                Else
                    wl_PohID = CLng(ldt_RetOrderNo.Rows(0)("pohID"))
                End If

                If ldt_RetOrderNo.Rows(0).IsNull("cusName") = True Then
                    cboCustomer.Text = ""
                Else
                    cboCustomer.Text = ldt_RetOrderNo.Rows(0)("cusName")
                End If

                If ldt_RetOrderNo.Rows(0).IsNull("pohNumber") = True Then
                    txtLBPONo.Text = ""
                Else
                    txtLBPONo.Text = ldt_RetOrderNo.Rows(0)("pohNumber")
                End If

                If ldt_RetOrderNo.Rows(0).IsNull("pohPaymentNo") = True Then
                    txtChequeNo.Text = ""
                Else
                    txtChequeNo.Text = ldt_RetOrderNo.Rows(0)("pohPaymentNo")
                End If

                If ldt_RetOrderNo.Rows(0).IsNull("pohDate") = True Then
                    dtpLBPODate.Value = Today
                Else
                    dtpLBPODate.Value = CDate(ldt_RetOrderNo.Rows(0)("pohDate"))
                End If

                If ldt_RetOrderNo.Rows(0).IsNull("pohPaymentType_lstID") = True Then
                    cboPaymentType.SelectedValue = 0
                Else
                    cboPaymentType.SelectedValue = ldt_RetOrderNo.Rows(0)("pohPaymentType_lstID")
                End If

                If ldt_RetOrderNo.Rows(0).IsNull("pohPaymentType_lstID") = True Then
                    cboPaymentType.SelectedValue = 0
                Else
                    cboPaymentType.SelectedValue = ldt_RetOrderNo.Rows(0)("pohPaymentType_lstID")
                End If

                If ldt_RetOrderNo.Rows(0).IsNull("pohPaymentNo") = True Then
                    txtChequeNo.Text = ""
                Else
                    txtChequeNo.Text = ldt_RetOrderNo.Rows(0)("pohPaymentNo")
                End If

                ' A NULL payment date leaves the picker unchecked; a stored date checks it.
                If ldt_RetOrderNo.Rows(0).IsNull("pohPaymentDate") = True Then
                    dtpPaymentDate.Value = Today
                    dtpPaymentDate.Checked = False
                Else
                    dtpPaymentDate.Value = CDate(ldt_RetOrderNo.Rows(0)("pohPaymentDate"))
                    dtpPaymentDate.Checked = True
                End If

                If ldt_RetOrderNo.Rows(0).IsNull("pohAmount") = True Then
                    txtAmount.Text = 0
                Else
                    txtAmount.Text = ldt_RetOrderNo.Rows(0)("pohAmount")
                End If

                If ldt_RetOrderNo.Rows(0).IsNull("pohBank") = True Then
                    txtBankName.Text = ""
                Else
                    txtBankName.Text = ldt_RetOrderNo.Rows(0)("pohBank")
                End If

                If ldt_RetOrderNo.Rows(0).IsNull("pohBillingName") = True Then
                    txtBillingName.Text = ""
                Else
                    txtBillingName.Text = ldt_RetOrderNo.Rows(0)("pohBillingName")
                End If

                If ldt_RetOrderNo.Rows(0).IsNull("pohBillingAddress") = True Then
                    txtBillingAddress.Text = ""
                Else
                    txtBillingAddress.Text = ldt_RetOrderNo.Rows(0)("pohBillingAddress")
                End If

                If ldt_RetOrderNo.Rows(0).IsNull("pohDeliveryName") = True Then
                    txtDeliveryName.Text = ""
                Else
                    txtDeliveryName.Text = ldt_RetOrderNo.Rows(0)("pohDeliveryName")
                End If

                If ldt_RetOrderNo.Rows(0).IsNull("pohDeliveryAddress") = True Then
                    txtDeliveryAddress.Text = ""
                Else
                    txtDeliveryAddress.Text = ldt_RetOrderNo.Rows(0)("pohDeliveryAddress")
                End If

                If ldt_RetOrderNo.Rows(0).IsNull("pohRemarks") = True Then
                    txtRemarks.Text = ""
                Else
                    txtRemarks.Text = ldt_RetOrderNo.Rows(0)("pohRemarks")
                End If

                If ldt_RetOrderNo.Rows(0).IsNull("pohCustomerOrderNo") = True Then
                    txtCustomerOrderNo.Text = ""
                Else
                    txtCustomerOrderNo.Text = ldt_RetOrderNo.Rows(0)("pohCustomerOrderNo")
                End If

                If ldt_RetOrderNo.Rows(0).IsNull("pohOrderSeries") = True Then
                    txtPOSeries.Text = ""
                Else
                    txtPOSeries.Text = ldt_RetOrderNo.Rows(0)("pohOrderSeries")
                End If

                ' The cancellation labels are only shown for an order that has a cancelled date,
                ' and they combine that date and the reason into one multi-line text.
                If ldt_RetOrderNo.Rows(0).IsNull("pohCancelledDate") = True Then
                    lblCancelRemarks.Visible = False
                    lblCancelTitle.Visible = False
                Else
                    lblCancelRemarks.Visible = True
                    lblCancelTitle.Visible = True

                    lblCancelRemarks.Text = "Cancelled Date: " & ldt_RetOrderNo.Rows(0)("pohCancelledDate") & vbNewLine & _
                        "Cancelled Reason: " & vbNewLine & ldt_RetOrderNo.Rows(0)("pohCancelledReason")
                End If

            End If

            ' The customer cannot be changed once an order has been loaded.
            cboCustomer.Enabled = False

            ls_SQL = "SELECT poDetail.podID, poDetail.pohID, poDetail.proId, Product.proName, poDetail.podQty, poDetail.podRate, " & _
            "poDetail.podAmount, poDetail.podQtyDelivered  " & _
            "FROM poDetail LEFT JOIN Product ON poDetail.proId = Product.proID  " & _
            "WHERE poDetail.pohID = " & wl_PohID

            ' The detail lines are loaded into the same odt_PODetails table that the grid
            ' displays.
            clsDataStore.Access.FillStatement(ls_SQL, odt_PODetails)

            ' A pohID of 0 means no matching order, so the form is cleared again and the grid is
            ' refilled empty; otherwise the grid is filled and the total recalculated from the
            ' loaded lines.
            If wl_PohID = 0 Then

                MsgBox("Order No. does not exists !", MsgBoxStyle.Exclamation, "Invalid Order No.")
                wp_Clear()
                wp_FillGridPODetails()
            Else
                wp_FillGridPODetails()
                wp_TotalOrderAmount()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

#End Region

#Region "Right Procedures"

    ''' <summary>
    ''' Sets the toolbar buttons from the rights for module 13. When log_ProfileID is -1, no button
    ''' is changed and the toolbar keeps its designed state. The wb_ flags tested here and in the
    ''' other right procedures are the ones passed to wf_CheckModuleRights.
    ''' </summary>
    Private Sub wp_CheckRightsOnLoad()
        Try

            If log_ProfileID <> -1 Then

                'Find Right of particular module at the same time specifying which action should be taken
                ModLogin.wf_CheckModuleRights(13, wb_Add, wb_Edit, wb_Print, wb_Delete, wb_Cancel)

                'Check if add is allowed or not
                If wb_Add = 0 Then
                    ' Without the add right, items 0 and 2 are disabled; with it, both are
                    ' enabled.
                    tsLBPO.Items(0).Enabled = 0
                    tsLBPO.Items(2).Enabled = 0
                ElseIf wb_Add Then
                    tsLBPO.Items(0).Enabled = 1
                    tsLBPO.Items(2).Enabled = 1
                End If

                'Check if edit is allowed or not
                If wb_Edit = 0 And wb_Add = 0 Then
                    tsLBPO.Items(2).Enabled = 0
                ElseIf wb_Edit And wb_Add Then
                    tsLBPO.Items(2).Enabled = 1
                End If

                'Check if print is allowed or not ..............
                If wb_Add And wb_Print Then
                    tsLBPO.Items(6).Enabled = 1 'Print
                    tsLBPO.Items(4).Enabled = 1 'Convert To DC
                Else
                    tsLBPO.Items(6).Enabled = 0 'Print
                    tsLBPO.Items(4).Enabled = 0 'Convert To DC
                End If

                ' This test runs after the one above and overwrites item 4, so Convert To DC ends
                ' up depending only on edit and print. Example: add and print without edit disable
                ' it.
                If wb_Edit And wb_Print Then
                    tsLBPO.Items(4).Enabled = 1 'Convert To DC
                Else
                    tsLBPO.Items(4).Enabled = 0 'Convert To DC
                End If

                'Check if delete is allowed or not
                If wb_Delete = 0 Then
                    tsLBPO.Items(8).Enabled = 0
                Else
                    tsLBPO.Items(8).Enabled = 1
                End If

                'Check if cancel is allowed or not
                If wb_Cancel Then
                    tsbcancelpo.Enabled = True
                ElseIf wb_Cancel = False Then
                    tsbcancelpo.Enabled = False
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Resets the edit, print and Convert To DC buttons when a row in the grid is chosen, using the
    ''' rights already loaded by wp_CheckRightsOnLoad.
    ''' </summary>
    Private Sub wp_CheckRightsOnGridClick()

        Try

            If log_ProfileID <> -1 Then

                'Check if edit is allowed or not
                If wb_Edit Then
                    tsLBPO.Items(2).Enabled = 1
                ElseIf wb_Edit = 0 Then
                    tsLBPO.Items(2).Enabled = 0
                End If

                ' print is allowed or not .......
                If wb_Add And wb_Print Then
                    tsLBPO.Items(6).Enabled = 1 'Print
                    tsLBPO.Items(4).Enabled = 1 'Convert To DC
                Else
                    tsLBPO.Items(6).Enabled = 0 'Print
                    tsLBPO.Items(4).Enabled = 0 'Convert To DC
                End If

                'Check if print is allowed or not .....................
                If wb_Edit And wb_Print Then
                    tsLBPO.Items(6).Enabled = 1 'Print
                    tsLBPO.Items(4).Enabled = 1 'Convert To DC
                Else
                    tsLBPO.Items(6).Enabled = 0 'Print
                    tsLBPO.Items(4).Enabled = 0 'Convert To DC
                End If

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    ''' <summary>
    ''' Adjusts the buttons for a new order: item 2 is enabled when edit is granted or when add is
    ''' granted without edit.
    ''' </summary>
    Private Sub wp_CheckRightsOnNew()

        Try

            If log_ProfileID <> -1 Then

                'Check if edit is allowed or not
                If wb_Edit Then
                    tsLBPO.Items(2).Enabled = 1
                ElseIf wb_Edit = 0 And wb_Add Then
                    tsLBPO.Items(2).Enabled = 1
                End If

                ' print is allowed or not .......
                If wb_Add And wb_Print Then
                    tsLBPO.Items(6).Enabled = 1 'Print
                Else
                    tsLBPO.Items(6).Enabled = 0 'Print
                    tsLBPO.Items(4).Enabled = 0 'Convert To DC
                End If

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

#End Region

#Region " Report "

    ''' <summary>
    ''' Opens the order report for the current wl_PohID as a modal dialog, so this method returns
    ''' only when the report window is closed.
    ''' </summary>
    Private Sub wp_GetReport()

        'Purpose: To view the report for the relevent LBRO order

        Try

            Dim lfrm As New frmReportLB_PO
            lfrm.wl_ID = wl_PohID
            lfrm.ws_POName = "LocalPO"
            lfrm.ShowDialog()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

        '------------------------------

    End Sub

#End Region

End Class
End Namespace
