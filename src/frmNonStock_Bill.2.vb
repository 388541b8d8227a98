' Validates the non-stock bill form before it is saved. Every check runs rather than stopping at
' the first failure, so all faulty fields show an error-provider mark at once. Each passing check
' clears its old mark, and any failure or exception makes the result False.
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop

Namespace Organizer
Partial Public Class frmNonStock_Bill
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region "Control Variable Declaration"
#End Region

#Region "Validations"
    ''' <summary>
    ''' Focus ends on the last failing text control, because each failing check moves focus in turn.
    ''' For example, a missing name and a missing address leave focus on the address box.
    ''' </summary>
    Private Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
        Try
            wf_Isvalid = True
            ' The DC and bill series checks apply only while their controls are enabled or
            ' visible, so those hidden or disabled fields never block saving.
            If cboDCNumber.Enabled And cboDCNumber.SelectedValue = Nothing Then
                wf_Isvalid = False
                epNSBill.SetError(cboDCNumber, "Please select a DC")
                cboDCNumber.Focus()
            Else
                epNSBill.SetError(cboDCNumber, "")
            End If
            If txtBillSeries.Visible = True And Trim(txtBillSeries.Text) = "" Then
                wf_Isvalid = False
                epNSBill.SetError(txtBillSeries, "Please enter the Bill Series")
                txtBillSeries.Focus()
            Else
                epNSBill.SetError(txtBillSeries, "")
            End If
            If Trim(txtBillingName.Text) = "" Then
                wf_Isvalid = False
                epNSBill.SetError(txtBillingName, "Please enter a Billing Name")
                txtBillingName.Focus()
            Else
                epNSBill.SetError(txtBillingName, "")
            End If
            If Trim(txtBillingAddress.Text) = "" Then
                wf_Isvalid = False
                epNSBill.SetError(txtBillingAddress, "Please enter a Billing Address")
                txtBillingAddress.Focus()
            Else
                epNSBill.SetError(txtBillingAddress, "")
            End If
            ' When the rate check fails, the grid gets an error mark but does not take focus.
            If wf_CheckProRate() = False Then
                wf_Isvalid = False
                epNSBill.SetError(grdNSBDetails, "Please finalize the Product Rate")
            Else
                epNSBill.SetError(grdNSBDetails, "")
            End If

            If wf_Isvalid = False Then
                Return False
            End If
            wf_Isvalid = True

        Catch ex As Exception
            ' The error is shown in a message box and not rethrown. The function then returns
            ' False.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
            wf_Isvalid = False
        End Try
    End Function

#End Region

End Class
End Namespace
