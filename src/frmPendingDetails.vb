' Lets the user edit the pending reason of one ServiceHistory row. The caller sets
' ServiceHistoryID before showing the form. Save runs wp_Edit, which builds an UPDATE statement
' and passes it to clsDataStore.Access.UpdateStatement. wp_Edit records failure in wb_EditFailed,
' which the Save handler reads to decide whether to close. The other ITransaction members have no
' body.
Option Strict Off
Option Explicit On

Imports sharedFunctions.shared

Namespace Organizer
Public Class frmPendingDetails
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    'Private variables
    Private wl_SvhID As Long
    ''' <summary>
    ''' Set by wp_Edit and read by tsbSave_Click, so the form stays open after a failed update.
    ''' </summary>
    Private wb_EditFailed As Boolean

    'Public variables
    Public Property ServiceHistoryID() As Long
        Get
            Return wl_SvhID
        End Get
        Set(ByVal value As Long)
            wl_SvhID = value
        End Set
    End Property

#Region "ITransaction Members"

    Private Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid

    End Function

    Private Sub wp_Add() Implements ITransaction.wp_Add

    End Sub

    Private Sub wp_Clear() Implements ITransaction.wp_Clear

    End Sub

    Private Sub wp_Delete() Implements ITransaction.wp_Delete

    End Sub

    Private Sub wp_Edit() Implements ITransaction.wp_Edit
        Dim ls_PendingRemarks As String
        Dim ls_Sql As String

        ' Reset on each call so an earlier failure doesn't stop the form closing after a later
        ' success.
        wb_EditFailed = False
        Try

            ' Blank or whitespace-only input is stored as an empty string.
            If Trim(txtPendingRemarks.Text) = "" Then
                ls_PendingRemarks = ""
            Else
                ' Single quotes are doubled so the remark stays one SQL literal, e.g. it's becomes
                ' it''s.
                ls_PendingRemarks = Trim(txtPendingRemarks.Text.Replace("'", "''"))
            End If

            ' For example, ID 42 and "late part" gives SET svhPendingReason = 'late part' WHERE
            ' svhID = 42.
            ls_Sql = "UPDATE ServiceHistory SET svhPendingReason = '" & ls_PendingRemarks & "' " & _
                     "WHERE svhID = " & wl_SvhID
            clsDataStore.Access.UpdateStatement(ls_Sql)

        Catch ex As Exception
            wb_EditFailed = True
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ls_PendingRemarks = Nothing
            ls_Sql = Nothing
        End Try

    End Sub

    Private Sub wp_Fill() Implements ITransaction.wp_Fill
        ' wl_SvhID is already filled by the calling codes through ServiceHistoryID
    End Sub

    Private Sub wp_Retrieve() Implements ITransaction.wp_Retrieve

    End Sub

#End Region

#Region "Form Events"

    Private Sub tsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSave.Click
        Try
            wp_Edit()
            ' wp_Edit shows its own errors and returns, so the dialog stays open when the update
            ' failed.
            If Not wb_EditFailed Then
                Me.Close()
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
#End Region

End Class
End Namespace
