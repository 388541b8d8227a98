Namespace Organizer
Partial Public Class frmNonStock_PO
    Inherits System.Windows.Forms.Form
    Implements ITransaction


    ''' <summary>
    ''' Every check runs even after one fails, so all invalid controls show their error icon at
    ''' once. Each failing check except the grid check calls Focus in turn, so the focus ends on the
    ''' last failing control in the order listed. An error that passes a check is cleared with an
    ''' empty string, so old icons vanish once the input is corrected.
    ''' </summary>
    Private Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid

        Try

            wf_Isvalid = True

            'Custoemr ID Null' condition
            If cboCustomer.Enabled = True And IsNothing(cboCustomer.SelectedValue) Then
                wf_Isvalid = False
                epNSPO.SetError(cboCustomer, "Please select a Customer to place an Order")
                cboCustomer.Focus()
            Else
                epNSPO.SetError(cboCustomer, "")
            End If

            'PO Series condition
            If txtPOSeries.Visible = True And Trim(txtPOSeries.Text) = "" Then
                wf_Isvalid = False
                epNSPO.SetError(txtPOSeries, "Please enter the PO Series")
                txtPOSeries.Focus()
            Else
                epNSPO.SetError(txtPOSeries, "")
            End If

            'BillingName condition
            If Trim(txtBillingName.Text) = "" Then
                wf_Isvalid = False
                epNSPO.SetError(txtBillingName, "Please enter a Billing Name for the PO")
                txtBillingName.Focus()
            Else
                epNSPO.SetError(txtBillingName, "")
            End If

            'BillingAddess condition
            If Trim(txtBillingAddress.Text) = "" Then
                wf_Isvalid = False
                epNSPO.SetError(txtBillingAddress, "Please enter a Billing Address for the PO")
                txtBillingAddress.Focus()
            Else
                epNSPO.SetError(txtBillingAddress, "")
            End If

            'PO Details Available condition
            If grdNSPPODetails.RowCount = 0 Then
                wf_Isvalid = False
                epNSPO.SetError(grdNSPPODetails, "Please enter the Products whose Order needs to be placed")
            Else
                epNSPO.SetError(grdNSPPODetails, "")
            End If

            'Cheque NO condition
            If Trim(txtChequeNo.Text) <> "" And Not IsNumeric(txtChequeNo.Text) Then
                wf_Isvalid = False
                epNSPO.SetError(txtChequeNo, "Please enter the Cheque No. in Numeric digits" & vbCrLf & "Avoid use of characters")
                txtChequeNo.Focus()
            Else
                epNSPO.SetError(txtChequeNo, "")
            End If

            'Amount condition
            If Trim(txtAmount.Text) <> "" And Not IsNumeric(txtAmount.Text) Then
                wf_Isvalid = False
                epNSPO.SetError(txtAmount, "Please enter the Amount in Numeric digits" & vbCrLf & "Avoid the use of characters")
                txtAmount.Focus()
            Else
                epNSPO.SetError(txtAmount, "")
            End If

            If wf_Isvalid = False Then
                Return False
            End If

            wf_Isvalid = True

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Function

    ''' <summary>
    ''' The header insert, the detail inserts and wp_UpdateNSPONumber all run between
    ''' BeginTransaction and CommitTransaction. A failure at any step rolls back the whole PO, and
    ''' the catch shows the error.
    ''' </summary>
    Private Sub wp_Add() Implements ITransaction.wp_Add
        Dim lstr_Query As String
        Dim l_Date As String
        Dim l_PayDate As String
        Dim l_BillingName As String
        Dim l_BillingAddress As String
        Dim l_DeliveryName As String
        Dim l_DeliveryAddress As String
        Dim l_OrderSeries As String
        Dim l_PaymentType As Long
        Dim l_ChequeNo As Long
        Dim l_Amount As Double
        Dim l_Bank As String
        Dim l_Remarks As String
        Dim l_dr As DataRow
        Dim l_Des As String
        Try

            OAccessTrans.BeginTransaction()
            ' The number is fetched inside the transaction, before any insert. wl_NSOrderNumber is
            ' read after this call, both in the header insert and in the confirmation message.
            wp_GetNSPurchaseOrderNo()
            ' The date is built with its SQL quotes already included. A date becomes '2024/01/31'
            ' in yyyy/MM/dd form, so the INSERT joins l_Date without adding quotes around it.
            l_Date = "'" & Format(dtpNSPPODate.Value.Date, "yyyy/MM/dd") & "'"
            If dtpPaymentDate.Checked Then
                l_PayDate = "'" & Format(dtpPaymentDate.Value.Date, "yyyy/MM/dd") & "'"
            Else
                ' When the payment date is unchecked, the bare word NULL is put in unquoted. This
                ' stores a null rather than a date string, which is why the quotes live inside
                ' l_PayDate.
                l_PayDate = "NULL"
            End If

            wl_CusID = cboCustomer.SelectedValue

            If Trim(txtBillingName.Text) = "" Then
                l_BillingName = ""
            Else
                ' Single quotes are doubled so the text can sit inside a quoted SQL literal, so
                ' it's becomes it''s. The same pattern is used for every free-text field below.
                l_BillingName = Trim(txtBillingName.Text.Replace("'", "''"))
            End If

            If Trim(txtBillingAddress.Text) = "" Then
                l_BillingAddress = ""
            Else
                l_BillingAddress = Trim(txtBillingAddress.Text.Replace("'", "''"))
            End If

            If Trim(txtDeliveryName.Text) = "" Then
                l_DeliveryName = ""
            Else
                l_DeliveryName = Trim(txtDeliveryName.Text.Replace("'", "''"))
            End If

            If Trim(txtDeliveryAddress.Text) = "" Then
                l_DeliveryAddress = ""
            Else
                l_DeliveryAddress = Trim(txtDeliveryAddress.Text.Replace("'", "''"))
            End If

            If Trim(txtPOSeries.Text) = "" Then
                l_OrderSeries = ""
            Else
                l_OrderSeries = Trim(txtPOSeries.Text.Replace("'", "''"))
            End If

            If IsNothing(cboPaymentType.SelectedValue) Then
                ' When no payment type is selected, 0 is written to npohPaymentType_lstID.
                l_PaymentType = 0
            Else
                l_PaymentType = cboPaymentType.SelectedValue
            End If

            If Trim(txtChequeNo.Text) = "" Then
                l_ChequeNo = 0
            Else
                ' The trimmed text is converted implicitly to Long. This relies on wf_Isvalid
                ' having rejected non-numeric input, and blank input becomes 0.
                l_ChequeNo = Trim(txtChequeNo.Text)
            End If

            If Trim(txtAmount.Text) = "" Then
                l_Amount = 0
            Else
                ' The amount text is converted implicitly to Double in the same way, with blank
                ' input becoming 0.
                l_Amount = Trim(txtAmount.Text)
            End If

            If Trim(txtBankName.Text) = "" Then
                l_Bank = ""
            Else
                l_Bank = Trim(txtBankName.Text.Replace("'", "''"))

            End If

            If Trim(txtRemarks.Text) = "" Then
                l_Remarks = ""
            Else
                l_Remarks = Trim(txtRemarks.Text.Replace("'", "''"))
            End If

            ' Text values are wrapped in quotes here, while numbers, l_Date and l_PayDate are
            ' joined as they stand. The literal 2 is written to npohBillingType_lstID for every PO
            ' saved by this method. The department ID and year ID come from ObjectForm.
            lstr_Query = "INSERT INTO poHeaderNonStock(npohNumber,npohDate,cusID,depID,npohPaymentType_lstID,npohPaymentNo,npohPaymentDate,npohAmount,npohBank,npohBillingName,npohBillingAddress,npohDeliveryName,npohDeliveryAddress,npohBillingType_lstID,YearID,npohRemarks,npohOrderSeries) VALUES(" & wl_NSOrderNumber & "," & l_Date & "," & wl_CusID & "," & ObjectForm.comm_lw_depID & "," & l_PaymentType & "," & l_ChequeNo & "," & l_PayDate & "," & l_Amount & ",'" & l_Bank & "','" & l_BillingName & "','" & l_BillingAddress & "','" & l_DeliveryName & "','" & l_DeliveryAddress & "',2," & ObjectForm.comm_lw_YearID & ",'" & l_Remarks & "','" & l_OrderSeries & "')"


            ' The value returned by the header insert is kept in wl_NPohID. Each detail row below
            ' uses it as its npohID, tying the details to this header.
            wl_NPohID = OAccessTrans.InsertStatement(lstr_Query)

            For Each l_dr In odt_NSPODetails.Rows
                ' Rows flagged IsDeleted stay in odt_NSPODetails but are not inserted. Only live
                ' rows reach poDetailNonStock.
                If l_dr("IsDeleted") = False Then
                    l_Des = l_dr("npodDescription")


                    ' Only the description is quote-escaped. The quantity, delivered quantity,
                    ' rate and amount columns are joined into the SQL as their plain values.
                    lstr_Query = "INSERT INTO poDetailNonStock(npohID,nproId,npodDescription,npodQty,npodQtyDelivered,npodRate,npodAmount) VALUES (" & wl_NPohID & "," & l_dr("nProID") & "," & "'" & l_Des.Replace("'", "''") & "'," & l_dr("nPodQty") & "," & "" & l_dr("nPodQtyDelivered") & "," & l_dr("nPodRate") & "," & "" & l_dr("nPodAmount") & ")"

                    OAccessTrans.InsertStatement(lstr_Query)

                End If
            Next

            'To update the latest Purchase Order No. in vldata
            wp_UpdateNSPONumber()


            ' The message box opens before CommitTransaction, so the transaction stays open until
            ' the user dismisses it.
            MsgBox("New PO No. " & wl_NSOrderNumber, MsgBoxStyle.Information, "NS - New Purchase Order No.")

            OAccessTrans.CommitTransaction()

        Catch ex As Exception
            OAccessTrans.RollbackTransaction()

            MsgBox(ex.Message, MsgBoxStyle.Critical, "wp_Add()" & vbCrLf & "ORGANiZER")
        Finally
            lstr_Query = Nothing
            l_Date = Nothing
            l_PayDate = Nothing
            l_Bank = Nothing
            l_BillingName = Nothing
            l_BillingAddress = Nothing
            l_DeliveryName = Nothing
            l_DeliveryAddress = Nothing
            l_Remarks = Nothing
            l_OrderSeries = Nothing

            l_PaymentType = Nothing
            l_ChequeNo = Nothing
            l_Amount = Nothing
            l_dr = Nothing

        End Try
    End Sub


    ''' <summary>
    ''' Resets the form to a new-PO state. The header ID, the detail table, the text fields, the
    ''' dates, the combo selections and every error icon that wf_Isvalid can set are all cleared.
    ''' </summary>
    Private Sub wp_Clear() Implements ITransaction.wp_Clear
        Try
            ' Clearing the header ID matters because wp_Delete checks for 0 to see that no PO is
            ' selected.
            wl_NPohID = Nothing
            odt_NSPODetails.Clear()
            txtBillingName.Clear()
            txtBillingAddress.Clear()
            txtDeliveryName.Clear()
            txtDeliveryAddress.Clear()
            txtChequeNo.Clear()
            txtAmount.Clear()
            txtBankName.Clear()
            txtRemarks.Clear()
            txtTotalAmount.Clear()
            txtPOSeries.Clear()
            lblCancelRemarks.Visible = False
            lblCancelTitle.Visible = False
            dtpPaymentDate.Value = Today
            ' The payment date is left unchecked, so an unedited new PO saves NULL as its payment
            ' date in wp_Add.
            dtpPaymentDate.Checked = False
            dtpNSPPODate.Value = Today

            ' Setting SelectedIndex to -1 deselects the customer and the payment type. It is done
            ' only when the combo has items.
            If cboCustomer.Items.Count > 0 Then
                cboCustomer.SelectedIndex = -1
            End If
            If cboPaymentType.Items.Count > 0 Then
                cboPaymentType.SelectedIndex = -1
            End If
            cboCustomer.Enabled = True

            ' The order number shows the placeholder until wp_Add saves the PO and a real number
            ' exists.
            txtNSPOrderNo.Text = "<<NEW>>"
            txtTotalAmount.Text = 0
            epNSPO.SetError(cboCustomer, "")
            epNSPO.SetError(txtPOSeries, "")
            epNSPO.SetError(txtBillingName, "")
            epNSPO.SetError(txtBillingAddress, "")
            epNSPO.SetError(grdNSPPODetails, "")
            epNSPO.SetError(txtChequeNo, "")
            epNSPO.SetError(txtAmount, "")
            lblDisplay.Text = ""
            ' The customer list is refilled last, after the selection has been reset.
            wp_FillComboCus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' A PO is deleted only after three gates pass. A PO must be loaded, the user must confirm, and
    ''' both CanDeleteStatements and wf_CheckNSDC must allow it. The header and detail deletes then
    ''' run in one transaction, and the form is cleared and reloaded.
    ''' </summary>
    Private Sub wp_Delete() Implements ITransaction.wp_Delete
        Dim lcol_Msg As New Collection
        Dim lstr_Query As String
        Try

            If wl_NPohID = 0 Then
                MsgBox("Please select the PO to Delete", MsgBoxStyle.Exclamation, "ORGANiZER")
                Exit Sub
            End If

            If MessageBox.Show("Are you sure you want to Delete this PO ?", "About to Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                ' The count query asks how many delivery challans in dcHeaderNonStock point at
                ' this PO. When CanDeleteStatements rejects it, the user is told to delete the
                ' challan first.
                lcol_Msg.Add("SELECT count(ndchID) FROM dcHeaderNonStock WHERE npohID = " & wl_NPohID)
                If clsDataStore.Access.CanDeleteStatements(lcol_Msg) Then
                    ' Only a result of 0 lets the delete go ahead. Any other value shows the
                    ' message asking the user to cancel the delivery challan.
                    If wf_CheckNSDC() = 0 Then
                        OAccessTrans.BeginTransaction()
                        'START - Delete from poHeader
                        lstr_Query = "DELETE FROM poHeaderNonStock WHERE npohID = " & wl_NPohID
                        ' Both deletes key on the same npohID inside one transaction, so the
                        ' header and its details are removed together or not at all.
                        OAccessTrans.DeleteStatement(lstr_Query)

                        'START - Delete from poDetail
                        lstr_Query = "DELETE FROM poDetailNonStock WHERE npohID = " & wl_NPohID
                        OAccessTrans.DeleteStatement(lstr_Query)

                        OAccessTrans.CommitTransaction()

                        'call function to clear record
                        wp_Clear()
                        'call procedure to fill all previously saved records
                        wp_Fill()
                        'call function to getTotalRecordCount
                        wp_TrialCount()

                        cboCustomer.Focus()

                    Else
                        MsgBox("Delivery Challan already generated for the selected PO." & vbCrLf & "Please Cancel the Delivery Challan.", MsgBoxStyle.Exclamation, "PO cannot be Deleted")
                    End If
                Else
                    MsgBox("Delivery Challan already generated for the selected PO." & vbCrLf & "Please delete the Delivery Challan.", MsgBoxStyle.Exclamation, "PO cannot be deleted")
                End If


            End If
        Catch ex As Exception
            OAccessTrans.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            lcol_Msg = Nothing
            lstr_Query = Nothing
        End Try
    End Sub

End Class
End Namespace
