Option Explicit On
Imports CrystalDecisions.CrystalReports.Engine
Namespace Organizer
Partial Public Class frmDirectBilling_Order
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    ''' <summary>
    ''' Saves, loads and edits direct-billing orders on this form, keeping one order header in the
    ''' controls and its lines in the shared odt_OrderDetails table. wp_Retrieve takes the order id
    ''' from the grid's current row into wl_OrhID, fills the header controls and loads the lines.
    ''' Save handlers call wp_Add when wl_OrhID is zero and wp_Edit otherwise; wp_Edit writes the
    ''' header and replays each line's insert, update or delete inside one transaction. After a save
    ''' the grid is refilled and the form cleared. btnAdd_Click lets a dialog add lines to the same
    ''' table, and the total is recomputed afterwards.
    ''' </summary>
    Private Sub wp_Edit() Implements ITransaction.wp_Edit
        Dim wl_ParID As Long, wl_PcoID As Long, wl_CusID As Long, wl_PctID As Long
        Dim wl_PctChequeNo As Long
        Dim wdt_Date As String, wdt_PayDate As String
        Dim wl_PctAmount As Double
        Dim wtr_SqlStatment As String
        Dim wsql_StmtMain As String
        Dim wl_TotalAmount As Double
        Dim wsql_Customer As String
        Dim wsql_Bank As String
        Dim wsql_OrderNo As String
        Dim wsql_Remarks As String
        Dim wsql_BillingName As String
        Dim wsql_BillingAddress As String
        Dim wsql_DeliveryName As String
        Dim wsql_DeliveryAddress As String
        Dim wsql_CompanyOrderNo As String
        Try
            ' Dates go into the SQL as quoted yyyy/MM/dd literals. The payment date below becomes
            ' the bare word NULL when its picker is unchecked, so that column is cleared rather
            ' than set.
            wdt_Date = "'" & Format(Me.dtpOrderDate.Value.Date, "yyyy/MM/dd") & "'"
            ' A combo with no selection contributes 0 instead of failing on a Nothing value; the
            ' same rule holds for the customer and payment type combos.
            If IsNothing(cboParentCompany.SelectedValue) Then
                wl_PcoID = 0
            Else
                wl_PcoID = cboParentCompany.SelectedValue
            End If
            If IsNothing(Me.cboCustomer.SelectedValue) Then
                wl_ParID = 0
            Else
                wl_ParID = Me.cboCustomer.SelectedValue
            End If
            If IsNothing(cboPaymentType.SelectedValue) Then
                wl_PctID = 0
            Else
                wl_PctID = cboPaymentType.SelectedValue
            End If
            If dtpPaymentDate.Checked = True Then
                wdt_PayDate = "'" & Format(Me.dtpPaymentDate.Value.Date, "yyyy/MM/dd") & "'"
            Else
                wdt_PayDate = "NULL"
            End If
            ' Blank amount text stores 0. Other text is converted implicitly to Double, so
            ' non-numeric input throws before any statement runs and ends in the Catch below.
            If Trim(txtAmount.Text) = "" Then
                wl_PctAmount = 0
            Else
                wl_PctAmount = Trim(txtAmount.Text)
            End If
            ' The cheque number is held as a Long, so text such as 00123 is saved as 123, and text
            ' with non-digits throws.
            If Trim(txtChequeNo.Text) = "" Then
                wl_PctChequeNo = 0
            Else
                wl_PctChequeNo = Trim(txtChequeNo.Text)
            End If
            ' Free-text fields double each single quote, so it's becomes it''s and stays inside
            ' the quoted SQL literal. Blank text is saved as an empty string, not NULL.
            If Trim(txtBankName.Text) = "" Then
                wsql_Bank = ""
            Else
                wsql_Bank = Trim(txtBankName.Text.Replace("'", "''"))
            End If
            If Trim(txtRemarks.Text) = "" Then
                wsql_Remarks = ""
            Else
                wsql_Remarks = Trim(txtRemarks.Text.Replace("'", "''"))
            End If
            If Trim(txtBillingName.Text) = "" Then
                wsql_BillingName = ""
            Else
                wsql_BillingName = Trim(txtBillingName.Text.Replace("'", "''"))
            End If
            If Trim(txtBillingAddress.Text) = "" Then
                wsql_BillingAddress = ""
            Else
                wsql_BillingAddress = Trim(txtBillingAddress.Text.Replace("'", "''"))
            End If
            If Trim(txtDeliveryName.Text) = "" Then
                wsql_DeliveryName = ""
            Else
                wsql_DeliveryName = Trim(txtDeliveryName.Text.Replace("'", "''"))
            End If
            If Trim(txtDeliveryAddress.Text) = "" Then
                wsql_DeliveryAddress = ""
            Else
                wsql_DeliveryAddress = Trim(txtDeliveryAddress.Text.Replace("'", "''"))
            End If
            If Trim(txtCompanyOrderNo.Text) = "" Then
                wsql_CompanyOrderNo = ""
            Else
                wsql_CompanyOrderNo = Trim(txtCompanyOrderNo.Text.Replace("'", "''"))
            End If
            ' The grand total follows the same blank-means-zero rule as the payment amount.
            If Trim(txtTotalAmount.Text) = "" Then
                wl_TotalAmount = 0
            Else
                wl_TotalAmount = Trim(txtTotalAmount.Text)
            End If
            ' The header update and every line change share this transaction, so a failure in any
            ' line statement also undoes the header change.
            oAccessTrans.BeginTransaction()

            ' The customer is not part of this update. Only the header row for wl_OrhID changes,
            ' and orhAmountBilled and orhAmountPaid both receive the same total.
            wsql_StmtMain = "UPDATE OrderHeader SET orhDate = " & wdt_Date & ",pcoID = " & wl_PcoID & ",orhPaymentType_lstID = " & wl_PctID & _
                            ",orhPaymentDate = " & wdt_PayDate & ",orhAmount = " & wl_PctAmount & ",orhBank = '" & wsql_Bank & "',orhPaymentNo = " & _
                            wl_PctChequeNo & ",orhBillingName ='" & wsql_BillingName & "',orhBillingAddress ='" & wsql_BillingAddress & _
                            "',orhDeliveryName = '" & wsql_DeliveryName & "',orhDeliveryAddress = '" & wsql_DeliveryAddress & "',orhAmountBilled = " & _
                            wl_TotalAmount & ",orhAmountPaid = " & wl_TotalAmount & ",orhRemarks = '" & wsql_Remarks & "',orhCompanyOrderNo = '" & _
                             wsql_CompanyOrderNo & "' WHERE orhID = " & wl_OrhID
            oAccessTrans.UpdateStatement(wsql_StmtMain)
            ' Each row's state decides its statement. Deleted rows with a positive ordID are
            ' deleted. Deleted rows with ordID 0 were never stored and are skipped. Live rows with
            ' ordID 0 are inserted under wl_OrhID, and live rows with a positive ordID are
            ' updated.
            For Each wrow As DataRow In odt_OrderDetails.Rows
                If wrow("IsDeleted") = True Then
                    If wrow("ordID") > 0 Then oAccessTrans.DeleteStatement("DELETE FROM OrderDetail WHERE ordID = " & wrow("ordID"))
                Else
                    If wrow("ordID") = 0 Then
                        oAccessTrans.InsertStatement("INSERT INTO OrderDetail(orhID,proID,ordQty,ordQtyDelivered,ordRate,ordAmount) VALUES (" & wl_OrhID & "," & wrow("proID") & "," & "" & wrow("ordQty") & "," & wrow("ordQtyDelivered") & "," & "" & wrow("ordRate") & "," & wrow("ordAmount") & ")")
                    Else
                        If wrow("ordID") > 0 Then
                            oAccessTrans.UpdateStatement("UPDATE OrderDetail SET  proID = " & wrow("proID") & "," & " ordQty = " & wrow("ordQty") & "," & " ordQtyDelivered = " & wrow("ordQtyDelivered") & "," & " ordRate = " & wrow("ordRate") & "," & " ordAmount = " & wrow("ordAmount") & " " & " WHERE ordID = " & wrow("ordID") & "")
                        End If
                    End If

                End If
            Next
            ' Reached only when the header statement and every line statement have succeeded.
            oAccessTrans.CommitTransaction()
        Catch ex As Exception
            ' Rolls back and rethrows, so the calling save handler's Catch shows the message. It
            ' also skips the handler's grid refresh and clear, leaving the user's input on the
            ' form.
            oAccessTrans.RollbackTransaction()
            Throw
        Finally
            wsql_StmtMain = Nothing
            wdt_Date = Nothing
            wdt_PayDate = Nothing
            wsql_Bank = Nothing
            wsql_BillingName = Nothing
            wsql_BillingAddress = Nothing
            wsql_DeliveryName = Nothing
            wsql_DeliveryAddress = Nothing
            wsql_Remarks = Nothing
            wsql_CompanyOrderNo = Nothing
            wl_PctAmount = Nothing
            wl_TotalAmount = Nothing
            wl_PctChequeNo = Nothing
            wl_PctID = Nothing
            wl_ParID = Nothing
            wl_PcoID = Nothing
        End Try
    End Sub

    Private Sub wp_Fill() Implements ITransaction.wp_Fill
        Try
            ' The fill calls run in this order. An exception in one stops the rest and is shown as
            ' a message rather than passed to the caller.
            wp_FillGridDBOrder()
            wp_FillComboPC()
            wp_FillComboCus()
            wp_FillComboPayMode()
            wp_FillComboCusSearch()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
        Dim wsql_Statement As String
        Dim wdt_DirectBillingHeader As New DataTable
        Try
            ' The form is cleared first so values from a previously shown order do not remain
            ' where this order's fields are null.
            wp_Clear()
            ' Sets the shared wl_OrhID that wp_Edit later uses in its WHERE clause. With no
            ' current grid row this throws and is reported by the Catch.
            wl_OrhID = grdDBOrder.CurrentRow.Cells("orhID").Value
            ' Only headers whose orhBillingType_lstID is 1 match. The LEFT JOIN keeps a header
            ' that has no customer row, giving a null cusName.
            wsql_Statement = " SELECT OrderHeader.orhID, OrderHeader.orhNumber, OrderHeader.orhDate, OrderHeader.pcoID, " & _
                                "OrderHeader.orhPaymentType_lstID, Customer.cusName, OrderHeader.orhPaymentDate, " & _
                                "OrderHeader.orhAmount, OrderHeader.orhBank, OrderHeader.orhPaymentNo, OrderHeader.orhBillingName, " & _
                                "OrderHeader.orhBillingAddress, OrderHeader.orhDeliveryName, OrderHeader.orhDeliveryAddress, " & _
                                "OrderHeader.orhAmountBilled, OrderHeader.orhRemarks, OrderHeader.orhCompanyOrderNo, Orderheader.orhCancelledDate, " & _
                                "OrderHeader.orhCancelledReason " & _
                                "FROM OrderHeader LEFT JOIN Customer ON OrderHeader.cusId = Customer.cusID " & _
                                "WHERE OrderHeader.orhBillingType_lstID = 1 " & _
                                "AND orhID = " & wl_OrhID
            Call clsDataStore.Access.FillStatement(wsql_Statement, wdt_DirectBillingHeader)
            ' When no header matches, the controls keep their cleared values, but the combos are
            ' still disabled and the lines are still loaded below.
            If wdt_DirectBillingHeader.Rows.Count > 0 Then
                ' A header without an order number is shown as NEW.
                If wdt_DirectBillingHeader.Rows(0).IsNull("orhNumber") = True Then
                    Me.txtOrderNo.Text = "NEW"
                Else
                    Me.txtOrderNo.Text = wdt_DirectBillingHeader.Rows(0)("orhNumber")
                End If
                If wdt_DirectBillingHeader.Rows(0).IsNull("orhDate") = True Then
                    Me.dtpOrderDate.Value = Today
                Else
                    Me.dtpOrderDate.Value = wdt_DirectBillingHeader.Rows(0)("orhDate")
                End If
                If wdt_DirectBillingHeader.Rows(0).IsNull("pcoID") = True Then
                    cboParentCompany.SelectedValue = 0
                Else
                    cboParentCompany.SelectedValue = wdt_DirectBillingHeader.Rows(0)("pcoID")
                End If
                ' The customer combo is set by display text, and lblDisplay is only updated when a
                ' name exists.
                If wdt_DirectBillingHeader.Rows(0).IsNull("cusName") = True Then
                    cboCustomer.Text = ""
                Else
                    cboCustomer.Text = wdt_DirectBillingHeader.Rows(0)("cusName")
                    Me.lblDisplay.Text = wdt_DirectBillingHeader.Rows(0)("cusName")
                End If

                If wdt_DirectBillingHeader.Rows(0).IsNull("orhPaymentType_lstID") = True Then
                    cboPaymentType.SelectedValue = 0
                Else
                    cboPaymentType.SelectedValue = wdt_DirectBillingHeader.Rows(0)("orhPaymentType_lstID")
                End If
                ' An unchecked payment picker marks a null date. wp_Edit writes NULL for it, so a
                ' stored null date comes back unchanged after a load and save.
                If wdt_DirectBillingHeader.Rows(0).IsNull("orhPaymentDate") = True Then
                    Me.dtpPaymentDate.Value = Today
                    Me.dtpPaymentDate.Checked = False
                Else
                    Me.dtpPaymentDate.Value = wdt_DirectBillingHeader.Rows(0)("orhPaymentDate")
                    Me.dtpPaymentDate.Checked = True
                End If

                If wdt_DirectBillingHeader.Rows(0).IsNull("orhBank") = True Then
                    Me.txtBankName.Text = ""
                Else
                    Me.txtBankName.Text = wdt_DirectBillingHeader.Rows(0)("orhBank")
                End If
                ' A null payment number is shown as 0, which wp_Edit then stores as 0 rather than
                ' null; the amount fields below behave the same way.
                If wdt_DirectBillingHeader.Rows(0).IsNull("orhPaymentNo") = True Then
                    Me.txtChequeNo.Text = 0
                Else
                    Me.txtChequeNo.Text = wdt_DirectBillingHeader.Rows(0)("orhPaymentNo")
                End If
                If wdt_DirectBillingHeader.Rows(0).IsNull("orhRemarks") = True Then
                    Me.txtRemarks.Text = ""
                Else
                    Me.txtRemarks.Text = wdt_DirectBillingHeader.Rows(0)("orhRemarks")
                End If
                If wdt_DirectBillingHeader.Rows(0).IsNull("orhAmount") = True Then
                    Me.txtAmount.Text = 0
                Else
                    Me.txtAmount.Text = wdt_DirectBillingHeader.Rows(0)("orhAmount")
                End If
                If wdt_DirectBillingHeader.Rows(0).IsNull("orhCompanyOrderNo") = True Then
                    Me.txtCompanyOrderNo.Text = ""
                Else
                    Me.txtCompanyOrderNo.Text = wdt_DirectBillingHeader.Rows(0)("orhCompanyOrderNo")
                End If
                If wdt_DirectBillingHeader.Rows(0).IsNull("orhBillingName") = True Then
                    Me.txtBillingName.Text = ""
                Else
                    Me.txtBillingName.Text = wdt_DirectBillingHeader.Rows(0)("orhBillingName")
                End If
                If wdt_DirectBillingHeader.Rows(0).IsNull("orhBillingAddress") = True Then
                    Me.txtBillingAddress.Text = ""
                Else
                    Me.txtBillingAddress.Text = wdt_DirectBillingHeader.Rows(0)("orhBillingAddress")
                End If
                If wdt_DirectBillingHeader.Rows(0).IsNull("orhDeliveryName") = True Then
                    Me.txtDeliveryName.Text = ""
                Else
                    Me.txtDeliveryName.Text = wdt_DirectBillingHeader.Rows(0)("orhDeliveryName")
                End If
                If wdt_DirectBillingHeader.Rows(0).IsNull("orhDeliveryAddress") = True Then
                    Me.txtDeliveryAddress.Text = ""
                Else
                    Me.txtDeliveryAddress.Text = wdt_DirectBillingHeader.Rows(0)("orhDeliveryAddress")
                End If
                If wdt_DirectBillingHeader.Rows(0).IsNull("orhAmountBilled") = True Then
                    Me.txtTotalAmount.Text = 0
                Else
                    Me.txtTotalAmount.Text = wdt_DirectBillingHeader.Rows(0)("orhAmountBilled")
                End If
                ' The cancellation labels appear only for orders with a cancelled date, showing
                ' the date and reason on separate lines.
                If wdt_DirectBillingHeader.Rows(0).IsNull("orhCancelledDate") = True Then
                    Me.lblCancelRemarks.Visible = False
                    Me.lblCancelTitle.Visible = False
                Else
                    Me.lblCancelRemarks.Visible = True
                    Me.lblCancelTitle.Visible = True
                    Me.lblCancelRemarks.Text = "Cancelled Date: " & wdt_DirectBillingHeader.Rows(0)("orhCancelledDate") & vbCrLf & "Cancelled Reason: " & vbCrLf & wdt_DirectBillingHeader.Rows(0)("orhCancelledReason")
                End If
            End If
            ' Customer and parent company are locked once an order is loaded. wp_Edit still reads
            ' the parent company combo's value and writes it back.
            Me.cboCustomer.Enabled = False
            Me.cboParentCompany.Enabled = False
            'Select from Order detail
            wsql_Statement = "SELECT OrderDetail.ordID, OrderDetail.orhID, Product.proName, OrderDetail.proID, " & _
                                "OrderDetail.ordQty, OrderDetail.ordRate, OrderDetail.ordAmount, OrderDetail.ordQtyDelivered " & _
                                "FROM OrderDetail LEFT JOIN Product ON OrderDetail.proID = Product.proID " & _
                                "WHERE orhID = " & wl_OrhID
            ' The lines go into the shared odt_OrderDetails table that wp_Edit later walks row by
            ' row using ordID and IsDeleted.
            Call clsDataStore.Access.FillStatement(wsql_Statement, odt_OrderDetails)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            wdt_DirectBillingHeader = Nothing
            wsql_Statement = Nothing
        End Try
    End Sub

    Private Sub frmDirectBilling_Order_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Icon = My.Resources.GalbetiaLogo
            '-------------------------------------------------------------------
            'Code added for checking rights for laptop version on 17 March 2010
            '-------------------------------------------------------------------
            If bg_Laptop = False Then
                ' Outside the laptop mode, rights decide the toolbar state. In laptop mode,
                ' saving, deleting and cancelling are switched off outright below.
                wp_CheckRightsOnLoad()
            ElseIf bg_Laptop = True Then
                tsDBOrder.Items(2).Enabled = False  'tsbSave
                tsDBOrder.Items(6).Enabled = False  'tsbSaveprint
                tsDBOrder.Items(8).Enabled = False  'tsbDelete
                btnCancelDBOrder.Enabled = False
                tsbcancelorder.Enabled = False
            End If
            'Lock the Data After Expiry
            If lg_LicenseType <> 4 And lg_LicenseType <> 0 Then
                Me.dtpOrderDate.MaxDate = og_License.ExpiryDate
            End If
            'Check Rights for View on Load
            wp_CheckRightsView()
            ' Runs after the rights and licence checks, followed by table setup, styles and the
            ' trial count, in that order.
            wp_Fill()
            wp_DataTable()
            wp_AddTableStyles()
            wp_TrialCount()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub tsbNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbNew.Click
        Try
            ' Rights are rechecked only outside the laptop mode, matching the load handler.
            If bg_Laptop = False Then
                wp_CheckRightsOnNew()
                wp_CheckRightsOnLoad()
            End If
            wp_Clear()
            ' Deselects grid rows so no earlier order appears selected while a new one is entered.
            grdDBOrder.ClearSelection()
            cboParentCompany.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub tsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSave.Click
        Me.Cursor = Cursors.WaitCursor
        Dim wsql_Statement As String
        Dim wl_Count As Long
        Dim wl_Result As Long
        Dim wsql_Body As String
        Try
            ' With licence type 0, saving stops once the count of headers with billing type 1
            ' reaches log_DataLock. With a limit of 10, nine stored orders allow one more save,
            ' and ten refuse it. Edits are refused too, since the check does not look at wl_OrhID.
            If lg_LicenseType = 0 Then
                wsql_Statement = "SELECT COUNT(1) FROM OrderHeader WHERE orhBillingType_lstID = 1"
                wl_Count = clsDataStore.Access.GetSingleValue(wsql_Statement)
                If wl_Count >= log_DataLock Then
                    wl_Result = MsgBox("You have reached the maximum limit of 10 trial entries." & vbCrLf & "If you wish to purchase kindly mail us at sales@vendor.example" & vbCrLf & vbCrLf & "Do you wish to mail now ?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "ORGANiZER")
                    ' 6 is the value MsgBox returns for the Yes button.
                    If wl_Result = 6 Then
                        wsql_Body = "mailto:sales@vendor.example contact@vendor.example?subject=Intersted to buy Organizer " & Product_Edition & " Edition"
                        Me.Cursor = Cursors.WaitCursor
                        wp_ProcessInfo(wsql_Body)
                        Me.Cursor = Cursors.Arrow
                    End If
                    ' Leaves without saving, whether or not the mail was opened.
                    Return
                End If
            End If
            ' wf_Isvalid gates the save. A zero wl_OrhID means the form holds an order not yet
            ' stored.
            If wf_Isvalid = True Then
                If wl_OrhID = 0 Then
                    wp_Add()
                Else
                    wp_Edit()
                End If
                ' These steps run only after wp_Add or wp_Edit returns without an exception. The
                ' grid is refilled, the form reset and the rights and trial count refreshed.
                wp_FillGridDBOrder()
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

    Private Sub tsbPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPrint.Click
        Try
            wp_PrintReports()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub tsbSavePrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSavePrint.Click
        Dim wsql_Statement As String
        Dim wl_Count As Long
        Dim wl_Result As Long
        Dim wsql_Body As String
        Try
            ' Same trial limit check as tsbSave_Click, with the same early return.
            If lg_LicenseType = 0 Then
                wsql_Statement = "SELECT COUNT(1) FROM OrderHeader WHERE orhBillingType_lstID = 1"
                wl_Count = clsDataStore.Access.GetSingleValue(wsql_Statement)
                If wl_Count >= log_DataLock Then
                    wl_Result = MsgBox("You have reached the maximum limit of 10 trial entries." & vbCrLf & "If you wish to purchase kindly mail us at sales@vendor.example" & vbCrLf & vbCrLf & "Do you wish to mail now ?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "ORGANiZER")
                    If wl_Result = 6 Then
                        wsql_Body = "mailto:sales@vendor.example contact@vendor.example?subject=Intersted to buy Organizer " & Product_Edition & " Edition"
                        Me.Cursor = Cursors.WaitCursor
                        wp_ProcessInfo(wsql_Body)
                        Me.Cursor = Cursors.Arrow
                    End If
                    Return
                End If
            End If
            ' Same add-or-edit choice as tsbSave_Click, but printing is added to the steps that
            ' follow.
            If wf_Isvalid = True Then
                If wl_OrhID = 0 Then
                    wp_Add()
                Else
                    wp_Edit()
                End If
                wp_FillGridDBOrder()

                ' Printing runs after the grid refresh but before wp_Clear, while the form still
                ' holds the order just saved.
                wp_PrintReports()
                wp_Clear()
                wp_CheckRightsOnLoad()
                wp_TrialCount()
                cboParentCompany.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub tsbDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbDelete.Click
        Try
            ' Any error from wp_Delete is shown as a message instead of reaching the caller.
            wp_Delete()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub tsbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim wfrm_OrderDetails As New frmDBOrderDetails
        Try
            ' The dialog gets StaticID 0 and the odt_OrderDetails table. After it closes,
            ' wp_TotalOrderAmount recomputes the total from the lines.
            wfrm_OrderDetails.StaticID = 0
            wfrm_OrderDetails.odt_OrderDet = odt_OrderDetails
            wfrm_OrderDetails.ShowDialog()
            wp_TotalOrderAmount()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ' The dialog is disposed even when showing it or totalling fails.
            wfrm_OrderDetails.Dispose()
            wfrm_OrderDetails = Nothing
        End Try
    End Sub
End Class
End Namespace
