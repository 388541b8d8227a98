Namespace Organizer
''' <summary>
''' Cancels the Non-Stock PO in POHeaderID with a date and a reason. When the dialog closes without
''' saving, the reason is emptied, so the caller sees no cancellation.
''' </summary>
Public Class frmCancelNSPO
    Implements ITransaction
    Private wl_POHeaderID As Long
    ''' <summary>
    ''' False until wp_Edit returns without an error; FormClosing clears the reason while it is
    ''' false.
    ''' </summary>
    Private wb_Saved As Boolean

    Public Property POHeaderID() As Long
        Get
            Return wl_POHeaderID
        End Get
        Set(ByVal Value As Long)
            wl_POHeaderID = Value
        End Set
    End Property

    Private Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
        wf_Isvalid = Trim(txtCancelRemarks.Text) <> ""
        If wf_Isvalid Then
            epCancelNSPO.SetError(txtCancelRemarks, "")
        Else
            epCancelNSPO.SetError(txtCancelRemarks, "Please enter the reason for cancellation")
            txtCancelRemarks.Focus()
        End If
    End Function

    Private Sub wp_Edit() Implements ITransaction.wp_Edit
        ' A single update with no transaction; an exception goes up to tsbSave_Click, which shows
        ' it and leaves the form open with wb_Saved still false.
        clsDataStore.Access.UpdateStatement("UPDATE poHeaderNonStock SET npohCancelledDate = ?, npohCancelledReason = ? WHERE npohID = ?", _
            dtpCancelDate.Value.Date, Trim(txtCancelRemarks.Text), wl_POHeaderID)
    End Sub

    Private Sub wp_Add() Implements ITransaction.wp_Add
    End Sub

    Private Sub wp_Clear() Implements ITransaction.wp_Clear
    End Sub

    Private Sub wp_Delete() Implements ITransaction.wp_Delete
    End Sub

    Private Sub wp_Fill() Implements ITransaction.wp_Fill
    End Sub

    Private Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
    End Sub

    Private Sub tsbSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbSave.Click
        Try
            If wf_Isvalid() Then
                wp_Edit()
                ' Set after wp_Edit and before Me.Close, because Close raises FormClosing, which
                ' must already see the save.
                wb_Saved = True
                Me.Close()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub tsbClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbClose.Click
        Me.Close()
    End Sub

    Private Sub frmCancelNSPO_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Covers tsbClose, the window's close box and a failed save followed by closing, so each
        ' of them leaves the caller empty remarks.
        If Not wb_Saved Then txtCancelRemarks.Clear()
    End Sub
End Class
End Namespace
