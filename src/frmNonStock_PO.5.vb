Namespace Organizer
Partial Public Class frmNonStock_PO
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region "ITransaction"
    ''' <summary>
    ''' Updates the header of the loaded order and writes its lines: flagged lines with a stored id
    ''' are deleted, lines with id 0 inserted, the others updated.
    ''' </summary>
    Private Sub wp_Edit() Implements ITransaction.wp_Edit
        Dim l_dr As DataRow
        Dim lstr_Query As String
        Dim l_PayDate As Object
        Dim l_Bank, l_BillingName, l_BillingAddress, l_DeliveryName, l_DeliveryAddress, l_Remarks, l_OrderSeries As String
        Dim l_PaymentType, l_ChequeNo As Long
        Dim l_Amount As Double
        Try
            ' Every header and line write below goes through OAccessTrans inside one transaction,
            ' so a failure in any statement also undoes the header update (see the Catch).
            OAccessTrans.BeginTransaction()

            ' An unchecked payment date is passed as Nothing instead of the picker's value, which
            ' always holds some date.
            If dtpPaymentDate.Checked Then
                l_PayDate = dtpPaymentDate.Value.Date
            Else
                l_PayDate = Nothing
            End If
            l_BillingName = Trim(txtBillingName.Text)
            l_BillingAddress = Trim(txtBillingAddress.Text)
            l_DeliveryName = Trim(txtDeliveryName.Text)
            l_DeliveryAddress = Trim(txtDeliveryAddress.Text)
            l_OrderSeries = Trim(txtPOSeries.Text)
            l_Bank = Trim(txtBankName.Text)
            l_Remarks = Trim(txtRemarks.Text)
            ' With no payment mode picked, 0 is written as the payment type id.
            If IsNothing(cboPaymentType.SelectedValue) Then
                l_PaymentType = 0
            Else
                l_PaymentType = cboPaymentType.SelectedValue
            End If
            ' An empty cheque number or amount becomes 0. Any other text is converted implicitly
            ' to Long or Double, so non-numeric text raises an exception here, which the Catch
            ' turns into a rollback.
            If Trim(txtChequeNo.Text) = "" Then
                l_ChequeNo = 0
            Else
                l_ChequeNo = Trim(txtChequeNo.Text)
            End If
            If Trim(txtAmount.Text) = "" Then
                l_Amount = 0
            Else
                l_Amount = Trim(txtAmount.Text)
            End If

            ' Parameters are positional, so the argument order on the next call must follow the
            ' column order here, with wl_NPohID last for the WHERE.
            lstr_Query = "UPDATE poHeaderNonStock SET npohDate = ?, npohPaymentType_lstID = ?, npohPaymentNo = ?" & _
                ", npohPaymentDate = ?, npohAmount = ?, npohBank = ?, npohBillingName = ?, npohBillingAddress = ?" & _
                ", npohDeliveryName = ?, npohDeliveryAddress = ?, npohRemarks = ?, npohOrderSeries = ? WHERE npohID = ?"
            OAccessTrans.UpdateStatement(lstr_Query, dtpNSPPODate.Value.Date, l_PaymentType, l_ChequeNo, l_PayDate, l_Amount, l_Bank, _
                l_BillingName, l_BillingAddress, l_DeliveryName, l_DeliveryAddress, l_Remarks, l_OrderSeries, wl_NPohID)

            ' Each line row is handled by its state: flagged with a stored id is deleted, flagged
            ' with npodID 0 is skipped, npodID 0 is inserted under this header, and anything else
            ' is updated. Example: a line added and then removed before saving has IsDeleted True
            ' and npodID 0, so nothing is written for it.
            For Each l_dr In odt_NSPODetails.Rows
                If l_dr("IsDeleted") = True Then
                    ' Lines that were added and removed in the same session were never stored and
                    ' have npodID 0, so a DELETE is only sent for stored ids.
                    If l_dr("npodID") > 0 Then
                        OAccessTrans.DeleteStatement("DELETE FROM poDetailNonStock WHERE npodID = ?", l_dr("npodID"))
                    End If
                ElseIf l_dr("npodID") = 0 Then
                    ' New lines take the loaded header id wl_NPohID. npodQtyDelivered is written
                    ' only on insert; the UPDATE below leaves it unchanged.
                    lstr_Query = "INSERT INTO poDetailNonStock(npohID,nproId,npodDescription,npodQty,npodQtyDelivered,npodRate,npodAmount) VALUES (?, ?, ?, ?, ?, ?, ?)"
                    OAccessTrans.InsertStatement(lstr_Query, wl_NPohID, l_dr("nProID"), CStr(l_dr("npodDescription")), l_dr("nPodQty"), l_dr("nPodQtyDelivered"), l_dr("nPodRate"), l_dr("nPodAmount"))
                Else
                    lstr_Query = "UPDATE poDetailNonStock SET nproId = ?, npodDescription = ?, npodQty = ?, npodRate = ?, npodAmount = ? WHERE npodID = ?"
                    OAccessTrans.UpdateStatement(lstr_Query, l_dr("nProID"), CStr(l_dr("npodDescription")), l_dr("nPodQty"), l_dr("nPodRate"), l_dr("nPodAmount"), l_dr("npodID"))
                End If
            Next

            ' Commit only after the header and every line statement have succeeded.
            OAccessTrans.CommitTransaction()

        Catch ex As Exception
            ' Any exception undoes the header update and every line written so far, then reports
            ' the error.
            OAccessTrans.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "wp_Edit()" & vbCrLf & "ORGANiZER")
        Finally
            lstr_Query = Nothing
            l_dr = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Shows the PO series box where the department numbers its orders by series, lists the ten
    ''' latest orders and fills the customer and payment mode lists.
    ''' </summary>
    Private Sub wp_Fill() Implements ITransaction.wp_Fill
        Dim ws_Sql As String
        Try
            ' The department's depNSPO_IsAuto flag decides whether the PO series label and box are
            ' shown. The box's text is what wp_Edit saves as npohOrderSeries.
            ws_Sql = "SELECT depNSPO_IsAuto FROM Department WHERE depID = ?"
            lblPOSeries.Visible = CBool(clsDataStore.Access.GetSingleValue(ws_Sql, ObjectForm.comm_lw_depID))
            txtPOSeries.Visible = lblPOSeries.Visible

            ' The header grid is filled first, then the customer list used for entry.
            wp_FillGridNSPOHeader()
            wp_FillComboCus()
            ' Only active customers fill the search list. SelectedIndex -1 leaves it empty, so its
            ' SelectedValue is Nothing and btnSearch_Click adds no customer filter until one is
            ' picked.
            ws_Sql = " SELECT cusID,CusName FROM Customer Where CusIsActive = ? ORDER BY CusName"
            cboCusSearch.DataSource = clsDataStore.Access.FillStatement(ws_Sql, True)
            cboCusSearch.DisplayMember = "CusName"
            cboCusSearch.ValueMember = "cusID"
            cboCusSearch.SelectedIndex = -1

            ' Payment modes are the active sysChild rows under the PaymentMode parent.
            ' btnRefPayMode_Click repeats this same query.
            ws_Sql = "SELECT lstID,lstName FROM sysChild WHERE pstID = " & ObjectForm.esysParent.PaymentMode & " AND lstIsActive = ?"
            cboPaymentType.DataSource = clsDataStore.Access.FillStatement(ws_Sql, True)
            cboPaymentType.DisplayMember = "lstName"
            cboPaymentType.ValueMember = "lstID"
            ' No mode is preselected, so wp_Edit writes 0 unless the user picks one.
            cboPaymentType.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ws_Sql = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Lists the ten latest orders of the department and year.
    ''' </summary>
    Private Sub wp_FillGridNSPOHeader()
        Dim ws_Sql As String
        ' Billing type 2 selects this form's orders; the trial count and the search use the same
        ' filter. TOP 10 with descending npohNumber keeps the ten highest-numbered orders of the
        ' current department and year.
        ws_Sql = "SELECT TOP 10 p.npohID, p.npohNumber, p.npohDate, p.npohBillingName FROM poHeaderNonStock AS p" & _
                 " WHERE p.depID = ? AND p.npohBillingType_lstID = 2" & _
                 " AND p.YearID = ? ORDER BY p.npohNumber DESC"
        grdNSPPOHeader.DataSource = clsDataStore.Access.FillStatement(ws_Sql, ObjectForm.comm_lw_depID, ObjectForm.comm_lw_YearID)
    End Sub

    ''' <summary>
    ''' Loads the order picked in the header grid by its number.
    ''' </summary>
    Private Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
        Try
            ' The row's order number, not its id, is the key: wp_RetFromOdrNo loads the order from
            ' wl_NSOrderNumber. With no current row, CurrentRow is Nothing and the error goes to
            ' the Catch.
            wl_NSOrderNumber = grdNSPPOHeader.CurrentRow.Cells("npohNumber").Value
            wp_RetFromOdrNo()
            ' lblDisplay shows the billing name that wp_RetFromOdrNo has just loaded, so this line
            ' must follow that call.
            lblDisplay.Text = txtBillingName.Text
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Builds the empty line table. Its column order is the one wp_AddTableStyles styles by index
    ''' and the one the queries of wp_RetFromOdrNo fill.
    ''' </summary>
    Private Sub wp_DataTable()
        Try
            odt_NSPODetails = New DataTable
            With odt_NSPODetails.Columns
                ' NPODStaticID is a local key. It counts up from 1 for each row added, and the
                ' line dialog and btnDelete_Click find rows by it, because every unsaved line has
                ' npodID 0.
                .Add("NPODStaticID", GetType(Long))
                odt_NSPODetails.PrimaryKey = New DataColumn() {.Item("NPODStaticID")}
                .Item("NPODStaticID").AutoIncrement = True
                .Item("NPODStaticID").AutoIncrementSeed = 1
                ' npodID 0 marks a line not yet stored; wp_Edit inserts such rows and updates the
                ' others.
                .Add("npodID", GetType(Long)).DefaultValue = 0
                .Add("npohID", GetType(Long)).DefaultValue = 0
                .Add("nproID", GetType(Long)).DefaultValue = 0
                .Add("nproName", GetType(String)).DefaultValue = ""
                .Add("npodDescription", GetType(String)).DefaultValue = ""
                .Add("npodQty", GetType(Long)).DefaultValue = 0
                .Add("npodQtyDelivered", GetType(Long)).DefaultValue = 0
                .Add("npodRate", GetType(Double)).DefaultValue = 0
                .Add("npodAmount", GetType(Double)).DefaultValue = 0
                ' IsDeleted marks a line for removal while keeping the row, so wp_Edit can still
                ' delete its stored id on save.
                .Add("IsDeleted", GetType(Boolean)).DefaultValue = False
            End With
            wp_FillGridNSPODetails()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Binds the lines; lines flagged IsDeleted stay in the table but are hidden.
    ''' </summary>
    Private Sub wp_FillGridNSPODetails()
        Try
            ' A grid bound to a DataTable shows the table's DefaultView, so this filter hides
            ' flagged rows while they stay in odt_NSPODetails.
            odt_NSPODetails.DefaultView.RowFilter = "IsDeleted = FALSE"
            grdNSPPODetails.DataSource = odt_NSPODetails
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' The free trial keeps at most log_DataLock orders; past that Save is refused.
    ''' </summary>
    Private Function wf_TrialLimitReached() As Boolean
        Dim ws_Sql As String
        ' Only the free trial licence is limited; every other licence type returns False at once.
        If lg_LicenseType <> eLicenseType.FreeTrial Then Return False
        ' Counts every stored order of billing type 2, across all departments and years.
        ws_Sql = "SELECT COUNT(1) FROM poHeaderNonStock WHERE npohBillingType_lstID = 2"
        ' Below the limit, saving goes on. Example: with log_DataLock at 10, a count of 9 returns
        ' False and a count of 10 goes on to the prompt.
        If clsDataStore.Access.GetSingleValue(ws_Sql) < log_DataLock Then Return False
        ' The limit applies whatever the answer; Yes only opens a mail link through
        ' wp_ProcessInfo, with a wait cursor while it starts.
        If MsgBox("You have reached the maximum limit of 10 trial entries." & vbNewLine & "If you wish to purchase kindly mail us at sales@vendor.example" & vbNewLine & vbNewLine & "Do you wish to mail now ?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "ORGANiZER") = MsgBoxResult.Yes Then
            Cursor = Cursors.WaitCursor
            wp_ProcessInfo("mailto:sales@vendor.example support@vendor.example?subject=Intersted to buy " & Product_Name & " " & Product_Edition & " Edition")
            Cursor = Cursors.Arrow
        End If
        ' Both answers return True, so wp_Save stops before validating.
        Return True
    End Function

    ''' <summary>
    ''' Saves the order (add or edit), optionally prints it, and starts a new one.
    ''' </summary>
    Private Sub wp_Save(ByVal Print As Boolean)
        ' The trial limit is checked before validation, so a refused save shows no field errors.
        If wf_TrialLimitReached() Then Exit Sub
        If wf_Isvalid() Then
            ' wl_NPohID 0 means no stored order is loaded, so the order is added; otherwise the
            ' loaded order is edited.
            If wl_NPohID = 0 Then
                wp_Add()
            Else
                wp_Edit()
            End If
            ' The list is refreshed so the saved order shows. wp_GetReport is called before
            ' wp_Clear resets the form.
            wp_FillGridNSPOHeader()
            If Print Then wp_GetReport()
            wp_Clear()
            ' Rights are rechecked after clearing, but only outside laptop mode, as in the load
            ' handler.
            If bg_Laptop = False Then wp_CheckRightsOnLoad()
            wp_TrialCount()
            cboCustomer.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Opens the cancel dialog for the loaded order when no live DC exists for it.
    ''' </summary>
    Private Sub wp_CancelPO()
        Dim ofrm_Cancel As New frmCancelNSPO
        Try
            ' Cancelling needs a loaded order.
            If wl_NPohID = 0 Then
                MsgBox("Please select a PO to cancel", MsgBoxStyle.Exclamation, "ORGANiZER")
            ElseIf wf_CheckNSDC() = 0 Then
                ofrm_Cancel.POHeaderID = wl_NPohID
                ofrm_Cancel.ShowDialog()
                ' Non-empty remarks once the dialog has closed are taken as a completed cancel,
                ' and the labels then show its date and reason.
                If ofrm_Cancel.txtCancelRemarks.Text <> "" Then
                    lblCancelTitle.Visible = True
                    lblCancelRemarks.Visible = True
                    lblCancelRemarks.Text = "Cancelled Date : " & ofrm_Cancel.dtpCancelDate.Text & vbNewLine & "Cancelled Reason : " & vbNewLine & ofrm_Cancel.txtCancelRemarks.Text
                End If
            Else
                MsgBox("Delivery Challan already generated for the selected PO." & vbNewLine & "Please Cancel the Delivery Challan.", MsgBoxStyle.Exclamation, "PO cannot be cancelled.")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ofrm_Cancel = Nothing
        End Try
    End Sub

#Region "Events"
    ''' <summary>
    ''' The order of steps matters: rights, then the lists, then the empty line table, which
    ''' wp_AddTableStyles styles by column index, then the trial count.
    ''' </summary>
    Private Sub frmNonStock_PO_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Icon = My.Resources.GalbetiaLogo
            ' Laptop mode skips the rights check and turns off edit, save, delete and both cancel
            ' controls.
            If bg_Laptop = False Then
                wp_CheckRightsOnLoad()
            Else
                tsNSPO.Items(wcNSPO.Edit).Enabled = False
                tsNSPO.Items(wcNSPO.Save).Enabled = False
                tsNSPO.Items(wcNSPO.Delete).Enabled = False
                btnCancelNSPOrder.Enabled = False
                tsbnoncancelpo.Enabled = False
            End If
            ' Licences other than Buy and FreeTrial limit the PO date to the licence expiry date.
            If lg_LicenseType <> eLicenseType.Buy And lg_LicenseType <> eLicenseType.FreeTrial Then
                dtpNSPPODate.MaxDate = og_License.ExpiryDate
            End If
            wp_CheckRightsView()
            wp_Fill()
            wp_DataTable()
            wp_AddTableStyles()
            wp_TrialCount()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub frmNonStock_PO_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Releases the shared reference held for this form.
        objfrmNSPurchaseOrder = Nothing
    End Sub

    Private Sub tsbNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbNew.Click
        Try
            ' Outside laptop mode, OnNew runs first, then OnLoad sets the toolbar again from the
            ' rights.
            If bg_Laptop = False Then
                wp_CheckRightsOnNew()
                wp_CheckRightsOnLoad()
            End If
            wp_Clear()
            ' Deselects the header grid so no order appears picked for the cleared form.
            grdNSPPOHeader.ClearSelection()
            cboCustomer.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub tsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSave.Click
        Try
            wp_Save(False)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub tsbSavePrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSavePrint.Click
        Try
            wp_Save(True)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Prints the order that is currently loaded, with a wait cursor while the report is built.
    ''' </summary>
    Private Sub tsbPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPrint.Click
        Cursor = Cursors.WaitCursor
        wp_GetReport()
        Cursor = Cursors.Arrow
    End Sub

    Private Sub tsbDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbDelete.Click
        wp_Delete()
    End Sub

    Private Sub tsbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The toolbar item and the button both run the same cancel flow.
    ''' </summary>
    Private Sub tsbnoncancelpo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbnoncancelpo.Click, btnCancelNSPOrder.Click
        wp_CancelPO()
    End Sub

    ''' <summary>
    ''' Add passes StaticID 0, while Edit passes the current row's NPODStaticID. The total is
    ''' recomputed from the lines after the dialog closes.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Try
            objfrmNSProductNonStock = New frmNSPOProductNonStock
            objfrmNSProductNonStock.StaticID = 0
            objfrmNSProductNonStock.NonStockProduct = odt_NSPODetails
            objfrmNSProductNonStock.ShowDialog()
            wp_CalTotalAmount()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            objfrmNSProductNonStock = Nothing
        End Try
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Try
            ' Without a visible line there is no CurrentRow to read.
            If grdNSPPODetails.RowCount = 0 Then
                MsgBox("Please select a record to edit", MsgBoxStyle.Exclamation, "ORGANiZER")
                Exit Sub
            End If
            objfrmNSProductNonStock = New frmNSPOProductNonStock
            ' The line is identified by NPODStaticID, not npodID, because every unsaved line has
            ' npodID 0.
            objfrmNSProductNonStock.StaticID = grdNSPPODetails.CurrentRow.Cells("NPODStaticID").Value
            objfrmNSProductNonStock.NonStockProduct = odt_NSPODetails
            objfrmNSProductNonStock.ShowDialog()
            wp_CalTotalAmount()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            objfrmNSProductNonStock = Nothing
        End Try
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            ' Without a visible line there is no CurrentRow to read.
            If grdNSPPODetails.RowCount = 0 Then
                MsgBox("Please select a record to delete", MsgBoxStyle.Exclamation, "ORGANiZER")
                Exit Sub
            End If
            ' The row is only flagged: the view filter hides it, and on save wp_Edit deletes it
            ' from the database if it has a stored id. The total is recomputed next.
            odt_NSPODetails.Rows.Find(grdNSPPODetails.CurrentRow.Cells("NPODStaticID").Value).Item("IsDeleted") = True
            wp_CalTotalAmount()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub btnAddCus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddCus.Click
        Try
            ' If a customer form is already open, it is focused instead of opening another.
            If IsNothing(objfrmCustomer) Then
                objfrmCustomer = New frmCustomer
                objfrmCustomer.MdiParent = ow_Main
                objfrmCustomer.Show()
            Else
                objfrmCustomer.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub btnAddPayMode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddPayMode.Click
        Try
            If IsNothing(objfrmParameter) Then
                objfrmParameter = New frmParameter
                objfrmParameter.MdiParent = ow_Main
                objfrmParameter.Show()
                ' Preselects the payment mode type once the parameter form is shown.
                objfrmParameter.cboType.SelectedValue = ObjectForm.esysParent.PaymentMode
            Else
                objfrmParameter.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub btnRefCus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefCus.Click
        ' Reloads the customer list, for example after a customer was added through btnAddCus.
        wp_FillComboCus()
        cboCustomer.Focus()
    End Sub

    Private Sub btnRefPayMode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefPayMode.Click
        ' Same query as wp_Fill. The display and value members set there stay on the combo box, so
        ' only the source is replaced.
        Dim ws_Sql As String = "SELECT lstID,lstName FROM sysChild WHERE pstID = " & ObjectForm.esysParent.PaymentMode & " AND lstIsActive = ?"
        Try
            cboPaymentType.DataSource = clsDataStore.Access.FillStatement(ws_Sql, True)
            cboPaymentType.SelectedIndex = -1
            cboPaymentType.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub btnCusSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCusSearch.Click
        wp_FillCboSearch(cboCustomer)
        cboCustomer.Focus()
    End Sub

    Private Sub btnCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy.Click
        txtDeliveryName.Text = txtBillingName.Text
        txtDeliveryAddress.Text = txtBillingAddress.Text
    End Sub

    Private Sub cboCustomer_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboCustomer.KeyPress
        ' Enter in the customer box runs the customer search.
        If Asc(e.KeyChar) = Keys.Enter Then wp_FillCboSearch(cboCustomer)
    End Sub

    Private Sub cboCustomer_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCustomer.SelectionChangeCommitted
        Try
            ' SelectionChangeCommitted is raised only for a pick made by the user, so the address
            ' is filled only then and not when code sets the value.
            wl_CusID = cboCustomer.SelectedValue
            wp_RetrieveCusAdd()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Handles key-up as well as click, so moving through the grid with the keyboard also loads the
    ''' order.
    ''' </summary>
    Private Sub grdNSPPOHeader_CellClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdNSPPOHeader.CellClick, grdNSPPOHeader.KeyUp
        Cursor = Cursors.WaitCursor
        If bg_Laptop = False Then wp_CheckRightsOnGridClick()
        If grdNSPPOHeader.RowCount > 0 Then wp_Retrieve()
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Page Up / Page Down step to the next / previous order number; Enter loads the typed one.
    ''' </summary>
    Private Sub txtNSPOrderNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNSPOrderNo.KeyDown
        ' Example: with 25 typed, Page Up shows 26 and loads order 26. Val reads non-numeric or
        ' empty text as 0, so Page Up on an empty box loads order 1.
        Select Case e.KeyValue
            Case Keys.PageUp
                txtNSPOrderNo.Text = Val(txtNSPOrderNo.Text) + 1
            Case Keys.PageDown
                txtNSPOrderNo.Text = Val(txtNSPOrderNo.Text) - 1
            ' Other keys leave the box and the loaded order as they are.
            Case Else
                Exit Sub
        End Select
        wl_NSOrderNumber = Val(txtNSPOrderNo.Text)
        wp_RetFromOdrNo()
        txtNSPOrderNo.SelectAll()
    End Sub

    Private Sub txtNSPOrderNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNSPOrderNo.KeyPress
        ' Enter loads the order only when the text is numeric.
        If Asc(e.KeyChar) = Keys.Enter AndAlso IsNumeric(txtNSPOrderNo.Text) Then
            wl_NSOrderNumber = txtNSPOrderNo.Text
            wp_RetFromOdrNo()
            txtNSPOrderNo.SelectAll()
        End If
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Dim lo_Query As New ClsConditionBuilder
        Dim lo_Text As TextBox
        ' ls_Field pairs by index with the text boxes in the loop below: billing name, delivery
        ' name, cheque number, amount.
        Dim ls_Field() As String = {"p.npohBillingName", "p.npohDeliveryName", "p.npohPaymentNo", "p.npohAmount"}
        Dim li_Index As Integer
        Try
            ' Keeps the department, year and billing type 2 filters of wp_FillGridNSPOHeader, but
            ' without TOP 10.
            lo_Query.BaseQuery = "SELECT p.npohID, p.npohNumber, p.npohDate, p.npohBillingName FROM poHeaderNonStock AS p" & _
                                 " WHERE p.depID = " & ObjectForm.comm_lw_depID & " AND p.YearID = " & ObjectForm.comm_lw_YearID & " AND p.npohBillingType_lstID = 2"
            If Not IsNothing(cboCusSearch.SelectedValue) Then
                ' Filters by customer only when one is picked in the search list.
                lo_Query.Add("p.cusID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboCusSearch.SelectedValue, Nothing, True)
            End If
            ' li_Index goes up for every box, empty or not, so each box stays paired with its
            ' field. Example: if only txtSChequeNo is filled, index 2 adds a Contains condition on
            ' p.npohPaymentNo.
            For Each lo_Text In New TextBox() {txtSBillingName, txtSDeliveryName, txtSChequeNo, txtSAmount}
                ' Clears the box's earlier error before it is checked again.
                epNSPO.SetError(lo_Text, "")
                If lo_Text.Text <> "" Then
                    ' A disallowed character stops the search, and the grid keeps its previous
                    ' rows.
                    If HasSpecialChr(lo_Text.Text) Then
                        epNSPO.SetError(lo_Text, "A search string cannot contain any of the following characters:" & vbNewLine & "',*,[,]")
                        Exit Sub
                    End If
                    lo_Query.Add(ls_Field(li_Index), ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, lo_Text.Text, Nothing, True)
                End If
                li_Index += 1
            Next
            ' GetQuery returns the base query with the added conditions, and the ordering matches
            ' the default list.
            grdNSPPOHeader.DataSource = clsDataStore.Access.FillStatement(lo_Query.GetQuery & " ORDER BY p.npohNumber DESC")
            grdNSPPOHeader.ClearSelection()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            lo_Query = Nothing
        End Try
    End Sub

    Private Sub btnShowAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowAll.Click
        Try
            wp_FillGridNSPOHeader()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        ' The four search errors are cleared after the Try, so they are cleared even when
        ' refilling the grid failed.
        grdNSPPOHeader.ClearSelection()
        epNSPO.SetError(txtSBillingName, "")
        epNSPO.SetError(txtSDeliveryName, "")
        epNSPO.SetError(txtSChequeNo, "")
        epNSPO.SetError(txtSAmount, "")
    End Sub
#End Region

End Class
End Namespace
