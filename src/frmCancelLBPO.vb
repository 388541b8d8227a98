Namespace Organizer
''' <summary>
''' Cancels a Local or Retail Billing purchase order: stores the cancel date and reason on
''' poHeader. The caller sets POHeaderID and, after the dialog closes, reads txtCancelRemarks:
''' it is empty unless the order was cancelled.
''' </summary>
Public Class frmCancelLBPO
    Implements ITransaction

    Private wl_POHeaderID As Long

    Public Property POHeaderID() As Long
        Get
            Return wl_POHeaderID
        End Get
        Set(ByVal value As Long)
            wl_POHeaderID = value
        End Set
    End Property

#Region " Interface "

    ''' <summary>
    ''' A reason made only of spaces fails because Trim reduces it to an empty string; on success
    ''' the error mark beside the box is cleared, so a corrected entry no longer shows it.
    ''' </summary>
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

    ''' <summary>
    ''' One statement, outside any transaction, writes the date part of the picker and the trimmed
    ''' reason; an exception goes up to tsbSave_Click.
    ''' </summary>
    Private Sub wp_Edit() Implements ITransaction.wp_Edit
        Dim ls_SQL As String
        ls_SQL = "UPDATE poHeader SET pohCancelledDate = ?, pohCancelledReason = ? WHERE pohID = ?"
        clsDataStore.Access.UpdateStatement(ls_SQL, dtpCancelDate.Value.Date, Trim(txtCancelRemarks.Text), wl_POHeaderID)
    End Sub

    Private Sub wp_Fill() Implements ITransaction.wp_Fill

    End Sub

    Private Sub wp_Retrieve() Implements ITransaction.wp_Retrieve

    End Sub

#End Region

    ''' <summary>
    ''' Nothing is written until the reason passes and the user answers Yes; on No the form stays
    ''' open with its input kept.
    ''' </summary>
    Private Sub tsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSave.Click
        Try
            If wf_Isvalid() Then
                If MessageBox.Show("Are you sure you want to Cancel this PO ?", "About to Cancel", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    wp_Edit()
                    Me.Close()
                End If
            End If
        Catch ex As Exception
            ' wp_Edit failed and Me.Close was skipped, so the form stays open; clearing the reason
            ' means that if the user now closes it, the caller finds empty remarks and treats the
            ' order as not cancelled.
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
