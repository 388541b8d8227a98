Namespace Organizer
''' <summary>
''' Cancels a Local Billing delivery challan: its delivered units go back to stock, the order's
''' delivered quantities go down again, and the cancel date and reason are stored on dcHeader.
''' The caller sets DCHeaderID and odt_DeliveryChallnDetails (the challan's unit rows) and, after
''' the dialog closes, reads txtCancelRemarks: it is empty unless the challan was cancelled.
''' </summary>
Public Class frmCancelLBDC
    Implements ITransaction

    Private wl_DCHeaderID As Long
    Private odt_DCDetails As DataTable
    Private OAccessTrans As New clsDataStore.Access.Transaction

    Public Property DCHeaderID() As Long
        Get
            Return wl_DCHeaderID
        End Get
        Set(ByVal value As Long)
            wl_DCHeaderID = value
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

#Region " Interface "

    Private Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
        If Trim(txtCancelRemarks.Text) = "" Then
            epCancel.SetError(txtCancelRemarks, "Please enter the reason for cancellation")
            txtCancelRemarks.Focus()
            Return False
        End If
        epCancel.SetError(txtCancelRemarks, "")
        Return True
    End Function

    Private Sub wp_Add() Implements ITransaction.wp_Add

    End Sub

    Private Sub wp_Clear() Implements ITransaction.wp_Clear
        txtCancelRemarks.Clear()
    End Sub

    Private Sub wp_Delete() Implements ITransaction.wp_Delete

    End Sub

    Private Sub wp_Edit() Implements ITransaction.wp_Edit
        Dim ls_SQL As String
        Dim ll_Qty As Long
        Try
            OAccessTrans.BeginTransaction()
            ' Only the rows saved on the challan (dcdID set) delivered a unit.
            For Each odr As DataRow In odt_DCDetails.Rows
                If odr("dcdID") <> 0 And odr("srnID") <> 0 Then
                    ls_SQL = "UPDATE SerialNo SET srnDelivedDate = NULL, podID = 0, cusID = 0, srnDeliveredRemarks = '', srnCardNo = 0, regID = 0,srnInstalledDate = NULL, srnBillingType_lstID = 2 WHERE srnID = ?"
                    OAccessTrans.UpdateStatement(ls_SQL, odr("srnID"))
                    OAccessTrans.DeleteStatement("Delete From ServiceReminder Where srnID = ?", odr("srnID"))
                    ll_Qty = OAccessTrans.GetSingleValue("SELECT podQtyDelivered FROM poDetail WHERE podID = ?", odr("podID"))
                    If ll_Qty > 0 Then
                        OAccessTrans.UpdateStatement("UPDATE poDetail SET podQtyDelivered = ? WHERE podID = ?", ll_Qty - 1, odr("podID"))
                    End If
                End If
            Next
            ls_SQL = "UPDATE dcHeader SET dchCancelledDate = ?, dchCancelledReason = ? WHERE dchID = ?"
            OAccessTrans.UpdateStatement(ls_SQL, dtpCancelDate.Value.Date, Trim(txtCancelRemarks.Text), wl_DCHeaderID)
            OAccessTrans.CommitTransaction()
        Catch ex As Exception
            OAccessTrans.RollbackTransaction()
            Throw ex
        End Try
    End Sub

    Private Sub wp_Fill() Implements ITransaction.wp_Fill

    End Sub

    Private Sub wp_Retrieve() Implements ITransaction.wp_Retrieve

    End Sub

#End Region

    Private Sub tsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSave.Click
        Try
            If wf_Isvalid() Then
                If MessageBox.Show("Are you sure you want to Cancel this DC ?", "About to Cancel", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    wp_Edit()
                    Me.Close()
                End If
            End If
        Catch ex As Exception
            wp_Clear()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub tsbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClose.Click
        Try
            ' The caller takes empty remarks to mean that nothing was cancelled.
            wp_Clear()
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

End Class
End Namespace
