Namespace Organizer
''' <summary>
''' Cancels a retail delivery challan. The caller sets DCHeaderID and odt_DeliveryChallnDetails
''' (one row per unit) before showing it, and reads txtCancelRemarks afterwards: the remarks stay
''' filled only when the challan was cancelled.
''' </summary>
Public Class frmCancelRBDC
    Implements ITransaction

    Private wl_DchID As Long
    Private odt_DCDetails As DataTable
    Dim OAccessTrans As New clsDataStore.Access.Transaction

    Public Property DCHeaderID() As Long
        Get
            Return wl_DchID
        End Get
        Set(ByVal value As Long)
            wl_DchID = value
        End Set
    End Property

    Public Property odt_DeliveryChallnDetails() As DataTable
        Get
            Return odt_DCDetails
        End Get
        Set(ByVal value As DataTable)
            odt_DCDetails = value
        End Set
    End Property

    Private Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
        Try
            wf_Isvalid = True
            If Trim(txtCancelRemarks.Text) = "" Then
                wf_Isvalid = False
                epCancel.SetError(txtCancelRemarks, "Please enter the Reason for cancelling the DC")
                txtCancelRemarks.Focus()
            Else
                epCancel.SetError(txtCancelRemarks, "")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Function

    ''' <summary>
    ''' Marks the challan cancelled and returns each delivered unit to stock, as deleting the
    ''' challan does: the serial number is freed, its service reminders go and the PO line's
    ''' delivered quantity drops by one. The challan lines stay for the record.
    ''' </summary>
    Private Sub wp_Add() Implements ITransaction.wp_Add
        Dim ls_sql As String
        Dim ldr_row As DataRow
        Try
            OAccessTrans.BeginTransaction()
            ls_sql = "UPDATE dcHeader SET dchCancelledDate = ?, dchCancelledReason = ? WHERE dchID = ?"
            OAccessTrans.UpdateStatement(ls_sql, dtpCancelDate.Value.Date, Trim(txtCancelRemarks.Text), wl_DchID)
            For Each ldr_row In odt_DCDetails.Rows
                ' Only saved lines with a serial number were delivered.
                If ldr_row("dcdID") <> 0 And ldr_row("srnID") <> 0 Then
                    ls_sql = "UPDATE SerialNo SET srnDelivedDate = NULL, podID = 0, cusID = 0, srnDeliveredRemarks = '', srnCardNo = 0, regID = 0,srnInstalledDate = NULL, srnBillingType_lstID = 7 WHERE srnID = ?"
                    OAccessTrans.UpdateStatement(ls_sql, ldr_row("srnID"))
                    ls_sql = "DELETE FROM ServiceReminder WHERE srnID = ?"
                    OAccessTrans.DeleteStatement(ls_sql, ldr_row("srnID"))
                    ls_sql = "UPDATE poDetail SET podQtyDelivered = podQtyDelivered - 1 WHERE podID = ?"
                    OAccessTrans.UpdateStatement(ls_sql, ldr_row("podID"))
                End If
            Next
            OAccessTrans.CommitTransaction()
        Catch ex As Exception
            OAccessTrans.RollbackTransaction()
            ' Empty remarks tell the caller that nothing was cancelled.
            txtCancelRemarks.Clear()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub wp_Clear() Implements ITransaction.wp_Clear

    End Sub

    Private Sub wp_Delete() Implements ITransaction.wp_Delete

    End Sub

    Private Sub wp_Edit() Implements ITransaction.wp_Edit

    End Sub

    Private Sub wp_Fill() Implements ITransaction.wp_Fill

    End Sub

    Private Sub wp_Retrieve() Implements ITransaction.wp_Retrieve

    End Sub

    Private Sub frmCancelRBDC_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Icon = My.Resources.GalbetiaLogo
            If lg_LicenseType <> 4 And lg_LicenseType <> 0 Then dtpCancelDate.MaxDate = og_License.ExpiryDate
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub tsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSave.Click
        Try
            If wf_Isvalid() Then
                If MessageBox.Show("Are you sure you want to Cancel this DC ?", "About to Cancel", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    wp_Add()
                    Me.Close()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub tsbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClose.Click
        Try
            txtCancelRemarks.Clear()
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub
End Class
End Namespace
