Namespace Organizer
Partial Public Class frmStockMaintainance_Order
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region "Interface Transaction"

    ''' <summary>
    ''' Rewrites the header row picked by wl_OrhID from the form's controls, then brings OrderDetail
    ''' in line with each row of odt_OrderDetails, then updates the parent payment. All of this runs
    ''' in one transaction on oAccessTrans. Any exception rolls the whole set back and is rethrown,
    ''' so tsbSave_Click, which calls this when wl_OrhID is nonzero, shows the message in its own
    ''' catch.
    ''' </summary>
    Private Sub wp_Edit() Implements ITransaction.wp_Edit
        '************************************************************
        'Purpose    :   TO EDIT AN EXISTING RECORD
        'Tables Used:   OrderHeader 
        '*************************************************************
        Dim wlqur_date As String
        Dim wl_ParentPayAmt As Double
        ' Both values are filled by implicit conversion from combo values or text, so a
        ' non-numeric cheque number throws before any SQL is built.
        Dim wl_PaymentType, wl_PayChequeNo As Long
        Dim ws_Bank, ws_BillingAddress, ws_BillingName, ws_DelivereyAddress As String
        Dim ws_DeliveryName, ws_RemarksSO, ws_CompanyOrderNo As String
        Dim wl_PaymentDate As String
        Dim ws_query As String
        Try
            Dim odr_Rows As DataRow

            'String gets ready for the query from here
            wlqur_date = "'" & Format(dtpSMOrderDate.Value.Date, "yyyy/MM/dd") & "'"
            ' A combo with no selection gives Nothing, so 0 stands for no parent company. wl_PcoID
            ' is a form-level field that wp_Retrieve also sets.
            If IsNothing(cboParentCompany.SelectedValue) Then
                wl_PcoID = 0
            Else
                wl_PcoID = cboParentCompany.SelectedValue
            End If

            ' With no payment type chosen, 0 is written to orhPaymentType_lstID.
            If IsNothing(cboPaymentType.SelectedValue) Then
                wl_PaymentType = 0
            Else
                wl_PaymentType = cboPaymentType.SelectedValue
            End If

            ' The picker's check box decides whether a quoted yyyy/MM/dd literal or the bare SQL
            ' keyword NULL goes into the statement. An unchecked picker yields "orhPaymentDate =
            ' NULL".
            If dtpPaymentDate.Checked = True Then
                wl_PaymentDate = "'" & Format(dtpPaymentDate.Value.Date, "yyyy/MM/dd") & "'"
            Else
                wl_PaymentDate = "NULL"
            End If
            ' Blank text becomes 0. Otherwise the trimmed text is converted to Double implicitly,
            ' so " 1500.50 " gives 1500.5 and text that is not a number throws.
            If Trim(txtAmount.Text) = "" Then
                wl_ParentPayAmt = 0
            Else
                wl_ParentPayAmt = Trim(txtAmount.Text)
            End If

            ' Goes into a Long, so a cheque number with letters or a decimal point fails here.
            If Trim(txtChequeNo.Text) = "" Then
                wl_PayChequeNo = 0
            Else
                wl_PayChequeNo = Trim(txtChequeNo.Text)
            End If

            If Trim(txtBankName.Text) = "" Then
                ws_Bank = ""
            Else
                ' Single quotes are doubled so the text can sit inside a quoted SQL literal, e.g.
                ' it's becomes it''s. The same is done for each text field below.
                ws_Bank = Trim(txtBankName.Text.Replace("'", "''"))
            End If

            If Trim(txtRemarks.Text) = "" Then
                ws_RemarksSO = ""
            Else
                ws_RemarksSO = Trim(txtRemarks.Text.Replace("'", "''"))
            End If


            If Trim(txtBillingName.Text) = "" Then
                ws_BillingName = ""
            Else
                ws_BillingName = Trim(txtBillingName.Text.Replace("'", "''"))
            End If
            If Trim(txtBillingAddress.Text) = "" Then
                ws_BillingAddress = ""
            Else
                ws_BillingAddress = Trim(txtBillingAddress.Text.Replace("'", "''"))

            End If
            If Trim(txtDeliveryName.Text) = "" Then
                ws_DeliveryName = ""
            Else
                ws_DeliveryName = Trim(txtDeliveryName.Text.Replace("'", "''"))
            End If
            If Trim(txtDeliveryAddress.Text) = "" Then
                ws_DelivereyAddress = ""
            Else
                ws_DelivereyAddress = Trim(txtDeliveryAddress.Text.Replace("'", "''"))
            End If
            If Trim(txtCompanyOrderNo.Text) = "" Then
                ws_CompanyOrderNo = ""
            Else
                ws_CompanyOrderNo = Trim(txtCompanyOrderNo.Text.Replace("'", "''"))
            End If

            ' wd_FinalAmount is a form-level field. The billed total comes from txtTotalAmount,
            ' which the detail buttons refresh through wp_TotalOrderAmount.
            If Trim(txtTotalAmount.Text) = "" Then
                wd_FinalAmount = 0
            Else
                wd_FinalAmount = Trim(txtTotalAmount.Text)
            End If

            ' From here on every statement goes through oAccessTrans, so the header, detail and
            ' payment writes commit or roll back together.
            oAccessTrans.BeginTransaction()
            ' Text columns are wrapped in quotes and numeric columns are not. The WHERE clause
            ' keys on wl_OrhID, which wp_Retrieve took from the selected grid row. pcoID is not
            ' part of this update.
            ws_query = "UPDATE OrderHeader SET orhDate = " & wlqur_date & _
                       ",orhPaymentType_lstID = " & wl_PaymentType & _
                       ",orhPaymentDate = " & wl_PaymentDate & _
                       ",orhAmount = " & wl_ParentPayAmt & _
                       ",orhBank = '" & ws_Bank & _
                       "',orhPaymentNo = " & wl_PayChequeNo & _
                       ",orhBillingName ='" & ws_BillingName & _
                       "',orhBillingAddress ='" & ws_BillingAddress & _
                       "',orhDeliveryName = '" & ws_DeliveryName & _
                       "',orhDeliveryAddress = '" & ws_DelivereyAddress & _
                       "',orhAmountBilled = " & wd_FinalAmount & _
                       ",orhRemarks = '" & ws_RemarksSO & _
                       "',orhCompanyOrderNo = '" & ws_CompanyOrderNo & _
                       "' WHERE orhID = " & wl_OrhID
            oAccessTrans.UpdateStatement(ws_query)

            'Save Datagrid data
            For Each odr_Rows In odt_OrderDetails.Rows

                ' Each detail row is sorted by IsDeleted and ordID. A deleted row with a database
                ' id is removed. A deleted row with ordID 0 was never stored and is skipped. ordID
                ' 0 means a new line to insert, and a positive ordID means an existing line to
                ' update.
                If odr_Rows("IsDeleted") = True Then
                    If odr_Rows("ordID") > 0 Then
                        oAccessTrans.DeleteStatement("DELETE FROM OrderDetail WHERE ordID = " & odr_Rows("ordID"))
                    End If
                ElseIf odr_Rows("ordID") = 0 Then
                    ' New lines are tied to this header through wl_OrhID. The column values are
                    ' concatenated unquoted, so each must already be numeric in the DataTable.
                    oAccessTrans.InsertStatement("INSERT INTO OrderDetail(orhID,proID,ordQty,ordQtyDelivered,ordRate,ordAmount) VALUES " & _
                                                 "(" & wl_OrhID & "," & _
                                                 odr_Rows("proID") & "," & _
                                                 "" & odr_Rows("ordQty") & "," & _
                                                 odr_Rows("ordQtyDelivered") & "," & _
                                                 "" & odr_Rows("ordRate") & "," & _
                                                 odr_Rows("ordAmount") & ")")
                ElseIf odr_Rows("ordID") > 0 Then
                    ' An existing line is overwritten in full from its DataTable row, keyed on its
                    ' own ordID.
                    oAccessTrans.UpdateStatement("UPDATE OrderDetail SET " & _
                                                       " proID = " & odr_Rows("proID") & "," & _
                                                       " ordQty = " & odr_Rows("ordQty") & "," & _
                                                       " ordQtyDelivered = " & odr_Rows("ordQtyDelivered") & "," & _
                                                       " ordRate = " & odr_Rows("ordRate") & "," & _
                                                       " ordAmount = " & odr_Rows("ordAmount") & " " & " WHERE ordID = " & odr_Rows("ordID") & "")
                End If

            Next
            ' Runs before the commit, so a failure in the payment update also undoes the header
            ' and detail writes above.
            wp_EditParentPayment()
            oAccessTrans.CommitTransaction()

        Catch Ex As Exception
            ' Rolling back first and then using a bare Throw passes the original exception, with
            ' its stack, to the caller.
            oAccessTrans.RollbackTransaction()
            Throw
        Finally

            '; We will dispose all the objects that we have used here
            ws_query = Nothing
            wlqur_date = Nothing
            wl_PaymentDate = Nothing
            ws_Bank = Nothing
            ws_BillingName = Nothing
            ws_BillingAddress = Nothing
            ws_DeliveryName = Nothing
            ws_DelivereyAddress = Nothing
            ws_RemarksSO = Nothing
            ws_CompanyOrderNo = Nothing
            wl_ParentPayAmt = Nothing
            ' wd_FinalAmount is form-level rather than local, so this resets it to 0 after every
            ' edit attempt.
            wd_FinalAmount = Nothing
            wl_PayChequeNo = Nothing
            wl_PaymentType = Nothing

        End Try

    End Sub

    ''' <summary>
    ''' Loads the order grid, then the parent company and payment mode combos. Errors are shown
    ''' instead of thrown, so the form still opens with whatever did load.
    ''' </summary>
    Private Sub wp_Fill() Implements ITransaction.wp_Fill
        '****************************************************************************************************************
        'Purpose    :   to populate the data grid
        'Tables Used:   OrderHeader,parent company
        '************************************************************************************************************
        Try

            'populate datagrid
            wp_FillGridSMOrder()
            wp_FillComboPC()
            wp_FillComboPayMode()

        Catch Ex As Exception
            MsgBox(Ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally


        End Try
    End Sub

    ''' <summary>
    ''' Clears the form, then loads the order selected in grdSMOrder into the controls, its lines
    ''' into odt_OrderDetails, and its parent payment. The header query also filters on
    ''' comm_lw_depID and comm_lw_YearID, while the detail query filters on orhID alone.
    ''' </summary>
    Private Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
        '***********************************************************************************************************************************
        'Purpose    :   to retrieve the selected row from the data grid
        'Tables Used:   Order Header
        '***********************************************************************************************************************************

        Dim ws_QueryString As String = "" 'Holds the queries to be used
        Dim odt_SMOrder As New DataTable

        Try
            ' Clearing first means that if the header query returns no row, the controls show the
            ' cleared state instead of the previous order.
            wp_Clear()
            'we do this so as to be able to retrieve the id 
            wl_OrhID = grdSMOrder.CurrentRow.Cells("orhID").Value
            'Here we find out from the database that wat we need to display in the textboxes
            ws_QueryString = "SELECT orhNumber,orhDate,pcoID,orhPaymentType_lstID,orhPaymentDate,orhAmount,orhBank,orhPaymentNo,orhBillingName,orhBillingAddress,orhDeliveryName,orhDeliveryAddress,orhAmountBilled," & _
                             "orhRemarks,orhCompanyOrderNo,orhCancelledDate,orhCancelledReason FROM OrderHeader" & _
                             " WHERE depID = " & comm_lw_depID & " AND YearID = " & comm_lw_YearID & " AND orhID = " & wl_OrhID

            'Now we pass the above sql string and datatable
            clsDataStore.Access.FillStatement(ws_QueryString, odt_SMOrder)
            ' Each nullable column falls back to a default: blank for text, 0 for amount and
            ' number boxes, today for dates.
            If odt_SMOrder.Rows.Count > 0 Then
                ' A header with no number yet shows "NEW" in the order number box.
                If odt_SMOrder.Rows(0).IsNull("orhNumber") = True Then
                    txtSMOrderNo.Text = "NEW"
                Else
                    txtSMOrderNo.Text = odt_SMOrder.Rows(0)("orhNumber")
                End If

                If odt_SMOrder.Rows(0).IsNull("orhDate") = True Then
                    dtpSMOrderDate.Value = Today
                Else
                    dtpSMOrderDate.Value = odt_SMOrder.Rows(0)("orhDate")
                End If
                If odt_SMOrder.Rows(0).IsNull("pcoID") = True Then
                    cboParentCompany.SelectedValue = 0
                Else
                    ' wl_PcoID is kept in step with the combo. lblDisplay copies the combo's text
                    ' after the selection is set.
                    wl_PcoID = odt_SMOrder.Rows(0)("pcoID")
                    cboParentCompany.SelectedValue = odt_SMOrder.Rows(0)("pcoID")
                    lblDisplay.Text = cboParentCompany.Text
                End If

                If odt_SMOrder.Rows(0).IsNull("orhPaymentType_lstID") = True Then
                    cboPaymentType.SelectedValue = 0
                Else
                    cboPaymentType.SelectedValue = odt_SMOrder.Rows(0)("orhPaymentType_lstID")
                End If
                ' A null payment date leaves the picker unchecked, so a later wp_Edit writes NULL
                ' again instead of today's date.
                If odt_SMOrder.Rows(0).IsNull("orhPaymentDate") = True Then
                    dtpPaymentDate.Value = Today()
                    dtpPaymentDate.Checked = False
                Else
                    dtpPaymentDate.Value = odt_SMOrder.Rows(0)("orhPaymentDate")
                    dtpPaymentDate.Checked = True
                End If

                If odt_SMOrder.Rows(0).IsNull("orhBank") = True Then
                    txtBankName.Text = ""
                Else
                    txtBankName.Text = odt_SMOrder.Rows(0)("orhBank")
                End If

                If odt_SMOrder.Rows(0).IsNull("orhPaymentNo") = True Then
                    ' Assigning 0 shows "0", which wp_Edit reads back as cheque number 0.
                    txtChequeNo.Text = 0
                Else
                    txtChequeNo.Text = odt_SMOrder.Rows(0)("orhPaymentNo")
                End If

                If odt_SMOrder.Rows(0).IsNull("orhRemarks") = True Then
                    txtRemarks.Text = ""
                Else
                    txtRemarks.Text = odt_SMOrder.Rows(0)("orhRemarks")
                End If

                If odt_SMOrder.Rows(0).IsNull("orhAmount") = True Then
                    txtAmount.Text = 0
                Else
                    txtAmount.Text = odt_SMOrder.Rows(0)("orhAmount")
                End If

                If odt_SMOrder.Rows(0).IsNull("orhCompanyOrderNo") = True Then
                    txtCompanyOrderNo.Text = ""
                Else
                    txtCompanyOrderNo.Text = odt_SMOrder.Rows(0)("orhCompanyOrderNo")
                End If

                If odt_SMOrder.Rows(0).IsNull("orhBillingName") = True Then
                    txtBillingName.Text = ""
                Else
                    txtBillingName.Text = odt_SMOrder.Rows(0)("orhBillingName")
                End If
                If odt_SMOrder.Rows(0).IsNull("orhBillingAddress") = True Then
                    txtBillingAddress.Text = ""
                Else
                    txtBillingAddress.Text = odt_SMOrder.Rows(0)("orhBillingAddress")
                End If

                If odt_SMOrder.Rows(0).IsNull("orhDeliveryName") = True Then
                    txtDeliveryName.Text = ""
                Else
                    txtDeliveryName.Text = odt_SMOrder.Rows(0)("orhDeliveryName")
                End If

                If odt_SMOrder.Rows(0).IsNull("orhDeliveryAddress") = True Then
                    txtDeliveryAddress.Text = ""
                Else
                    txtDeliveryAddress.Text = odt_SMOrder.Rows(0)("orhDeliveryAddress")
                End If

                If odt_SMOrder.Rows(0).IsNull("orhAmountBilled") = True Then
                    txtTotalAmount.Text = 0
                Else
                    txtTotalAmount.Text = odt_SMOrder.Rows(0)("orhAmountBilled")
                End If
                ' The cancel labels appear only for a cancelled order. They show the date and
                ' reason across three lines.
                If odt_SMOrder.Rows(0).IsNull("orhCancelledDate") = True Then
                    lblCancelRemarks.Visible = False
                    lblCancelTitle.Visible = False
                Else
                    lblCancelRemarks.Visible = True
                    lblCancelTitle.Visible = True
                    lblCancelRemarks.Text = "Cancelled Date: " & odt_SMOrder.Rows(0)("orhCancelledDate") & vbNewLine & _
                        "Cancelled Reason: " & vbNewLine & _
                        odt_SMOrder.Rows(0)("orhCancelledReason")
                End If

            End If
            ' The parent company combo is locked once an existing order is loaded, since the
            ' header update in wp_Edit does not write pcoID.
            cboParentCompany.Enabled = False

            ' The LEFT JOIN keeps detail lines whose product row is missing, with proName null.
            ws_QueryString = "SELECT OrderDetail.ordID, OrderDetail.orhID, Product.proName, OrderDetail.proID, OrderDetail.ordQty, OrderDetail.ordRate, OrderDetail.ordAmount, OrderDetail.ordQtyDelivered FROM OrderDetail LEFT JOIN Product ON " & _
                " OrderDetail.proID = Product.proID WHERE orhID = " & wl_OrhID
            ' Fills the form-level odt_OrderDetails, the same table the detail dialog edits and
            ' wp_Edit walks when saving.
            clsDataStore.Access.FillStatement(ws_QueryString, odt_OrderDetails)
            wp_RetParentPayment()

            ' Selects the order number text so typing replaces it.
            txtSMOrderNo.SelectAll()

        Catch Ex As Exception
            MsgBox(Ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally

            ws_QueryString = Nothing
            odt_SMOrder = Nothing
        End Try
    End Sub
#End Region

#Region "Pay Order Events"

    ''' <summary>
    ''' Applies rights or laptop restrictions and the license date limit first. Then wp_Fill, the
    ''' table setup, grid styles, department details and edition settings run in that order, and
    ''' wp_TrialCount runs last. Any error is shown and the form stays open.
    ''' </summary>
    Private Sub frmStockMaintainance_Order_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '********************************************************************************
        'Purpose    :   To Load the events available in the form
        '*********************************************************************************

        Try
            'This will display the logo on parent form
            Me.Icon = My.Resources.GalbetiaLogo

            'Rights Management
            If bg_Laptop <> True Then
                wp_CheckRightsOnLoad()
            ElseIf bg_Laptop = True Then
                ' In laptop mode, toolbar items at positions 2, 6 and 8 and both cancel controls
                ' are disabled instead of running the rights check. Changing the order of
                ' tsSMOrder's items changes which buttons these indexes hit.
                tsSMOrder.Items(2).Enabled = False
                tsSMOrder.Items(6).Enabled = False
                tsSMOrder.Items(8).Enabled = False
                btnCancelSMOrder.Enabled = False
                tsbcancelorder.Enabled = False
            End If

            ' For license types other than 0 and 4, the order date cannot be set past
            ' og_License.ExpiryDate.
            If lg_LicenseType <> 4 And lg_LicenseType <> 0 Then
                dtpSMOrderDate.MaxDate = og_License.ExpiryDate
            End If


            wp_CheckRightsView()

            '; Call populate grid and combos
            wp_Fill()
            'Populate Datatable attributes
            wp_DataTable()

            wp_AddTableStyles()

            wp_GetDepDetails()

            wp_SetControlEdition()

            wp_TrialCount()
        Catch Ex As Exception
            MsgBox(Ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            '; We will dispose all the objects that we have used here

        End Try

    End Sub

    Private Sub tsbNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbNew.Click
        '********************************************************************************
        'Purpose    :   This sub will allow the user to enter new data.
        '*********************************************************************************

        Try
            ' Rights are checked again outside laptop mode before the form is cleared for a new
            ' entry.
            If bg_Laptop <> True Then
                wp_CheckRightsOnNew()
                wp_CheckRightsOnLoad()
            End If
            wp_Clear()
            wp_GetDepDetails()
            ' Deselecting the grid leaves no order row highlighted while a new one is entered.
            grdSMOrder.ClearSelection()
            cboParentCompany.Focus()
        Catch Ex As Exception
            MsgBox(Ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            '; We will dispose all the objects that we have used here

        End Try
    End Sub

    Private Sub tsbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClose.Click
        '****************************************************************************************************************
        'Purpose    :   This sub will close the window.
        '***************************************************************************************************************

        Try
            Me.Close()
        Catch Ex As Exception
            MsgBox(Ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            '; We will dispose all the objects that we have used here

        End Try
    End Sub

    ''' <summary>
    ''' For license type 0, saving is blocked once the trial row count reaches log_DataLock.
    ''' Otherwise wf_Isvalid must pass, and then wl_OrhID chooses add or edit. After a successful
    ''' save the grid is reloaded, the form cleared and rights reapplied.
    ''' </summary>
    Private Sub tsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSave.Click
        Me.Cursor = Cursors.WaitCursor
        '***************************************************************************
        'Purpose    :   TO SAVE THE ADDED/EDITED INFORMATION TO THE DATABASE

        Try
            If lg_LicenseType = 0 Then
                Dim wl_TrialCnt, wl_MsgEvent As Long
                Dim query As String
                Dim ws_body As String

                ' Only headers with orhBillingType_lstID = 2 count toward the trial limit.
                query = ("SELECT COUNT(1) FROM OrderHeader WHERE orhBillingType_lstID = 2")
                wl_TrialCnt = clsDataStore.Access.GetSingleValue(query)
                ' If log_DataLock were 5 and five such headers existed, 5 >= 5 would stop the save
                ' here.
                If wl_TrialCnt >= log_DataLock Then
                    wl_MsgEvent = MsgBox("You have reached the maximum limit of 10 trial entries." & vbNewLine & "If you wish to purchase kindly mail us at sales@vendor.example" & vbNewLine & vbNewLine & "Do you wish to mail now ?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "ORGANiZER")
                    If wl_MsgEvent = vbYes Then
                        ws_body = "mailto:sales@vendor.example orders@vendor.example?subject=Intersted to buy Organizer " & Product_Edition & " Edition"
                        Me.Cursor = Cursors.WaitCursor
                        ' On Yes, the mailto text is passed to wp_ProcessInfo.
                        wp_ProcessInfo(ws_body)
                        Me.Cursor = Cursors.Arrow
                    End If
                    ' Returns without validating or saving anything.
                    Exit Sub
                End If
            End If

            If wf_Isvalid() = True Then
                ' wl_OrhID 0 means the form holds a new order. A value set by wp_Retrieve takes
                ' the edit path.
                If wl_OrhID = 0 Then
                    wp_Add()
                Else
                    wp_Edit()
                End If

                'Populate Datatable attributes
                wp_FillGridSMOrder()
                wp_Clear()
                wp_CheckRightsOnLoad()

                wp_TrialCount()
                cboParentCompany.Focus()

            End If

        Catch Ex As Exception
            MsgBox(Ex.Message, MsgBoxStyle.Critical, "ORGANiZER")

        End Try
        ' Restores the cursor after both success and a caught error.
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsbDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbDelete.Click
        '**************************************************************************************
        'Purpose    :   TO DELETE INFORMATION FROM THE DATABASE

        Try

            ' All delete logic lives in wp_Delete. This handler only shows its exceptions.
            wp_Delete()

        Catch Ex As Exception
            MsgBox(Ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally

        End Try
    End Sub

    Private Sub btnCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy.Click
        'purpose to copy the billing address and billing name to delivery details

        Try
            ' Copies the billing name and address over whatever delivery details were already
            ' entered.
            txtDeliveryName.Text = txtBillingName.Text
            txtDeliveryAddress.Text = txtBillingAddress.Text
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

#End Region

#Region "Order Details Events"

    ''' <summary>
    ''' Opens the detail dialog with StaticID 0 and hands it the form's own odt_OrderDetails
    ''' reference, so rows the dialog adds land in the table that wp_Edit later saves. The total is
    ''' then recomputed.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim objfrmDBOrderDetails As New frmDBOrderDetails
        Try
            objfrmDBOrderDetails.StaticID = 0
            objfrmDBOrderDetails.odt_OrderDet = odt_OrderDetails
            objfrmDBOrderDetails.ShowDialog()
            wp_TotalOrderAmount()


        Catch Ex As Exception
            MsgBox(Ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ' The dialog is disposed whether or not it raised an error.
            objfrmDBOrderDetails.Dispose()
            objfrmDBOrderDetails = Nothing
        End Try
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Dim objfrmDBOrderDetails As New frmDBOrderDetails
        Try
            ' With an empty grid there is no current row to read, so the handler stops here.
            If grdSMOrderDetails.RowCount = 0 Then
                MsgBox("Please select a record to edit", MsgBoxStyle.Exclamation, "ORGANiZER")
                Exit Sub
            End If

            ' The dialog gets the ODStaticID of the current grid row so it can find that row in
            ' the shared table.
            objfrmDBOrderDetails.StaticID = grdSMOrderDetails.CurrentRow.Cells("ODStaticID").Value
            objfrmDBOrderDetails.odt_OrderDet = odt_OrderDetails
            objfrmDBOrderDetails.ShowDialog()
            wp_TotalOrderAmount()
        Catch Ex As Exception
            MsgBox(Ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            objfrmDBOrderDetails.Dispose()
            objfrmDBOrderDetails = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Marks a line as deleted instead of removing it, so wp_Edit can still send a DELETE for lines
    ''' that have a positive ordID.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim wl_ODStaticID As Long
        Try
            If grdSMOrderDetails.RowCount = 0 Then
                MsgBox("Please select a record to delete", MsgBoxStyle.Exclamation, "ORGANiZER")
                Exit Sub
            End If


            wl_ODStaticID = grdSMOrderDetails.CurrentRow.Cells("ODStaticID").Value
            ' Rows.Find searches the table's primary key, so ODStaticID values must be that key.
            ' If no row matches, Find returns Nothing and the resulting exception is shown by the
            ' catch.
            odt_OrderDetails.Rows.Find(wl_ODStaticID).Item("IsDeleted") = True
            ' The total is recomputed after the line is marked as deleted.
            wp_TotalOrderAmount()
        Catch Ex As Exception
            MsgBox(Ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            wl_ODStaticID = Nothing
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Keeps a single parent company form as an MDI child of ow_Main, creating it only when
    ''' objfrmPCompany is Nothing and otherwise focusing the existing one.
    ''' </summary>
    Private Sub btnAddPC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddPC.Click
        Me.Cursor = Cursors.WaitCursor
        Try

            If IsNothing(objfrmPCompany) Then
                'it opens a new instance thru the menu only if the form is currently not present 
                'in memeory

                objfrmPCompany = New frmPCompany
                objfrmPCompany.MdiParent = ow_Main
                objfrmPCompany.Show()

            Else
                objfrmPCompany.Focus()

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

End Class
End Namespace
