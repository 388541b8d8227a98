' Validates and resets the card entry form through its transaction interface. wf_Isvalid requires
' a non-blank serial number and a numeric card number, flagging each failing field with an error
' provider message. wp_Clear zeroes the form's ID and billing fields, empties its service history
' and reminder tables, blanks every input, and removes the error marks left by validation.
Namespace Organizer
Partial Public Class frmCardNo
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    Private Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
        Try
            ' Starts as valid and each failed check sets it to False; both checks always run, so
            ' both fields can be flagged in one pass.
            wf_Isvalid = True
            If Trim(txtSerialNo.Text) = "" Then
                wf_Isvalid = False
                Me.epCardNo.SetError(txtSerialNo, "Please enter a Serial No")
                ' Selects the first tab so the serial field is on screen before it takes focus.
                utccardno.Tabs(0).Selected = True
                txtSerialNo.Focus()
            Else
                Me.epCardNo.SetError(txtSerialNo, "")
            End If
            ' Blank or non-numeric text such as "12a" fails.
            If Not IsNumeric(txtCardNo.Text) = True Then
                wf_Isvalid = False
                Me.epCardNo.SetError(txtCardNo, "Please enter Card No")
                ' If both checks fail, focus ends on the card number because it is set last.
                txtCardNo.Focus()
            Else
                Me.epCardNo.SetError(txtCardNo, "")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Function

    Private Sub wp_Add() Implements ITransaction.wp_Add

    End Sub

    Private Sub wp_Clear() Implements ITransaction.wp_Clear
        Try
            wl_SrnID = 0
            wl_CusID = 0
            wl_SvrID = 0
            wl_SvhID = 0
            wl_BillingType = 0

            odt_SerHistory.Clear()
            odt_SerReminder.Clear()

            txtCardNo.Clear()
            txtCustomer.Clear()
            txtAddress.Clear()
            txtAMCAmount.Clear()
            txtBrandName.Clear()
            txtInstalledAt.Clear()
            txtModelName.Clear()
            txtInvoice.Clear()
            dtpInvoiceDate.Value = Today
            txtBillDate.Clear()
            txtBillNo.Clear()
            txtDCDate.Clear()
            txtDCNo.Clear()
            txtName.Clear()
            txtNote.Clear()
            txtPhone.Clear()
            txtSerialNo.Clear()
            txtTonnage.Clear()
            txtCompressor.Clear()
            txtFanMotorNo.Clear()
            txtAMCDate.Clear()
            txtAMCExpiryDate.Clear()
            lblDisplay.Text = ""

            ' Sets SelectedIndex to -1 only when the combo box has items.
            If cboRegion.Items.Count > 0 Then
                cboRegion.SelectedIndex = -1
            End If
            If cboType.Items.Count > 0 Then
                cboType.SelectedIndex = -1
            End If
            lblBillType.Text = ""

            lblCardNtInstalled.Visible = False
            lblCancelRemarks.Visible = False
            lblCancelTitle.Visible = False

            ' Removes any error marks set by wf_Isvalid.
            Me.epCardNo.SetError(txtCardNo, "")
            Me.epCardNo.SetError(txtSerialNo, "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

End Class
End Namespace
