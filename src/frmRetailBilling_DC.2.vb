' Validates the form's inputs through the ITransaction wf_Isvalid member. Each field is checked in
' turn, and its message on the epRBDC error provider is either set or cleared. The detail rows are
' checked through wf_CheckValidDC.
Imports GalbetiaKey
Imports System
Imports System.Data.OleDb
Imports System.Data.sqlClient
Imports Microsoft.Office.Interop

Namespace Organizer
Partial Public Class frmRetailBilling_DC
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    Private Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
        Try
            ' Starts True and each check can only set it False, so every check runs and all
            ' failing controls show their errors together; each failure calls Focus, so the last
            ' failing control in this order keeps focus.
            wf_Isvalid = True
            ' The PO is required only while its combo is enabled; otherwise any earlier error is
            ' cleared.
            If cboPONumber.Enabled And IsNothing(cboPONumber.SelectedValue) Then
                wf_Isvalid = False
                epRBDC.SetError(cboPONumber, "Please select a PO")
                cboPONumber.Focus()
            Else
                epRBDC.SetError(cboPONumber, "")
            End If

            ' Whitespace-only text counts as empty because of Trim.
            If txtDCSeries.Visible And Trim(txtDCSeries.Text) = "" Then
                wf_Isvalid = False
                epRBDC.SetError(txtDCSeries, "Please enter the DC Series")
                txtDCSeries.Focus()
            Else
                epRBDC.SetError(txtDCSeries, "")
            End If

            If Trim(txtDeliveryName.Text) = "" Then
                wf_Isvalid = False
                epRBDC.SetError(txtDeliveryName, "Please enter the Delivery Name")
                txtDeliveryName.Focus()
            Else
                epRBDC.SetError(txtDeliveryName, "")
            End If

            If Trim(txtDeliveryAddress.Text) = "" Then
                wf_Isvalid = False
                epRBDC.SetError(txtDeliveryAddress, "Please enter the Delivery Address")
                txtDeliveryAddress.Focus()
            Else
                epRBDC.SetError(txtDeliveryAddress, "")
            End If

            ' With no detail rows the row check is skipped and the grid's error is left untouched.
            If odt_DCDetailRowwise.Rows.Count <> 0 Then
                If wf_CheckValidDC() = False Then
                    wf_Isvalid = False
                    epRBDC.SetError(grdRBDCdetails, "Please select a Serial Number for the Product")
                Else
                    epRBDC.SetError(grdRBDCdetails, "")
                End If
            End If
        Catch ex As Exception
            ' Any exception makes the form count as invalid and shows its message.
            wf_Isvalid = False
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Function

End Class
End Namespace
