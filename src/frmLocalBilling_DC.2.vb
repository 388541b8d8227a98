' Checks the DC form's required inputs one by one and marks each failing control through the
' epLBDC error provider. Each check clears its own mark when it passes, so old marks disappear
' when the form is checked again.
Imports System.Data.SqlClient

Namespace Organizer
Partial Public Class frmLocalBilling_DC
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    ''' <summary>
    ''' Returns False if any check fails. All checks run regardless, so every failing control is
    ''' marked and focus ends on the last failing one.
    ''' </summary>
    Private Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid

        Try
            wf_Isvalid = True
            ' A PO is required only while the combo is enabled.
            If cboPONumber.Enabled = True And IsNothing(cboPONumber.SelectedValue) Then
                wf_Isvalid = False
                Me.epLBDC.SetError(cboPONumber, "Please select a PO")
                Me.cboPONumber.Focus()
            Else
                Me.epLBDC.SetError(cboPONumber, "")
            End If

            ' Trim makes text that is only spaces count as empty.
            If txtDCSeries.Visible = True And Trim(txtDCSeries.Text) = "" Then
                wf_Isvalid = False
                Me.epLBDC.SetError(txtDCSeries, "Please enter the DC Series")
                Me.txtDCSeries.Focus()
            Else
                Me.epLBDC.SetError(txtDCSeries, "")
            End If

            If Trim(txtDeliveryName.Text) = "" Then
                wf_Isvalid = False
                Me.epLBDC.SetError(txtDeliveryName, "Please enter the Delivery Name")
                Me.txtDeliveryName.Focus()
            Else
                Me.epLBDC.SetError(txtDeliveryName, "")
            End If
            'to check the address
            If Trim(txtDeliveryAddress.Text) = "" Then
                wf_Isvalid = False
                Me.epLBDC.SetError(txtDeliveryAddress, "Please enter the Delivery Address")
                Me.txtDeliveryAddress.Focus()
            Else
                Me.epLBDC.SetError(txtDeliveryAddress, "")
            End If

            'for prod with serial printing

            If odt_DCDetailRowwise.Rows.Count <> 0 Then
                If wf_CheckValidDC() = False Then
                    wf_Isvalid = False
                    Me.epLBDC.SetError(Me.grdLBDCdetails, "Please select a Serial Number for the Product")
                Else
                    Me.epLBDC.SetError(Me.grdLBDCdetails, "")
                End If
            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Function
End Class
End Namespace
