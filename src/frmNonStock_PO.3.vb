' Handles a form for non-stock purchase orders: it styles the header and detail grids, fills the
' customer combo and the billing and delivery boxes, loads a saved order with its lines by number,
' totals the lines and sets toolbar buttons from profile rights. Order numbers come from a LastNo
' counter row for the current department and year. wf_CheckNSPONumber and wp_InitNSPONumber make
' sure the row exists, wp_GetNSPurchaseOrderNo puts the next number in wl_NSOrderNumber, and
' wp_UpdateNSPONumber writes it back. wl_NSOrderNumber, wl_NPohID, odt_NSPODetails and the wb_
' rights flags are shared form state. wp_CheckRightsOnLoad sets the wb_ flags, so it must run
' before the grid-click and new-order rights methods read them.
Imports System.Math
Imports System.Data.SqlClient
Namespace Organizer
Partial Public Class frmNonStock_PO
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    ' Positions of the buttons in tsNSPO.Items: Edit is the Save button, Save is Save & Print.
    Private Enum wcNSPO
        ''' <summary>
        ''' Values step by two, so toolbar items at odd positions are never reached through this
        ''' enum.
        ''' </summary>
        Add = 0
        Edit = 2
        Print = 4
        Save = 6
        Delete = 8
    End Enum

#Region "ITransaction"
    ''' <summary>
    ''' Columns are styled by position, so the header grid needs at least four columns and the
    ''' detail grid at least eleven. If a column is missing, the exception shows a message box and
    ''' the remaining columns are left unstyled. Only the titled columns stay visible, and all of
    ''' them are read-only.
    ''' </summary>
    Private Sub wp_AddTableStyles()
        Try
            With grdNSPPOHeader
                .Columns(0).Visible = False
                With .Columns(1)
                    .HeaderText = "Order No." : .Width = 100
                    .Resizable = DataGridViewTriState.True : .ReadOnly = True
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                End With

                With .Columns(2)
                    .HeaderText = "Order Date" : .Width = 150
                    .Resizable = DataGridViewTriState.True : .ReadOnly = True
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                End With

                With .Columns(3)
                    .HeaderText = "Billing Name" : .Width = 182
                    .Resizable = DataGridViewTriState.True : .ReadOnly = True
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                End With
            End With

            ' Detail columns 0 to 3, 5, 7 and 10 are hidden, which leaves Product, Quantity, Rate
            ' and Amount on screen.
            With grdNSPPODetails
                .Columns(0).Visible = False
                .Columns(1).Visible = False
                .Columns(2).Visible = False
                .Columns(3).Visible = False

                With .Columns(4)
                    .HeaderText = "Product" : .Width = 120
                    .Resizable = DataGridViewTriState.True : .ReadOnly = True
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                End With

                .Columns(5).Visible = False
                With .Columns(6)
                    .HeaderText = "Quantity" : .Width = 110
                    .Resizable = DataGridViewTriState.True : .ReadOnly = True
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                End With
                .Columns(7).Visible = False
                With .Columns(8)
                    .HeaderText = "Rate" : .Width = 110
                    .Resizable = DataGridViewTriState.True : .ReadOnly = True
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                End With

                With .Columns(9)
                    .HeaderText = "Amount" : .Width = 89
                    .Resizable = DataGridViewTriState.True : .ReadOnly = True
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                End With
                .Columns(10).Visible = False
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Reads the name and address of the customer in wl_CusID into the billing boxes, using an
    ''' empty string for a NULL column. If no customer row matches, the billing boxes keep whatever
    ''' text they already had.
    ''' </summary>
    Private Sub wp_RetrieveCusAdd()
        Dim ws_Sql As String
        Dim dtCustomer As New DataTable

        Try
            ws_Sql = "SELECT cusName, cusAddress FROM Customer WHERE cusID = " & wl_CusID
            Call clsDataStore.Access.FillStatement(ws_Sql, dtCustomer)
            If dtCustomer.Rows.Count > 0 Then
                If dtCustomer.Rows(0).IsNull("cusName") = True Then
                    txtBillingName.Text = ""
                Else
                    txtBillingName.Text = dtCustomer.Rows(0).Item("cusName")
                End If
                If dtCustomer.Rows(0).IsNull("cusAddress") = True Then
                    txtBillingAddress.Text = ""
                Else
                    txtBillingAddress.Text = dtCustomer.Rows(0).Item("cusAddress")
                End If
            End If
            ' Delivery fields copy the billing fields whether or not a customer row was found, so
            ' by default the delivery party is the billing party.
            txtDeliveryName.Text = txtBillingName.Text
            txtDeliveryAddress.Text = txtBillingAddress.Text
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
            Exit Sub
        Finally
            ws_Sql = Nothing
            dtCustomer = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Lists active customers whose name contains the text typed in Cbo, sorted by name. Quotes are
    ''' doubled so the text stays inside the SQL literal, for example O'Neil becomes O''Neil. The
    ''' results are always bound to cboCustomer, whichever combo is passed in.
    ''' </summary>
    Private Sub wp_FillCboSearch(ByVal Cbo As ComboBox)
        Dim ws_sql As String
        Try
            ws_sql = "SELECT cusID, cusName FROM Customer WHERE cusName LIKE '%" & _
                        Cbo.Text.Replace("'", "''") & "%'" & _
                        " And  CusIsActive = " & ClsValueParser.BooleanValue(True) & _
                        " ORDER BY cusName"
            ' Binding a new DataSource selects the first row. Setting SelectedIndex to -1 clears
            ' that selection so no customer looks chosen until the user picks one.
            cboCustomer.DataSource = clsDataStore.Access.FillStatement(ws_sql)
            cboCustomer.DisplayMember = "CusName"
            cboCustomer.ValueMember = "cusID"
            If cboCustomer.Items.Count > 0 Then
                cboCustomer.SelectedIndex = -1
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
            Exit Sub
        Finally
            ws_sql = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Same binding as the search fill, but it lists every active customer with no name filter.
    ''' </summary>
    Private Sub wp_FillComboCus()
        Dim ws_sql As String
        Try
            ws_sql = " SELECT cusID,CusName FROM Customer Where CusIsActive = " & ClsValueParser.BooleanValue(True) & " ORDER BY CusName"
            cboCustomer.DataSource = clsDataStore.Access.FillStatement(ws_sql)
            cboCustomer.DisplayMember = "CusName"
            cboCustomer.ValueMember = "cusID"
            If cboCustomer.Items.Count > 0 Then
                cboCustomer.SelectedIndex = -1
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
            Exit Sub
        Finally
            ws_sql = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Sums the amounts of the detail rows whose IsDeleted value compares equal to "False" and
    ''' shows the total rounded to two places. For example, lines of 100.5 and 20.25 plus a deleted
    ''' 50 give 120.75. An empty detail table gives 0.
    ''' </summary>
    Private Sub wp_CalTotalAmount()
        Dim wd_TotalAmount As Double
        Dim odr_NSPODetails As DataRow
        Try
            For Each odr_NSPODetails In odt_NSPODetails.Rows
                If odr_NSPODetails("IsDeleted") = "False" Then
                    wd_TotalAmount = odr_NSPODetails("nPodAmount") + wd_TotalAmount
                End If
            Next

            txtTotalAmount.Text = Round(wd_TotalAmount, 2)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
            Exit Sub
        Finally
            odr_NSPODetails = Nothing
            wd_TotalAmount = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Reads the last number used for this department and year and adds one. For example, a stored
    ''' 41 makes wl_NSOrderNumber 42. Nothing is written back here; the counter only advances when
    ''' wp_UpdateNSPONumber runs. Errors are rethrown to the caller instead of being shown.
    ''' </summary>
    Private Sub wp_GetNSPurchaseOrderNo()
        Dim ws_Sql As String

        Try
            ' A result of 0 means there is no counter row yet. One is inserted at 0 first, so the
            ' first order of a new department or year is numbered 1.
            If wf_CheckNSPONumber() = 0 Then
                Call wp_InitNSPONumber()
            End If

            ws_Sql = "SELECT lnoLastNumber FROM LastNo" & _
                    " WHERE lnoType_lstID = " & eLastNo.NonStockPO & _
                    " AND YearID = " & ObjectForm.comm_lw_YearID & _
                    " AND depID = " & ObjectForm.comm_lw_depID
            wl_NSOrderNumber = OAccessTrans.GetSingleValue(ws_Sql)
            wl_NSOrderNumber = wl_NSOrderNumber + 1

        Catch ex As Exception
            Throw ex
        Finally
            ws_Sql = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Returns the ID of the non-stock PO counter row for the current department and year. The
    ''' caller treats 0 as no row. Exceptions are rethrown.
    ''' </summary>
    Private Function wf_CheckNSPONumber() As Long
        Dim lnoID As Long
        Dim ws_Sql As String
        Try
            ws_Sql = "SELECT lnoID FROM LastNo WHERE lnoType_lstID = " & eLastNo.NonStockPO & _
                        " AND depID = " & ObjectForm.comm_lw_depID & _
                        " AND YearID = " & ObjectForm.comm_lw_YearID
            lnoID = OAccessTrans.GetSingleValue(ws_Sql)
            Return lnoID
        Catch ex As Exception
            Throw ex
        Finally
            ws_Sql = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Creates the counter row for the current department and year with a last number of 0.
    ''' </summary>
    Private Sub wp_InitNSPONumber()
        Dim ws_Sql As String
        Try
            ws_Sql = "INSERT INTO LastNo(depID,lnoType_lstID,lnoLastNumber,lnoDescription,YearID) " & _
                   "VALUES(" & ObjectForm.comm_lw_depID & ", " & _
                   eLastNo.NonStockPO & ",0, 'Non - Stock - Purchase Order'," & _
                   ObjectForm.comm_lw_YearID & ")"
            OAccessTrans.InsertStatement(ws_Sql)
        Catch ex As Exception
            Throw ex
        Finally
            ws_Sql = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Stores wl_NSOrderNumber as the new last number. This must run after wp_GetNSPurchaseOrderNo
    ''' so that the next call hands out the following number.
    ''' </summary>
    Private Sub wp_UpdateNSPONumber()
        Dim ws_Sql As String
        Try
            ws_Sql = "UPDATE LastNo SET lnoLastNumber = " & wl_NSOrderNumber & _
                     " WHERE lnoType_lstID = " & eLastNo.NonStockPO & _
                     " AND YearID = " & ObjectForm.comm_lw_YearID & _
                     " AND depID = " & ObjectForm.comm_lw_depID

            OAccessTrans.UpdateStatement(ws_Sql)
        Catch ex As Exception
            Throw ex
        Finally
            ws_Sql = Nothing
        End Try
    End Sub


    ''' <summary>
    ''' Counts the non-cancelled rows in dcHeaderNonStock that are linked to the order in wl_NPohID.
    ''' On an error it shows the message and the function returns its default of 0.
    ''' </summary>
    Private Function wf_CheckNSDC() As Long
        Dim ws_Sql As String
        Try
            ws_Sql = "SELECT count(ndchID) FROM dcHeaderNonStock" & _
                    " WHERE ndchCancelledDate IS NULL" & _
                    " AND npohID = " & wl_NPohID
            Return clsDataStore.Access.GetSingleValue(ws_Sql)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ws_Sql = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Clears the form, then loads the order whose number is in wl_NSOrderNumber for the current
    ''' department and year with billing type 2. It fills the header controls, using blanks or 0 for
    ''' NULL columns. It then loads that order's lines into odt_NSPODetails for the grid. Whether
    ''' the order exists is decided afterwards by whether wl_NPohID is 0.
    ''' </summary>
    Private Sub wp_RetFromOdrNo()
        Dim ws_Sql As String
        Dim dtNSPO As New DataTable
        Try

            Call wp_Clear()
            ws_Sql = "SELECT poHeaderNonStock.npohID, poHeaderNonStock.npohNumber, " & _
                     "poHeaderNonStock.npohDate, Customer.cusName, poHeaderNonStock.npohPaymentType_lstID, " & _
                     "poHeaderNonStock.npohPaymentNo, poHeaderNonStock.npohPaymentDate, poHeaderNonStock.npohOrderSeries," & _
                     "poHeaderNonStock.npohAmount, poHeaderNonStock.npohBank," & _
                     "poHeaderNonStock.npohBillingName, poHeaderNonStock.npohBillingAddress," & _
                     "poHeaderNonStock.npohDeliveryName, poHeaderNonStock.npohDeliveryAddress, " & _
                     "poHeaderNonStock.npohRemarks, poHeaderNonStock.npohCancelledDate, poHeaderNonStock.npohCancelledReason" & _
                     " FROM poHeaderNonStock LEFT JOIN Customer" & _
                     " ON poHeaderNonStock.cusID = Customer.cusID" & _
                     " WHERE npohNumber = " & wl_NSOrderNumber & _
                     " AND poHeaderNonStock.depID = " & ObjectForm.comm_lw_depID & _
                     " AND poHeaderNonStock.YearID = " & ObjectForm.comm_lw_YearID & _
                     " AND npohBillingType_lstID = 2"

            OAccessTrans.FillStatement(ws_Sql, dtNSPO)
            If dtNSPO.Rows.Count > 0 Then
                ' A saved order keeps its customer, so the customer combo is locked once a header
                ' row is found.
                cboCustomer.Enabled = False

                If dtNSPO.Rows(0).IsNull("npohID") = True Then
                    wl_NPohID = 0
                Else
                    wl_NPohID = dtNSPO.Rows(0).Item("npohID")
                End If
                If dtNSPO.Rows(0).IsNull("npohNumber") = True Then
                    txtNSPOrderNo.Text = 0
                Else
                    txtNSPOrderNo.Text = dtNSPO.Rows(0).Item("npohNumber")
                End If
                If dtNSPO.Rows(0).IsNull("npohDate") = True Then
                    dtpNSPPODate.Value = "NULL"
                Else
                    dtpNSPPODate.Value = dtNSPO.Rows(0).Item("npohDate")
                End If
                If dtNSPO.Rows(0).IsNull("cusName") = True Then
                    cboCustomer.Text = ""
                Else
                    cboCustomer.Text = dtNSPO.Rows(0).Item("cusName")
                End If
                If dtNSPO.Rows(0).IsNull("npohPaymentType_lstID") = True Then
                    cboPaymentType.SelectedValue = 0
                Else
                    cboPaymentType.SelectedValue = dtNSPO.Rows(0).Item("npohPaymentType_lstID")
                End If
                If dtNSPO.Rows(0).IsNull("npohPaymentNo") = True Then
                    txtChequeNo.Text = ""
                Else
                    txtChequeNo.Text = dtNSPO.Rows(0).Item("npohPaymentNo")
                End If

                ' The date picker always needs a value. A NULL payment date is shown as today with
                ' the check box cleared, and Checked is what records that no payment date exists.
                If dtNSPO.Rows(0).IsNull("npohPaymentDate") = True Then

                    dtpPaymentDate.Value = Today
                    dtpPaymentDate.Checked = False

                Else
                    dtpPaymentDate.Value = dtNSPO.Rows(0).Item("npohPaymentDate")
                    dtpPaymentDate.Checked = True

                End If

                If dtNSPO.Rows(0).IsNull("npohAmount") = True Then
                    txtAmount.Text = ""
                Else
                    txtAmount.Text = dtNSPO.Rows(0).Item("npohAmount")
                End If
                If dtNSPO.Rows(0).IsNull("npohBank") = True Then
                    txtBankName.Text = ""
                Else
                    txtBankName.Text = dtNSPO.Rows(0).Item("npohBank")
                End If
                If dtNSPO.Rows(0).IsNull("npohBillingName") = True Then
                    txtBillingName.Text = ""
                Else
                    txtBillingName.Text = dtNSPO.Rows(0).Item("npohBillingName")
                End If
                If dtNSPO.Rows(0).IsNull("npohBillingAddress") = True Then
                    txtBillingAddress.Text = ""
                Else
                    txtBillingAddress.Text = dtNSPO.Rows(0).Item("npohBillingAddress")
                End If
                If dtNSPO.Rows(0).IsNull("npohDeliveryName") = True Then
                    txtDeliveryName.Text = ""
                Else
                    txtDeliveryName.Text = dtNSPO.Rows(0).Item("npohDeliveryName")
                End If
                If dtNSPO.Rows(0).IsNull("npohDeliveryAddress") = True Then
                    txtDeliveryAddress.Text = ""
                Else
                    txtDeliveryAddress.Text = dtNSPO.Rows(0).Item("npohDeliveryAddress")
                End If
                If dtNSPO.Rows(0).IsNull("npohOrderSeries") = True Then
                    txtPOSeries.Text = ""
                Else
                    txtPOSeries.Text = dtNSPO.Rows(0).Item("npohOrderSeries")
                End If
                If dtNSPO.Rows(0).IsNull("npohRemarks") = True Then
                    txtRemarks.Text = ""
                Else
                    txtRemarks.Text = dtNSPO.Rows(0).Item("npohRemarks")
                End If

                ' The cancellation labels are shown only for a cancelled order, with the date and
                ' reason on separate lines.
                If dtNSPO.Rows(0).IsNull("npohCancelledDate") = True Then
                    lblCancelRemarks.Visible = False
                    lblCancelTitle.Visible = False
                Else
                    lblCancelRemarks.Visible = True
                    lblCancelTitle.Visible = True
                    lblCancelRemarks.Text = "Cancelled Date: " & dtNSPO.Rows(0).Item("npohCancelledDate") & _
                    vbNewLine & "Cancelled Reason: " & vbNewLine & dtNSPO.Rows(0).Item("npohCancelledReason")
                End If

            End If

            ' The lines are read even when no header row matched. In that case they are filtered
            ' by whatever wl_NPohID holds.
            ws_Sql = "SELECT poDetailNonStock.npodID, poDetailNonStock.npohID, poDetailNonStock.nproId, ProductNonStock.nproName, " & _
                     "poDetailNonStock.npodDescription, poDetailNonStock.npodQty, " & _
                     "poDetailNonStock.npodQtyDelivered, poDetailNonStock.npodRate, poDetailNonStock.npodAmount" & _
                     " FROM poDetailNonStock LEFT JOIN ProductNonStock" & _
                     " ON poDetailNonStock.nproId = ProductNonStock.nproID" & _
                     " WHERE npohID = " & wl_NPohID
            OAccessTrans.FillStatement(ws_Sql, odt_NSPODetails)
            ' With no order ID the user is warned, the form is cleared again and the grid is
            ' refilled from the loaded table. Otherwise the grid is filled and then totalled,
            ' because the total reads the same table.
            If wl_NPohID = 0 Then
                MsgBox("Order No. does not exists !", MsgBoxStyle.Exclamation, "Invalid Order No.")
                Call wp_Clear()
                Call wp_FillGridNSPODetails()
            Else
                Call wp_FillGridNSPODetails()
                Call wp_CalTotalAmount()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
            Exit Sub

        End Try

    End Sub
    ''' <summary>
    ''' When log_ProfileID is -1 nothing is changed and the buttons keep their designer state.
    ''' Otherwise the five flags passed to wf_CheckModuleRights are read to set the toolbar.
    ''' </summary>
    Private Sub wp_CheckRightsOnLoad()

        Try

            If log_ProfileID <> -1 Then

                'Get Module Rights - Using Profile - Previledged

                Call wf_CheckModuleRights(eModules.NS_PO, wb_Add, _
                wb_Edit, wb_Print, wb_Delete, wb_Cancel)

                ' The Add right switches both the Add button and the Save button on or off.
                If wb_Add = False Then
                    tsNSPO.Items(wcNSPO.Add).Enabled = False
                    tsNSPO.Items(wcNSPO.Edit).Enabled = False
                ElseIf wb_Add = True Then
                    tsNSPO.Items(wcNSPO.Add).Enabled = True
                    tsNSPO.Items(wcNSPO.Edit).Enabled = True
                End If

                ' This block changes Save only when Edit and Add agree. For example, with Add on
                ' and Edit off, Save stays enabled from the step above.
                If wb_Edit = False And wb_Add = False Then
                    tsNSPO.Items(wcNSPO.Edit).Enabled = False
                ElseIf wb_Edit = True And wb_Add = True Then
                    tsNSPO.Items(wcNSPO.Edit).Enabled = True
                End If


                ' Print needs both Add and Print. Save & Print is set here too, but the next block
                ' overrides it.
                If wb_Add = True And wb_Print = True Then
                    tsNSPO.Items(wcNSPO.Print).Enabled = True
                    tsNSPO.Items(wcNSPO.Save).Enabled = True
                Else
                    tsNSPO.Items(wcNSPO.Print).Enabled = False
                    tsNSPO.Items(wcNSPO.Save).Enabled = False
                End If

                ' Save & Print ends up enabled only with Edit and Print. For example, Add, Print
                ' and no Edit enables Print but disables Save & Print.
                If wb_Edit = True And wb_Print = True Then
                    tsNSPO.Items(wcNSPO.Save).Enabled = True
                Else
                    tsNSPO.Items(wcNSPO.Save).Enabled = False
                End If

                If wb_Delete = False Then
                    tsNSPO.Items(wcNSPO.Delete).Enabled = False
                Else
                    tsNSPO.Items(wcNSPO.Delete).Enabled = True
                End If
                ' The cancel-order button follows only the Cancel right.
                If wb_Cancel = True Then
                    tsbnoncancelpo.Enabled = True
                ElseIf wb_Cancel = False Then
                    tsbnoncancelpo.Enabled = False
                End If

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
            Exit Sub

        End Try

    End Sub
    ''' <summary>
    ''' Resets the buttons from the flags stored at load after a grid row is picked. Save follows
    ''' the Edit right. Because the last block sets Print and Save &amp; Print from Edit and Print,
    ''' for example Add and Print without Edit leaves both disabled.
    ''' </summary>
    Private Sub wp_CheckRightsOnGridClick()
        Try

            If log_ProfileID = -1 Then Exit Sub

            If wb_Edit = True Then
                tsNSPO.Items(wcNSPO.Edit).Enabled = True
            ElseIf wb_Edit = False Then
                tsNSPO.Items(wcNSPO.Edit).Enabled = False
            End If

            If wb_Add = True And wb_Print = True Then
                tsNSPO.Items(wcNSPO.Print).Enabled = True
                tsNSPO.Items(wcNSPO.Save).Enabled = True
            Else : tsNSPO.Items(wcNSPO.Print).Enabled = False
                tsNSPO.Items(wcNSPO.Save).Enabled = False
            End If

            If wb_Edit = True And wb_Print = True Then
                tsNSPO.Items(wcNSPO.Print).Enabled = True
                tsNSPO.Items(wcNSPO.Save).Enabled = True
            Else
                tsNSPO.Items(wcNSPO.Print).Enabled = False
                tsNSPO.Items(wcNSPO.Save).Enabled = False
            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
            Exit Sub

        End Try

    End Sub

    ''' <summary>
    ''' Sets the buttons for a new order. Save is enabled when either Edit or Add is held, and left
    ''' unchanged when neither is. Without both Add and Print, Print and Save are disabled; for
    ''' example, Edit alone enables Save and then disables it. Save &amp; Print is not touched here.
    ''' </summary>
    Private Sub wp_CheckRightsOnNew()

        Try

            If log_ProfileID = -1 Then Exit Sub

            If wb_Edit = True Then
                tsNSPO.Items(wcNSPO.Edit).Enabled = True
            ElseIf wb_Edit = False And wb_Add = True Then
                tsNSPO.Items(wcNSPO.Edit).Enabled = True
            End If

            If wb_Add = True And wb_Print = True Then
                tsNSPO.Items(wcNSPO.Print).Enabled = True
            Else
                tsNSPO.Items(wcNSPO.Print).Enabled = False
                tsNSPO.Items(wcNSPO.Edit).Enabled = False
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
            Exit Sub

        End Try

    End Sub
    ''' <summary>
    ''' Opens the purchase-order report for the order in wl_NPohID as a modal dialog, so this call
    ''' returns only after the report is closed.
    ''' </summary>
    Private Sub wp_GetReport()

        Try

            Dim frmPO As New frmReportLB_PO
            frmPO.wl_ID = wl_NPohID
            frmPO.ws_POName = "Non-StockPO"
            frmPO.ShowDialog()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    ''' <summary>
    ''' Used only under the free-trial licence. It counts every non-stock order with billing type 2,
    ''' for all departments and years, and shows the count over 10; for example, 7 orders show 7/10.
    ''' Under other licences the label is left as it is.
    ''' </summary>
    Private Sub wp_TrialCount()

        Try

            If lg_LicenseType = eLicenseType.FreeTrial Then

                lblTrialCount.Visible = True
                Dim ws_Sql As String
                Dim lgCount As Long

                ws_Sql = "SELECT COUNT(1) FROM poHeaderNonStock WHERE npohBillingType_lstID = 2"
                lgCount = clsDataStore.Access.GetSingleValue(ws_Sql)
                lblTrialCount.Text = "Trial Version Total : " & lgCount & "/10"

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    ''' <summary>
    ''' Enables the add-customer and add-payment-mode buttons from the profile's view right on the
    ''' customer master and parameter master modules. Unlike the other rights methods, this lookup
    ''' also runs when log_ProfileID is -1.
    ''' </summary>
    Private Sub wp_CheckRightsView()
        Dim wb_HasRight As Boolean
        Dim ws_Sql As String
        Try

            ws_Sql = "SELECT prigCanView FROM ProfileRights WHERE modID =  " & eModules.Master_Customer & " AND proID = " & log_ProfileID
            wb_HasRight = clsDataStore.Access.GetSingleValue(ws_Sql)
            If wb_HasRight = True Then
                btnAddCus.Enabled = True
            Else
                btnAddCus.Enabled = False
            End If

            ws_Sql = "SELECT prigCanView FROM ProfileRights WHERE modID =  " & eModules.Master_Parameter & " AND proID = " & log_ProfileID
            wb_HasRight = clsDataStore.Access.GetSingleValue(ws_Sql)
            If wb_HasRight = True Then
                btnAddPayMode.Enabled = True
            Else
                btnAddPayMode.Enabled = False
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ws_Sql = Nothing
            wb_HasRight = Nothing
        End Try

    End Sub
#End Region

End Class
End Namespace
