Namespace Organizer
Partial Public Class frmLocalBilling_PO
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region "User Declarations"

#End Region

#Region "Interface declarations"

    Private Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
        Try
            wf_Isvalid = True
            ' The customer is required only while the combo is enabled. A disabled combo with no
            ' selection passes this check.
            If IsNothing(cboCustomer.SelectedValue) = True And cboCustomer.Enabled = True Then
                wf_Isvalid = False
                epLBPO.SetError(cboCustomer, "Please select a Customer to place a PO")
                cboCustomer.Focus()
            Else
                epLBPO.SetError(cboCustomer, "")
            End If
            ' PO Series is required only when its textbox is visible. A hidden series field never
            ' blocks the save.
            If txtPOSeries.Visible = True And Trim(txtPOSeries.Text) = "" Then
                wf_Isvalid = False
                epLBPO.SetError(txtPOSeries, "Please enter the PO Series")
                txtPOSeries.Focus()
            Else
                epLBPO.SetError(txtPOSeries, "")
            End If
            If Trim(txtBillingName.Text) = "" Then
                wf_Isvalid = False
                epLBPO.SetError(txtBillingName, "Please enter the Billing Name for PO")
                txtBillingName.Focus()
            Else
                epLBPO.SetError(txtBillingName, "")
            End If
            If Trim(txtBillingAddress.Text) = "" Then
                wf_Isvalid = False
                epLBPO.SetError(txtBillingAddress, "Please enter the Billing Address for PO")
                txtBillingAddress.Focus()
            Else
                epLBPO.SetError(txtBillingAddress, "")
            End If
            ' This check counts the grid's rows. Rows flagged IsDeleted are skipped only later,
            ' when wp_Add walks odt_PODetails.
            If grdLBPODetails.Rows.Count = 0 Then
                wf_Isvalid = False
                epLBPO.SetError(grdLBPODetails, "Please enter the Products whose Order needs to be placed")
                grdLBPODetails.Focus()
            Else
                epLBPO.SetError(grdLBPODetails, "")
            End If
            ' Cheque number and amount are optional. A blank value passes, and a non-blank value
            ' must satisfy IsNumeric. For example, "12A" sets the error, while "" and "1200" clear
            ' it.
            If Trim(txtChequeNo.Text) <> "" And IsNumeric(Trim(txtChequeNo.Text)) = False Then
                wf_Isvalid = False
                epLBPO.SetError(txtChequeNo, "Please enter the Cheque No. in numeric digits" & vbCrLf & "Avoid use of characters")
                txtChequeNo.Focus()
            Else
                epLBPO.SetError(txtChequeNo, "")
            End If
            If Trim(txtAmount.Text) <> "" And IsNumeric(Trim(txtAmount.Text)) = False Then
                wf_Isvalid = False
                epLBPO.SetError(txtAmount, "Please enter the Amount in numeric digits" & vbCrLf & "Avoid use of characters")
                txtAmount.Focus()
            Else
                epLBPO.SetError(txtAmount, "")
            End If
            ' Every rule above runs even after one has failed, so each bad control shows its own
            ' marker at the same time. Focus ends on the last failing control in this order. The
            ' result is False if any rule failed, otherwise True.
            If wf_Isvalid = False Then
                wf_Isvalid = False
                Exit Function
            End If
            wf_Isvalid = True
        Catch ex As Exception
            ' If an exception is raised, the function returns whatever wf_Isvalid held at that
            ' moment, after showing the message.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
            Exit Function
        End Try
    End Function

    ''' <summary>
    ''' Saves a new PO inside one OAccessTrans transaction. It gets the order number, inserts the
    ''' header, and keeps the new header id. It then inserts one poDetail row per undeleted line and
    ''' calls wp_UpdatePurchaseOrder. Only then does it commit, so a failure at any step rolls back
    ''' all of it.
    ''' </summary>
    Private Sub wp_Add() Implements ITransaction.wp_Add
        Dim msPODate As String, msPayDate As String
        Dim mlBillingType As Long, mlChequeNo As Long
        Dim mdAmount As Double
        Dim msBankName As String, msBillingName As String, msBillingAddress As String, msDeliveryName As String
        Dim msDeliveryAddress As String, msPOSeries As String, msRemarks As String, msCustomerOrderNo As String
        Dim msSQL As String
        Dim drv_Row As DataRow
        Try
            OAccessTrans.BeginTransaction()
            ' wl_OrderNo, which is shown later in the success message, is used in the insert only
            ' after wp_GetPurchaseOrderNo has run inside the open transaction.
            Call wp_GetPurchaseOrderNo()
            ' Dates become quoted yyyy/MM/dd SQL literals. The payment date becomes the bare word
            ' NULL when its checkbox is unchecked. For example, 5 March gives '…/03/05', and no
            ' payment date gives NULL.
            msPODate = "'" & Format(Me.dtpLBPODate.Value.Date, "yyyy/MM/dd") & "'"
            If dtpPaymentDate.Checked = True Then
                msPayDate = "'" & Format(Me.dtpPaymentDate.Value.Date, "yyyy/MM/dd") & "'"
            Else
                msPayDate = "NULL"
            End If
            wl_CusID = CLng(cboCustomer.SelectedValue)

            If Trim(txtBillingName.Text) = "" Then
                msBillingName = ""
            Else
                ' Single quotes are doubled so that the text can sit inside a quoted SQL literal.
                ' For example, O'Brien is written as O''Brien. Trimming happens after the replace.
                msBillingName = Trim(txtBillingName.Text.Replace("'", "''"))
            End If

            If Trim(txtBillingAddress.Text) = "" Then
                msBillingAddress = ""
            Else
                msBillingAddress = Trim(txtBillingAddress.Text.Replace("'", "''"))
            End If
            If Trim(txtDeliveryName.Text) = "" Then
                msDeliveryName = ""
            Else
                msDeliveryName = Trim(txtDeliveryName.Text.Replace("'", "''"))
            End If

            If Trim(txtDeliveryAddress.Text) = "" Then
                msDeliveryAddress = ""
            Else
                msDeliveryAddress = Trim(txtDeliveryAddress.Text.Replace("'", "''"))
            End If
            If Trim(txtPOSeries.Text) = "" Then
                msPOSeries = ""
            Else
                msPOSeries = Trim(txtPOSeries.Text.Replace("'", "''"))
            End If
            If IsNothing(cboPaymentType.SelectedValue) Then
                mlBillingType = 0
            Else
                ' SelectedValue is converted implicitly to Long, and 0 stands for no selection.
                ' This value fills the pohPaymentType_lstID column.
                mlBillingType = cboPaymentType.SelectedValue
            End If
            If Trim(txtChequeNo.Text) = "" Then
                mlChequeNo = 0 'avoid '' in case of paytype Cash
            Else
                ' The text is converted implicitly to Long. A blank value gives 0, so the numeric
                ' column never receives an empty literal in the SQL.
                mlChequeNo = Trim(txtChequeNo.Text)
            End If
            If Trim(txtAmount.Text) = "" Then
                mdAmount = 0
            Else
                ' The text is parsed as a Double using the current culture. The insert then writes
                ' it with InvariantCulture, so the SQL always uses a dot as the decimal separator.
                mdAmount = Trim(txtAmount.Text)
            End If
            If Trim(txtBankName.Text) = "" Then
                msBankName = ""
            Else
                msBankName = Trim(txtBankName.Text.Replace("'", "''"))
            End If
            If Trim(txtRemarks.Text) = "" Then
                msRemarks = ""
            Else
                msRemarks = Trim(txtRemarks.Text.Replace("'", "''"))
            End If
            If Trim(txtCustomerOrderNo.Text) = "" Then 'customerorderno may be character or digit
                msCustomerOrderNo = ""
            Else
                msCustomerOrderNo = Trim(txtCustomerOrderNo.Text.Replace("'", "''"))
            End If
            '-----------------------------------------------------------------------------------------
            msSQL = "INSERT INTO poHeader(pohNumber,pohDate,cusID,depID,pohPaymentType_lstID,pohPaymentNo,pohPaymentDate,pohAmount,pohBank,pohBillingName,pohBillingAddress,pohDeliveryName,pohDeliveryAddress,pohBillingType_lstID,pohRemarks,pohCustomerOrderNo,YearID,pohOrderSeries) VALUES(" _
            & wl_OrderNo & "," & msPODate & "," & wl_CusID & "," & comm_lw_depID & "," & mlBillingType & "," & mlChequeNo _
            & "," & msPayDate & "," & mdAmount.ToString(System.Globalization.CultureInfo.InvariantCulture) & ",'" & msBankName _
            & "','" & msBillingName & "','" & msBillingAddress & "','" & msDeliveryName & "','" & msDeliveryAddress & "',2,'" & msRemarks & "', '" & msCustomerOrderNo & "'," & comm_lw_YearID & ",'" & msPOSeries & "')"

            ' InsertStatement returns the new header's id, which the detail rows reference. The
            ' header's pohBillingType_lstID is the constant 2, regardless of the payment-type
            ' combo.
            wl_PohID = OAccessTrans.InsertStatement(msSQL)
            '-------------------------------------------------------------------------------------
            'Purchase Order Details table
            For Each drv_Row In odt_PODetails.Rows
                'Saving only rows which are not marked as deleted by the user
                If drv_Row.Item("IsDeleted") = False Then
                    ' Rate and amount are written with InvariantCulture. Product id and the
                    ' quantities are concatenated with their default string form.
                    msSQL = "INSERT INTO poDetail(pohID,proId,podQty,podQtyDelivered,podRate,podAmount) VALUES (" _
                    & wl_PohID & "," & drv_Row.Item("ProID") & "," & "" & drv_Row.Item("PodQty") & "," & drv_Row.Item("PodQtyDelivered") & "," & "" & CDbl(drv_Row.Item("PodRate")).ToString(System.Globalization.CultureInfo.InvariantCulture) & "," _
                    & CDbl(drv_Row.Item("PodAmount")).ToString(System.Globalization.CultureInfo.InvariantCulture) & ")"
                    OAccessTrans.InsertStatement(msSQL)
                End If
            Next
            ' wp_UpdatePurchaseOrder runs before the commit, so its work belongs to the same
            ' transaction as the inserts.
            Call wp_UpdatePurchaseOrder()

            OAccessTrans.CommitTransaction()
            ' The confirmation appears only after the commit has succeeded.
            MsgBox("New PO No. " & wl_OrderNo, MsgBoxStyle.Information, "LB - New Purchase Order No.")
        Catch ex As Exception
            ' The rollback discards the header and every detail row written so far. The user then
            ' sees only the error message, and no PO number.
            OAccessTrans.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
            Exit Sub
        Finally
            msSQL = Nothing
            msPODate = Nothing
            msPayDate = Nothing
            msBankName = Nothing
            msBillingName = Nothing
            msBillingAddress = Nothing
            msDeliveryName = Nothing
            msDeliveryAddress = Nothing
            msRemarks = Nothing
            msCustomerOrderNo = Nothing
            msPOSeries = Nothing
            mlBillingType = Nothing
            mlChequeNo = Nothing
            mdAmount = Nothing
            drv_Row = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Resets the form for entering a new PO. It clears the details table, every text field, the
    ''' cancel labels, both dates, both combo selections and every validation marker. It sets
    ''' wl_PohID to Nothing, so wp_Delete treats no PO as selected.
    ''' </summary>
    Private Sub wp_Clear() Implements ITransaction.wp_Clear
        Try
            '------------------------------header
            wl_PohID = Nothing
            odt_PODetails.Clear()
            txtBillingName.Clear()
            txtBillingAddress.Clear()
            txtDeliveryName.Clear()
            txtDeliveryAddress.Clear()
            txtCustomerOrderNo.Clear()
            txtChequeNo.Clear()
            txtAmount.Clear()
            txtBankName.Clear()
            txtRemarks.Clear()
            txtTotalAmount.Clear()
            txtPOSeries.Clear()
            lblDisplay.Text = ""
            lblCancelRemarks.Visible = False
            lblCancelTitle.Visible = False
            ' The payment date is reset to today and then unchecked. wp_Add therefore writes NULL
            ' unless the user checks it again.
            dtpPaymentDate.Value = Today
            dtpPaymentDate.Checked = False
            dtpLBPODate.Value = Today
            ' The selection is reset only when the combo has items.
            If cboCustomer.Items.Count > 0 Then
                cboCustomer.SelectedIndex = -1
            End If
            If cboPaymentType.Items.Count > 0 Then
                cboPaymentType.SelectedIndex = -1
            End If
            ' The customer combo is re-enabled, so wf_Isvalid again requires a customer for the
            ' new PO.
            cboCustomer.Enabled = True
            ' "<<NEW>>" marks the PO number as not yet assigned. wp_Add obtains the real number at
            ' save time.
            txtLBPONo.Text = "<<NEW>>"
            txtTotalAmount.Text = "0"
            epLBPO.SetError(cboCustomer, "")
            epLBPO.SetError(txtPOSeries, "")
            epLBPO.SetError(txtBillingName, "")
            epLBPO.SetError(txtBillingAddress, "")
            epLBPO.SetError(grdLBPODetails, "")
            epLBPO.SetError(txtChequeNo, "")
            epLBPO.SetError(txtAmount, "")

            ' The customer list is refilled last, after the selection has been cleared.
            Call wp_FillComboCus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub
    ''' <summary>
    ''' Deletes the selected PO after confirmation. The delete goes ahead only when
    ''' CanDeleteStatements returns True for the challan-count query and wf_CheckLBDC returns 0. The
    ''' header and detail deletes share one transaction. Afterwards the form is refreshed with
    ''' wp_Fill, then wp_Clear, then wp_TrialCount.
    ''' </summary>
    Private Sub wp_Delete() Implements ITransaction.wp_Delete
        Dim sqlText As String
        Dim oclsdelete As New Collection
        Try
            ' wl_PohID holds Nothing after wp_Clear, so the user must first load an existing PO.
            If wl_PohID = Nothing Then
                MsgBox("Please select the PO to Delete", MsgBoxStyle.Exclamation, "ORGANiZER")
                Exit Sub
            End If
            If MessageBox.Show("Are you sure you want to Delete this PO ?", "About to Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                ' The query counts delivery challans (dcHeader rows) that point at this PO. A
                ' non-deletable result leads to the "Please delete" message.
                oclsdelete.Add("SELECT count(dchID) FROM dcHeader WHERE pohID = " & wl_PohID)
                If clsDataStore.Access.CanDeleteStatements(oclsdelete) = True Then
                    'Presently this check is not carried out on others previously because the relation between Po and DC and Invoice and its corresponding childs 
                    'is not established. Hence whenever the invoice is cancelled we are having to check whether DC is allowing further invoicing or not.
                    If wf_CheckLBDC() = 0 Then
                        ' Both deletes commit together or not at all. The header row is removed
                        ' before its detail rows.
                        OAccessTrans.BeginTransaction()
                        sqlText = "DELETE FROM poHeader WHERE pohID = " & wl_PohID
                        OAccessTrans.DeleteStatement(sqlText)

                        sqlText = "DELETE FROM poDetail WHERE pohID = " & wl_PohID
                        OAccessTrans.DeleteStatement(sqlText)
                        OAccessTrans.CommitTransaction()
                        ' The list is refilled first and the form is then cleared, so the deleted
                        ' PO no longer appears and wl_PohID is reset.
                        wp_Fill()
                        wp_Clear()
                        wp_TrialCount()
                        cboCustomer.Focus()
                    Else
                        ' This branch is reached when wf_CheckLBDC returns non-zero. Its message
                        ' asks the user to cancel the challan, not to delete it.
                        MsgBox("Delivery Challan already generated for the selected PO." & vbCrLf & "Please cancel the Delivery Challan.", MsgBoxStyle.Exclamation, "PO cannot be deleted")
                    End If
                Else
                    MsgBox("Delivery Challan already generated for the selected PO." & vbCrLf & "Please delete the Delivery Challan.", MsgBoxStyle.Exclamation, "PO cannot be deleted")
                End If
            End If
        Catch ex As Exception
            ' Any exception in this method lands here. RollbackTransaction is called even if the
            ' failure happened before BeginTransaction.
            OAccessTrans.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
            Exit Sub
        Finally
            oclsdelete = Nothing
            sqlText = Nothing
        End Try
    End Sub

#End Region

End Class
End Namespace
