Namespace Organizer
''' <summary>
''' Cancels a card: the date and reason go on SerialNo, and the card drops out of the service
''' lists, which leave cancelled cards out. The callers read txtCancelRemarks after the dialog
''' closes; it is left filled only when the cancellation was saved.
''' </summary>
Public Class frmCancelCard
    Implements ITransaction

    ''' <summary>
    ''' The caller sets this before the dialog is shown; it picks the SerialNo row that the update
    ''' changes.
    ''' </summary>
    Private wl_SrnID As Long
    ''' <summary>
    ''' True only after the update ran without an error; the closing handler reads it to decide
    ''' whether to keep the remarks.
    ''' </summary>
    Private wb_Saved As Boolean

    Public Property SerialNoID() As Long
        Get
            Return wl_SrnID
        End Get
        Set(ByVal value As Long)
            wl_SrnID = value
        End Set
    End Property

#Region "ITransaction Members"

    Private Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
        wf_Isvalid = True
        ' A reason made only of spaces counts as no reason.
        If Trim(txtCancelRemarks.Text) = "" Then
            wf_Isvalid = False
            epCancelCard.SetError(txtCancelRemarks, "Please enter the Reason for cancellation")
            txtCancelRemarks.Focus()
        Else
            epCancelCard.SetError(txtCancelRemarks, "")
        End If
    End Function

    Private Sub wp_Add() Implements ITransaction.wp_Add
    End Sub

    Private Sub wp_Clear() Implements ITransaction.wp_Clear
    End Sub

    Private Sub wp_Delete() Implements ITransaction.wp_Delete
    End Sub

    Private Sub wp_Edit() Implements ITransaction.wp_Edit
        Dim ls_Sql As String
        Try
            ls_Sql = "UPDATE SerialNo SET srnCancelledDate = ?, srnCancelledReason = ? WHERE srnID = ?"
            ' The reason is stored trimmed, and the date is stored without its time part.
            clsDataStore.Access.UpdateStatement(ls_Sql, dtpCancelDate.Value.Date, Trim(txtCancelRemarks.Text), wl_SrnID)
            ' Reached only when the update did not throw; on an error the message shows, wb_Saved
            ' stays False, and tsbSave_Click still closes the form.
            wb_Saved = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ls_Sql = Nothing
        End Try
    End Sub

    Private Sub wp_Fill() Implements ITransaction.wp_Fill
    End Sub

    Private Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
    End Sub

#End Region

    Private Sub frmCancelCard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Icon = My.Resources.GalbetiaLogo
            dtpCancelDate.Value = Today
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub tsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSave.Click
        Try
            If wf_Isvalid() = True Then
                ' Answering No leaves the dialog open with the remarks as typed.
                If MessageBox.Show("Are you sure you want to Cancel this Card ?", "About to Cancel", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    wp_Edit()
                    Me.Close()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub tsbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub frmCancelCard_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Callers read txtCancelRemarks after the dialog closes, so clearing it when nothing was
        ' saved, whether by Close or by a failed Save, shows them the card was not cancelled.
        If wb_Saved = False Then txtCancelRemarks.Clear()
    End Sub

End Class
End Namespace
