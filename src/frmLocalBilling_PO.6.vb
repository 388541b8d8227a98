Namespace Organizer
Partial Public Class frmLocalBilling_PO
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    ''' <summary>
    ''' The header update and every detail insert, update or delete run in one transaction, so a
    ''' failure at any step leaves the stored order unchanged.
    ''' </summary>
    Private Sub wp_Edit() Implements ITransaction.wp_Edit
        Dim mdtPODate As Date, moPayDate As Object
        Dim mlBillingType As Long, mlChequeNo As Long
        Dim mdAmount As Double
        Dim msBankName As String, msBillingName As String, msBillingAddress As String, msDeliveryName As String
        Dim msDeliveryAddress As String, msPOSeries As String, msRemarks As String, msCustomerOrderNo As String
        Dim msSQL As String
        Dim drv_Row As DataRow
        Try
            ' The transaction begins before the controls are read. A conversion error in the
            ' cheque number or amount below therefore also ends in the rollback.
            OAccessTrans.BeginTransaction()
            mdtPODate = Me.dtpLBPODate.Value.Date
            ' A payment date is stored only when the picker's check box is ticked. Otherwise the
            ' column is written as NULL.
            If dtpPaymentDate.Checked = True Then
                moPayDate = Me.dtpPaymentDate.Value.Date
            Else
                moPayDate = DBNull.Value
            End If
            msBillingName = Trim(txtBillingName.Text)
            msBillingAddress = Trim(txtBillingAddress.Text)
            msDeliveryName = Trim(txtDeliveryName.Text)
            msDeliveryAddress = Trim(txtDeliveryAddress.Text)
            msPOSeries = Trim(txtPOSeries.Text)
            ' With no payment type selected, 0 is written.
            If IsNothing(cboPaymentType.SelectedValue) Then
                mlBillingType = 0
            Else
                mlBillingType = cboPaymentType.SelectedValue
            End If
            ' A blank cheque number is stored as 0. Any other text is converted to Long
            ' implicitly, and non-numeric text throws and rolls back.
            If Trim(txtChequeNo.Text) = "" Then
                mlChequeNo = 0
            Else
                mlChequeNo = Trim(txtChequeNo.Text)
            End If
            If Trim(txtAmount.Text) = "" Then
                mdAmount = 0
            Else
                mdAmount = Trim(txtAmount.Text)
            End If
            msBankName = Trim(txtBankName.Text)
            msRemarks = Trim(txtRemarks.Text)
            msCustomerOrderNo = Trim(txtCustomerOrderNo.Text)

            ' The order number and customer stay as first saved.
            msSQL = "UPDATE poHeader SET pohDate = ?,pohPaymentType_lstID = ?" & _
            ", pohOrderSeries = ?,pohPaymentNo = ?" & _
            ", pohPaymentDate = ?,pohAmount = ?" & _
            ", pohBank = ?,pohBillingName = ?,pohBillingAddress = ?,pohDeliveryName = ?, pohDeliveryAddress = ?,pohRemarks = ?, pohCustomerOrderNo = ? WHERE pohID = ?"
            ' The parameters are positional and must follow the placeholder order exactly.
            ' wl_PohID comes last because it fills the WHERE clause.
            OAccessTrans.UpdateStatement(msSQL, mdtPODate, mlBillingType, msPOSeries, mlChequeNo, moPayDate, mdAmount, _
            msBankName, msBillingName, msBillingAddress, msDeliveryName, msDeliveryAddress, msRemarks, msCustomerOrderNo, wl_PohID)

            ' Lines flagged deleted are removed if saved, new lines (PodID 0) inserted, the others
            ' rewritten.
            For Each drv_Row In odt_PODetails.Rows
                ' A deleted line with PodID 0 was never stored, so it is simply left out.
                If drv_Row("IsDeleted") = True Then
                    If drv_Row("PodID") > 0 Then
                        OAccessTrans.DeleteStatement("DELETE FROM poDetail WHERE podID = ?", drv_Row("PodID"))
                    End If
                ElseIf drv_Row("PodID") = 0 Then
                    ' New lines are stored with their delivered quantity. The update below
                    ' rewrites only product, quantity, rate and amount, so a saved line keeps its
                    ' stored delivered quantity.
                    msSQL = "INSERT INTO poDetail(pohID,proId,podQty,podQtyDelivered,podRate,podAmount) VALUES (?,?,?,?,?,?)"
                    OAccessTrans.InsertStatement(msSQL, wl_PohID, drv_Row("ProID"), drv_Row("PodQty"), drv_Row("PodQtyDelivered"), drv_Row("PodRate"), _
                    drv_Row("PodAmount"))
                Else
                    msSQL = "UPDATE poDetail SET proId = ?, podQty = ?" & _
                    ", podRate = ?, podAmount = ? WHERE podID = ?"
                    OAccessTrans.UpdateStatement(msSQL, drv_Row("ProID"), drv_Row("PodQty"), drv_Row("PodRate"), drv_Row("PodAmount"), drv_Row("PodID"))
                End If
            Next

            ' The commit runs only after every line has been written.
            OAccessTrans.CommitTransaction()
        Catch ex As Exception
            ' The rollback undoes the header and any lines already written. The exception is not
            ' passed on, so wp_Save still refreshes the grid and clears the form afterwards.
            OAccessTrans.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            msSQL = Nothing
            drv_Row = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Loads the header grid, then the customer and payment type combos. An error in any of them is
    ''' shown and stops the later ones.
    ''' </summary>
    Private Sub wp_Fill() Implements ITransaction.wp_Fill
        Try
            wp_FillGridPOHeader()
            wp_FillComboCustomer()
            wp_FillComboPaymentType()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Loads the order picked in the header grid.
    ''' </summary>
    Private Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
        Try
            ' The picked row's pohNumber becomes wl_OrderNo, which wp_RetFromOdrNo uses to load
            ' the order. With no current row this throws and the message is shown.
            wl_OrderNo = grdLBPOHeader.CurrentRow.Cells("pohNumber").Value
            wp_RetFromOdrNo()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub frmLocalBilling_PO_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Icon = My.Resources.GalbetiaLogo
            ' When bg_Laptop is set, the rights check is skipped. Instead, toolbar items 2, 6 and
            ' 8 and both cancel controls are disabled.
            If bg_Laptop = False Then
                wp_CheckRightsOnLoad()
            Else
                tsLBPO.Items(2).Enabled = False
                tsLBPO.Items(6).Enabled = False
                tsLBPO.Items(8).Enabled = False
                btnCancelLBPOrder.Enabled = False
                tsbcancelpo.Enabled = False
            End If
            ' Only license types other than 4 and 0 cap the order date at the license expiry date.
            If Not lg_LicenseType = 4 And Not lg_LicenseType = 0 Then
                dtpLBPODate.MaxDate = og_License.ExpiryDate
            End If
            ' Load order: view rights, order series, lists, the detail table, grid styles, edition
            ' controls, and finally the trial count.
            wp_CheckRightsView()
            wp_CheckPOSeries()
            wp_Fill()
            wp_DataTable()
            wp_AddTableStyles()
            wp_SetControlEdition()
            wp_TrialCount()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub tsbNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbNew.Click
        Try
            ' Rights are checked again for a new entry unless bg_Laptop is set.
            If bg_Laptop = False Then
                wp_CheckRightsOnNew()
                wp_CheckRightsOnLoad()
            End If
            wp_Clear()
            grdLBPOHeader.ClearSelection()
            cboCustomer.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' On the free trial, no more than log_DataLock local orders can be kept. True when saving
    ''' may go on.
    ''' </summary>
    Private Function wf_CheckTrialLimit() As Boolean
        Dim ll_Count As Long
        ' Only license type 0 is limited. It counts the poHeader rows whose pohBillingType_lstID
        ' is 2.
        If lg_LicenseType = 0 Then
            ll_Count = clsDataStore.Access.GetSingleValue("SELECT COUNT(1) FROM poHeader WHERE pohBillingType_lstID = 2")
            ' The check is at or above the limit. For example, with log_DataLock 10, the 10th
            ' stored order blocks the 11th.
            If ll_Count >= log_DataLock Then
                If MsgBox("You have reached the maximum limit of 10 trial entries." & vbNewLine & "If you wish to purchase kindly mail us at sales@vendor.example" & vbNewLine & vbNewLine & "Do you wish to mail now ?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "ORGANiZER") = MsgBoxResult.Yes Then
                    ' The wait cursor is shown while the mail client is started.
                    Cursor = Cursors.WaitCursor
                    wp_ProcessInfo("mailto:sales@vendor.example" & " " & "contact@vendor.example?subject=Intersted to buy Organizer " & Product_Edition & " Edition")
                    Cursor = Cursors.Arrow
                End If
                Return False
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' Saves the order on screen, prints it when asked, and leaves the form ready for a new one.
    ''' </summary>
    Private Sub wp_Save(ByVal Print As Boolean)
        ' The trial limit is checked before validation, so a blocked user sees no field errors.
        If wf_CheckTrialLimit() = False Then Exit Sub
        If wf_Isvalid() = True Then
            ' A wl_PohID of 0 means the order on screen has not been stored yet, so it is
            ' inserted. Otherwise the stored order is updated.
            If wl_PohID = 0 Then
                wp_Add()
            Else
                wp_Edit()
            End If
            ' The grid is refreshed and any printing is done before wp_Clear resets the form.
            wp_FillGridPOHeader()
            If Print Then wp_GetReport()
            wp_Clear()
            wp_CheckRightsOnLoad()
            wp_TrialCount()
            cboCustomer.Focus()
        End If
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

    Private Sub tsbPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPrint.Click
        ' The cursor is reset after the Try block, so it returns to an arrow even when the report
        ' fails.
        Cursor = Cursors.WaitCursor
        Try
            wp_GetReport()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Cursor = Cursors.Arrow
    End Sub

    Private Sub tsbDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbDelete.Click
        Try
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

    Private Sub cboCustomer_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboCustomer.KeyPress
        Cursor = Cursors.WaitCursor
        Try
            ' Key code 13 is Enter. Only Enter runs the customer search fill.
            If Asc(e.KeyChar) = 13 Then
                wp_FillCboSearch(cboCustomer)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Cursor = Cursors.Arrow
    End Sub

    Private Sub cboCustomer_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCustomer.SelectionChangeCommitted
        Try
            ' The chosen customer ID is stored first, because wp_RetrieveCusAdd follows it to load
            ' the address.
            wl_CusID = cboCustomer.SelectedValue
            wp_RetrieveCusAdd()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub btnAddCus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddCus.Click
        Cursor = Cursors.WaitCursor
        Try
            ' The customer form is created only while objfrmCustomer is Nothing. Otherwise the
            ' existing form is focused.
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
        Cursor = Cursors.Arrow
    End Sub

End Class
End Namespace
