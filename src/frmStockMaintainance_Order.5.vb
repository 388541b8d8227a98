' Supports an order-entry form: it builds an in-memory table of order lines, fills it and the
' header controls from the database, and keeps the form's totals and the parent company's billed
' amount in step. Order numbers come from a per-department, per-year counter row in LastNo.
' wp_GetOrderNo creates that row on first use and predicts the next number, and wp_UpdateOdrNo
' writes the used number back. wp_RetParentPayment computes the parent company's billed amount
' minus the loaded order's total, which wp_EditParentPayment later adds the new total to.
' Toolstrip buttons are enabled from the wb_ right flags, which wp_CheckRightsOnLoad fills first.
Option Explicit On
Imports clsDataStore.Access

Namespace Organizer
Partial Public Class frmStockMaintainance_Order
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    ''' <summary>
    ''' Builds the empty line table and binds it, so it must run before any line is added or
    ''' wp_TotalOrderAmount reads the table.
    ''' </summary>
    Private Sub wp_DataTable()
        'This sub routine creates the structure of the datatable that would hold 
        'the products to be added before the order is saved

        Try

            ' Replaces any earlier table, so lines held in memory are dropped each time this runs.
            odt_OrderDetails = New DataTable
            ' ODStaticID is a local auto-numbered key (1, 2, 3, ...) that gives every in-memory
            ' row a unique key even while ordID is still its default 0 for unsaved lines.
            odt_OrderDetails.Columns.Add.ColumnName = "ODStaticID"
            odt_OrderDetails.Columns("ODStaticID").DataType = GetType(Long)
            odt_OrderDetails.PrimaryKey = New DataColumn() {odt_OrderDetails.Columns("ODStaticID")}
            odt_OrderDetails.Columns("ODStaticID").AutoIncrement = True
            odt_OrderDetails.Columns("ODStaticID").AutoIncrementSeed = 1

            odt_OrderDetails.Columns.Add.ColumnName = "ordID"
            odt_OrderDetails.Columns("ordID").DataType = GetType(Long)
            odt_OrderDetails.Columns("ordID").DefaultValue = 0

            odt_OrderDetails.Columns.Add.ColumnName = "orhID"
            odt_OrderDetails.Columns("orhID").DataType = GetType(Long)
            odt_OrderDetails.Columns("orhID").DefaultValue = 0

            odt_OrderDetails.Columns.Add.ColumnName = "proID"
            odt_OrderDetails.Columns("proID").DataType = GetType(Long)
            odt_OrderDetails.Columns("proID").DefaultValue = 0

            odt_OrderDetails.Columns.Add.ColumnName = "proName"
            odt_OrderDetails.Columns("proName").DataType = GetType(String)
            odt_OrderDetails.Columns("proName").DefaultValue = 0

            odt_OrderDetails.Columns.Add.ColumnName = "ordQty"
            odt_OrderDetails.Columns("ordQty").DataType = GetType(Long)
            odt_OrderDetails.Columns("ordQty").DefaultValue = 0

            odt_OrderDetails.Columns.Add.ColumnName = "ordRate"
            odt_OrderDetails.Columns("ordRate").DataType = GetType(Double)
            odt_OrderDetails.Columns("ordRate").DefaultValue = 0

            odt_OrderDetails.Columns.Add.ColumnName = "ordAmount"
            odt_OrderDetails.Columns("ordAmount").DataType = GetType(Double)
            odt_OrderDetails.Columns("ordAmount").DefaultValue = 0

            odt_OrderDetails.Columns.Add.ColumnName = "ordQtyDelivered"
            odt_OrderDetails.Columns("ordQtyDelivered").DataType = GetType(Long)
            odt_OrderDetails.Columns("ordQtyDelivered").DefaultValue = 0

            ' Removed lines are flagged here instead of being deleted from the table, so the grid
            ' filter and the total both skip them while the row stays available.
            odt_OrderDetails.Columns.Add.ColumnName = "IsDeleted"
            odt_OrderDetails.Columns("IsDeleted").DataType = GetType(Boolean)
            odt_OrderDetails.Columns("IsDeleted").DefaultValue = False

            ' Binds straight away so the grid shows the new, empty structure.
            wp_FillOrdDetails()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub


    Private Sub wp_FillOrdDetails()
        'This sub routine displays the datatable into the datagrid

        Try
            ' The filter is set on DefaultView, and binding a DataTable to a grid shows its
            ' DefaultView, so flagged rows are hidden from the user.
            odt_OrderDetails.DefaultView.RowFilter = "IsDeleted = FALSE"
            grdSMOrderDetails.DataSource = odt_OrderDetails
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Recomputes the total from every line not flagged as deleted and writes it to txtTotalAmount.
    ''' </summary>
    Private Sub wp_TotalOrderAmount()
        'This sub routine calculates the total amount of the order
        Try
            Dim odr_OrderDetail As DataRow
            Dim wd_Amount As Double

            ' The inner handler catches any error in the loop, so the outer handler is reached
            ' only by the two declarations above.
            Try
                ' Example: lines of 100.25 and 49.999 plus a flagged line of 30 sum to 150.249,
                ' which is displayed as 150.25.
                For Each odr_OrderDetail In odt_OrderDetails.Rows

                    If odr_OrderDetail("IsDeleted") = "False" Then
                        wd_Amount = odr_OrderDetail("ordAmount") + wd_Amount
                    End If
                Next
                txtTotalAmount.Text = CStr(Math.Round(wd_Amount, 2))
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
            End Try

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    ''' <summary>
    ''' Sets wl_OrderNo to the next number for the current department and year without saving it;
    ''' wp_UpdateOdrNo must write it back afterwards so the following call does not return the same
    ''' number.
    ''' </summary>
    Private Sub wp_GetOrderNo()
        'This Sub Routine is used to generate the order number       
        Try

            ' If wf_CheckOrderNo fails, it shows a message and returns 0, so this branch also runs
            ' after an error.
            If wf_CheckOrderNo() = 0 Then 'Check if order number exists for the company and for the year
                wp_InitOrderNo()
            End If

            Dim ls_sql As String
            ls_sql = "SELECT lnoLastNumber" & " FROM LastNo " & _
                         " WHERE lnoType_lstID = " & 3 & _
                         "  AND YearID = " & ObjectForm.comm_lw_YearID & _
                         " AND depID = " & ObjectForm.comm_lw_depID & ""

            wl_OrderNo = CType(oAccessTrans.GetSingleValue(ls_sql), Long)
            ' Example: a stored last number of 41 gives order number 42; a freshly initialised
            ' counter row holding 0 gives 1.
            wl_OrderNo = wl_OrderNo + 1

        Catch ex As Exception
            ' Errors are passed to the caller instead of being shown here.
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Returns how many LastNo counter rows exist for this department and year; 0 means the counter
    ''' has not been created yet.
    ''' </summary>
    Private Function wf_CheckOrderNo() As Long
        'This Function is used to check if order no exists for the company or not
        Dim ls_sql As String
        Try
            ls_sql = "SELECT COUNT(*) FROM LastNo WHERE lnoType_lstID = " & 3 & _
            " AND depID = " & ObjectForm.comm_lw_depID & " AND YearID = " & ObjectForm.comm_lw_YearID & ""

            Return CType(oAccessTrans.GetSingleValue(ls_sql), Long)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ls_sql = Nothing
        End Try


    End Function

    ''' <summary>
    ''' Creates the counter row with a last number of 0, so the first order issued for the
    ''' department and year is number 1.
    ''' </summary>
    Private Sub wp_InitOrderNo()
        'This sub routine initalizes the table when the module is being used for the first time
        Dim ls_sql As String
        Try
            ls_sql = "INSERT INTO LastNo(depID,lnoType_lstID,lnoLastNumber,lnoDescription,YearID)" & _
                                  " VALUES(" & ObjectForm.comm_lw_depID & ", " & 3 & ",0,'Local Billing - Order Form'," & ObjectForm.comm_lw_YearID & ")"
            oAccessTrans.InsertStatement(ls_sql)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ls_sql = Nothing
        End Try


    End Sub

    ''' <summary>
    ''' Stores wl_OrderNo as the last used number for this department and year, so it must run after
    ''' wp_GetOrderNo has set the value.
    ''' </summary>
    Private Sub wp_UpdateOdrNo()
        'This Sub Routine is used to update the Order number
        Dim ls_sql As String
        Try

            ls_sql = "UPDATE LastNo set lnoLastNumber = " & wl_OrderNo & _
            " WHERE lnoType_lstID = " & 3 & " AND YearID = " & ObjectForm.comm_lw_YearID & _
            " AND depID = " & ObjectForm.comm_lw_depID & ""
            oAccessTrans.UpdateStatement(ls_sql)


        Catch ex As Exception
            Throw ex
        Finally
            ls_sql = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Returns the total delivered quantity over all lines of the order in wl_OrhID; after an error
    ''' it shows a message and returns 0.
    ''' </summary>
    Private Function wf_CheckReceQty() As Long
        'This function returns the total delivered qty from the Delivery Header and detail
        Dim ls_sql As String
        Try

            ls_sql = "SELECT Sum(OrderDetail.ordQtyDelivered)" & _
                     "FROM OrderDetail WHERE orhID = " & wl_OrhID

            Return CType(clsDataStore.Access.GetSingleValue(ls_sql), Long)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ls_sql = Nothing
        End Try

    End Function


    ''' <summary>
    ''' Loads an existing order by wl_OrderNo into the header controls and the line grid, and sets
    ''' wl_OrhID and wl_PcoID for the methods that follow.
    ''' </summary>
    Private Sub wp_RetFromOdrNo()
        'This sub routine fills the order details grid with the items of the order which are displayed with relevant
        'Information when selecting an order number
        Dim ls_sql As String
        ' This local header table is separate from the odt_OrderDetails field that holds the
        ' lines.
        Dim odt_OrderDetail As New DataTable
        Try

            ' Clears the form before loading, so values from a previous order do not remain when
            ' fields are null.
            wp_Clear()

            ' The order is found by its number within the current department and year, limited to
            ' one billing type.
            ls_sql = "SELECT orhID,orhDate,pcoID,orhNumber,orhPaymentType_lstID,orhPaymentDate,orhAmount," & _
                      "orhBank,orhPaymentNo,orhBillingName,orhBillingAddress,orhDeliveryName,orhDeliveryAddress," & _
                      "orhAmountBilled,orhRemarks,orhCompanyOrderNo,orhCancelledDate,orhCancelledReason  FROM OrderHeader" & _
                      " WHERE orhBillingType_lstID = " & 2 & _
                      " AND depID = " & ObjectForm.comm_lw_depID & _
                      " AND YearID = " & ObjectForm.comm_lw_YearID & _
                      " AND orhNumber = " & wl_OrderNo

            FillStatement(ls_sql, odt_OrderDetail)


            ' Each column is checked for DBNull before conversion so missing values fall back to
            ' blanks, zeros or today's date instead of raising a cast error.
            If odt_OrderDetail.Rows.Count > 0 Then

                If odt_OrderDetail.Rows(0).IsNull("orhID") Then
                    wl_OrhID = 0
                Else
                    wl_OrhID = CType(odt_OrderDetail.Rows(0)("orhID"), Long)
                End If

                If odt_OrderDetail.Rows(0).IsNull("orhNumber") Then
                    Me.txtSMOrderNo.Text = "NEW"
                Else
                    Me.txtSMOrderNo.Text = CType(odt_OrderDetail.Rows(0)("orhNumber"), String)
                End If

                If odt_OrderDetail.Rows(0).IsNull("orhDate") Then
                    Me.dtpSMOrderDate.Value = Today
                Else
                    Me.dtpSMOrderDate.Value = CType(odt_OrderDetail.Rows(0)("orhDate"), Date)
                End If

                If odt_OrderDetail.Rows(0).IsNull("pcoID") Then
                    Me.cboParentCompany.SelectedValue = 0
                Else
                    ' wl_PcoID is set only when the order has a parent company;
                    ' wp_RetParentPayment and the parent payment updates use it.
                    wl_PcoID = CType(odt_OrderDetail.Rows(0)("pcoID"), Long)
                    Me.cboParentCompany.SelectedValue = odt_OrderDetail.Rows(0)("pcoID")
                End If

                If odt_OrderDetail.Rows(0).IsNull("orhPaymentType_lstID") Then
                    Me.cboPaymentType.SelectedValue = 0
                Else
                    Me.cboPaymentType.SelectedValue = odt_OrderDetail.Rows(0)("orhPaymentType_lstID")
                End If

                If odt_OrderDetail.Rows(0).IsNull("orhPaymentDate") Then
                    Me.dtpPaymentDate.Value = Today
                    ' An unchecked payment date marks that no payment date is stored, even though
                    ' the control still shows today's date.
                    Me.dtpPaymentDate.Checked = False
                Else
                    Me.dtpPaymentDate.Value = CType(odt_OrderDetail.Rows(0)("orhPaymentDate"), DateTime)
                    Me.dtpPaymentDate.Checked = True
                End If

                If odt_OrderDetail.Rows(0).IsNull("orhBank") Then
                    Me.txtBankName.Text = ""
                Else
                    Me.txtBankName.Text = CType(odt_OrderDetail.Rows(0)("orhBank"), String)
                End If

                If odt_OrderDetail.Rows(0).IsNull("orhPaymentNo") Then
                    Me.txtChequeNo.Text = CType(0, String)
                Else
                    Me.txtChequeNo.Text = CType(odt_OrderDetail.Rows(0)("orhPaymentNo"), String)
                End If

                If odt_OrderDetail.Rows(0).IsNull("orhRemarks") Then
                    Me.txtRemarks.Text = ""
                Else
                    Me.txtRemarks.Text = CType(odt_OrderDetail.Rows(0)("orhRemarks"), String)
                End If

                If odt_OrderDetail.Rows(0).IsNull("orhAmount") Then
                    Me.txtAmount.Text = CType(0.0, String)
                Else
                    Me.txtAmount.Text = CType(odt_OrderDetail.Rows(0)("orhAmount"), String)
                End If


                If odt_OrderDetail.Rows(0).IsNull("orhCompanyOrderNo") Then
                    Me.txtCompanyOrderNo.Text = ""
                Else
                    Me.txtCompanyOrderNo.Text = CType(odt_OrderDetail.Rows(0)("orhCompanyOrderNo"), String)
                End If

                If odt_OrderDetail.Rows(0).IsNull("orhBillingName") Then
                    Me.txtBillingName.Text = ""
                Else
                    Me.txtBillingName.Text = CType(odt_OrderDetail.Rows(0)("orhBillingName"), String)
                End If

                If odt_OrderDetail.Rows(0).IsNull("orhBillingAddress") Then
                    Me.txtBillingAddress.Text = ""
                Else
                    Me.txtBillingAddress.Text = CType(odt_OrderDetail.Rows(0)("orhBillingAddress"), String)
                End If

                If odt_OrderDetail.Rows(0).IsNull("orhDeliveryName") Then
                    Me.txtDeliveryName.Text = ""
                Else
                    Me.txtDeliveryName.Text = CType(odt_OrderDetail.Rows(0)("orhDeliveryName"), String)
                End If

                If odt_OrderDetail.Rows(0).IsNull("orhDeliveryAddress") Then
                    Me.txtDeliveryAddress.Text = ""
                Else
                    Me.txtDeliveryAddress.Text = CType(odt_OrderDetail.Rows(0)("orhDeliveryAddress"), String)
                End If

                If odt_OrderDetail.Rows(0).IsNull("orhAmountBilled") Then
                    Me.txtTotalAmount.Text = CType(0.0, String)
                Else
                    ' txtTotalAmount must hold the order's saved billed amount before
                    ' wp_RetParentPayment runs, because that method subtracts it.
                    Me.txtTotalAmount.Text = CType(odt_OrderDetail.Rows(0)("orhAmountBilled"), String)
                End If

                If odt_OrderDetail.Rows(0).IsNull("orhCancelledDate") Then
                    lblCancelRemarks.Visible = False
                    lblCancelTitle.Visible = False
                Else
                    ' A cancelled order shows its cancel date and reason, and the labels are
                    ' hidden again for an order that is not cancelled.
                    lblCancelRemarks.Visible = True
                    lblCancelTitle.Visible = True
                    lblCancelRemarks.Text = "Cancelled Date: " & odt_OrderDetail.Rows(0)("orhCancelledDate") & vbCrLf & "Cancelled Reason: " & vbCrLf & odt_OrderDetail.Rows(0)("orhCancelledReason")
                End If

            End If

            ' The parent company cannot be changed on a loaded order, so the parent billed-amount
            ' adjustment stays tied to one company.
            Me.cboParentCompany.Enabled = False

            ls_sql = "SELECT OrderDetail.ordID, OrderDetail.orhID, Product.proName, OrderDetail.proID, " & _
                     "OrderDetail.ordQty, OrderDetail.ordRate, OrderDetail.ordAmount, OrderDetail.ordQtyDelivered " & _
                     "FROM OrderDetail LEFT JOIN Product ON " & _
                     " OrderDetail.proID = Product.proID" & _
                     " WHERE orhID = " & wl_OrhID

            ' Lines go into the shared odt_OrderDetails field and are filtered by wl_OrhID, so
            ' this query must run after the header has set that field.
            FillStatement(ls_sql, odt_OrderDetails)


            'This retrieves the amount billed from the parent company
            wp_RetParentPayment()

            ' A wl_OrhID of 0 is taken to mean no order was found; the form is cleared again after
            ' the message.
            If wl_OrhID = 0 Then
                MsgBox("Order No. does not exists !", MsgBoxStyle.Exclamation, "Invalid Order No.")
                wp_Clear()
            Else

                wp_FillOrdDetails()

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    ''' <summary>
    ''' Adds wd_FinalAmount to the parent company's stored billed amount. After the call,
    ''' wd_FinalAmount holds the combined total that was written.
    ''' </summary>
    Private Sub wp_AddParentPayment()
        'This sub routine updates the amount billed to the Parent Company    
        Dim ls_sql As String
        Dim ld_ParentCompany As Decimal
        Try
            ls_sql = "SELECT pcoBilledAmount " & _
                    "from ParentCompany WHERE pcoID = " & wl_PcoID

            ' A DBNull billed amount is treated as 0. Example: stored 1500 plus an order of 250
            ' writes 1750.
            ld_ParentCompany = CType(IIf(IsDBNull(oAccessTrans.GetSingleValue(ls_sql)), 0, oAccessTrans.GetSingleValue(ls_sql)), Decimal)
            wd_FinalAmount = Convert.ToDouble(ld_ParentCompany) + wd_FinalAmount
            ls_sql = "UPDATE ParentCompany SET " & _
                     "pcoBilledAmount = " & wd_FinalAmount & _
                     " WHERE pcoID = " & wl_PcoID
            oAccessTrans.UpdateStatement(ls_sql)

        Catch ex As Exception

            Throw ex
        Finally
            ls_sql = Nothing
            ld_ParentCompany = Nothing
        End Try
    End Sub


    ''' <summary>
    ''' For an edited order, writes the billed amount without the old order total plus the new
    ''' total. wd_PCAmountBilled must already have been set by wp_RetParentPayment.
    ''' </summary>
    Private Sub wp_EditParentPayment()
        'This sub routine updates the amount billed to the Parent Company    
        Dim ls_sql As String

        Try

            ' Example: stored 1000, old order total 300 gives 700 from wp_RetParentPayment; a new
            ' total of 350 then writes 1050.
            wd_PCAmountBilled = wd_PCAmountBilled + wd_FinalAmount
            ls_sql = "UPDATE ParentCompany SET " & _
                     "pcoBilledAmount = " & wd_PCAmountBilled & _
                     " WHERE pcoID = " & wl_PcoID
            oAccessTrans.UpdateStatement(ls_sql)

        Catch ex As Exception
            Throw ex
        Finally
            ls_sql = Nothing
            ' The base is reset after every attempt, so wp_RetParentPayment must run again before
            ' another edit update.
            wd_PCAmountBilled = 0.0
        End Try
    End Sub


    ''' <summary>
    ''' Stores in wd_PCAmountBilled the parent company's billed amount without this order's
    ''' displayed total, ready for wp_EditParentPayment.
    ''' </summary>
    Private Sub wp_RetParentPayment()
        'This Subroutine retrieves the Amount billed from the Parent Company

        Dim ls_sql As String

        Try
            ls_sql = "SELECT pcoBilledAmount FROM ParentCompany WHERE pcoID = " & wl_PcoID

            wd_PCAmountBilled = CType(clsDataStore.Access.GetSingleValue(ls_sql), Double)
            ' A non-numeric txtTotalAmount makes the conversion throw, which is reported by the
            ' message below and leaves wd_PCAmountBilled holding the unadjusted stored amount.
            wd_PCAmountBilled = Math.Round(wd_PCAmountBilled - CType(Trim(txtTotalAmount.Text), Double), 2)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ls_sql = Nothing

        End Try


    End Sub

    ''' <summary>
    ''' Returns how many parent payments are recorded against wl_OrhID, so a nonzero count can block
    ''' cancelling. After an error it shows a message and returns 0.
    ''' </summary>
    Private Function wf_CheckPayBeforeCancel() As Long
        'This function checks if there are payments already registered at the parent company
        'Before allowing ther Order to be cancelled

        Dim ls_sql As String
        Try
            ls_sql = "SELECT COUNT(ppaId) FROM ParentPayment WHERE orhID = " & wl_OrhID

            Return CType(clsDataStore.Access.GetSingleValue(ls_sql), Long)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Function


    ''' <summary>
    ''' Fills both the billing and the delivery name and address with the user's department details.
    ''' </summary>
    Private Sub wp_GetDepDetails()
        'This Sub Routine gets the details of the user's department
        Try
            txtBillingName.Text = ObjectForm.comm_sw_depName
            txtBillingAddress.Text = ObjectForm.comm_sw_depAddress
            txtDeliveryName.Text = ObjectForm.comm_sw_depName
            txtDeliveryAddress.Text = ObjectForm.comm_sw_depAddress
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

#Region "Set Buttons"
    ''' <summary>
    ''' Loads the module rights into the wb_ flags and enables the toolstrip items from them. A
    ''' profile ID of -1 skips every check and leaves the buttons as they are.
    ''' </summary>
    Private Sub wp_CheckRightsOnLoad()
        ''''This functions sets the rights on the buttons on the ToolStrip
        Try
            If ModLogin.log_ProfileID <> -1 Then

                ' The wb_ flags tested below are the ones passed to wf_CheckModuleRights, so later
                ' rights checks on this form depend on this call running first.
                wf_CheckModuleRights(10, wb_Add, wb_Edit, wb_Print, wb_Delete, wb_Cancel)

                If wb_Add = False Then

                    tsSMOrder.Items(0).Enabled = False
                    tsSMOrder.Items(2).Enabled = False

                ElseIf wb_Add = True Then

                    tsSMOrder.Items(0).Enabled = True
                    tsSMOrder.Items(2).Enabled = True

                End If

                ''''' Check the Edit right
                If wb_Edit = False And wb_Add = False Then
                    tsSMOrder.Items(2).Enabled = False

                ElseIf wb_Edit = True And wb_Add = True Then
                    tsSMOrder.Items(2).Enabled = True

                End If

                ''''' Check the print right
                If wb_Add = True And wb_Print = True Then
                    tsSMOrder.Items(6).Enabled = True
                    tsSMOrder.Items(4).Enabled = True
                Else
                    tsSMOrder.Items(6).Enabled = False
                    tsSMOrder.Items(4).Enabled = False
                End If

                ' This block runs after the previous one and sets item 4 again, so item 4 ends up
                ' depending only on wb_Edit and wb_Print.
                If wb_Edit = True And wb_Print = True Then
                    tsSMOrder.Items(4).Enabled = True
                Else
                    tsSMOrder.Items(4).Enabled = False
                End If

                'Check Delete Right
                If wb_Delete = False Then
                    tsSMOrder.Items(8).Enabled = False
                Else
                    tsSMOrder.Items(8).Enabled = True
                End If


                'Check Cancel Rights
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

    ''' <summary>
    ''' Reapplies the stored wb_ flags when a record is loaded; it does not read the rights again.
    ''' </summary>
    Private Sub wp_CheckRightsOnGridClick()
        'This subroutine checks the rights associated with the profile when a record
        'is loaded in the datagrid
        Try
            If ModLogin.log_ProfileID <> -1 Then

                If wb_Edit = True Then
                    tsSMOrder.Items(2).Enabled = True
                ElseIf wb_Edit = False Then
                    tsSMOrder.Items(2).Enabled = False

                End If

                ''''' Check the print right
                If wb_Add = True And wb_Print = True Then
                    tsSMOrder.Items(6).Enabled = True
                    tsSMOrder.Items(4).Enabled = True
                Else
                    tsSMOrder.Items(6).Enabled = False
                    tsSMOrder.Items(4).Enabled = False
                End If

                ' This block overrides the one above for items 6 and 4, so both end up enabled
                ' only when wb_Edit and wb_Print are both true.
                If wb_Edit = True And wb_Print = True Then
                    tsSMOrder.Items(6).Enabled = True
                    tsSMOrder.Items(4).Enabled = True
                Else
                    tsSMOrder.Items(6).Enabled = False
                    tsSMOrder.Items(4).Enabled = False
                End If
            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Sets the toolstrip for a new record from the stored wb_ flags.
    ''' </summary>
    Private Sub wp_CheckRightsOnNew()
        'This subroutine checks the rights associated with the profile for a new record
        Try

            If ModLogin.log_ProfileID <> -1 Then
                ' Item 2 is first enabled when either edit or add is allowed.
                If wb_Edit = True Then
                    tsSMOrder.Items(2).Enabled = True
                ElseIf wb_Edit = False And wb_Add = True Then
                    tsSMOrder.Items(2).Enabled = True

                End If

                ' When add and print are not both allowed, item 2 is disabled as well. Example:
                ' edit allowed but add not gives item 2 enabled above and then disabled here.
                If wb_Add = True And wb_Print = True Then
                    tsSMOrder.Items(6).Enabled = True
                Else
                    tsSMOrder.Items(6).Enabled = False
                    tsSMOrder.Items(2).Enabled = False
                End If



            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Opens the report form for the current order in wl_OrhID.
    ''' </summary>
    Private Sub wp_PrintReports()
    'This Sub routine prints the reports
        Try
            Dim wfrm_LB_PrintReport As New frmReportLB_PO
            wfrm_LB_PrintReport.wl_ID = wl_OrhID
            wfrm_LB_PrintReport.ws_POName = "LocalOrder"
            ' ShowDialog blocks until the report form closes, so Dispose runs only after the user
            ' has finished with it.
            wfrm_LB_PrintReport.ShowDialog()
            wfrm_LB_PrintReport.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

End Class

End Namespace
