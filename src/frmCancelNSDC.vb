Namespace Organizer
''' <summary>
''' Cancels the Non-Stock DC in NDCHeaderID: the DC gets a date and a reason, and the quantities of
''' its saved lines (rows of NDCDetails with an ndcdID) go back to the open quantities of the PO
''' NPOID, so they can be delivered again. When the dialog closes without saving, the reason is
''' emptied, so the caller sees no cancellation.
''' </summary>
Public Class frmCancelNSDC
    Implements ITransaction
    Private wl_NDCHeaderID As Long
    Private wl_NPOID As Long
    Private odt_NDCDetails As DataTable
    Private wb_Saved As Boolean
    Private OAccessTrans As New clsDataStore.Access.Transaction

    Public Property NDCHeaderID() As Long
        Get
            Return wl_NDCHeaderID
        End Get
        Set(ByVal Value As Long)
            wl_NDCHeaderID = Value
        End Set
    End Property

    Public Property NPOID() As Long
        Get
            Return wl_NPOID
        End Get
        Set(ByVal Value As Long)
            wl_NPOID = Value
        End Set
    End Property

    Public Property NDCDetails() As DataTable
        Get
            Return odt_NDCDetails
        End Get
        Set(ByVal Value As DataTable)
            odt_NDCDetails = Value
        End Set
    End Property

    Private Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
        wf_Isvalid = Trim(txtCancelRemarks.Text) <> ""
        If wf_Isvalid Then
            epCancelNSDC.SetError(txtCancelRemarks, "")
        Else
            epCancelNSDC.SetError(txtCancelRemarks, "Please enter the reason for cancellation")
            txtCancelRemarks.Focus()
        End If
    End Function

    ''' <summary>
    ''' Only a DC not cancelled yet is changed, so its quantities go back to the PO once.
    ''' </summary>
    Private Sub wp_Edit() Implements ITransaction.wp_Edit
        Dim ldr_Row As DataRow
        Try
            OAccessTrans.BeginTransaction()
            If OAccessTrans.UpdateStatement("UPDATE dcHeaderNonStock SET ndchCancelledDate = ?, ndchCancelledReason = ? WHERE ndchCancelledDate IS NULL AND ndchID = ?", _
                dtpCancelDate.Value.Date, Trim(txtCancelRemarks.Text), wl_NDCHeaderID) = 0 Then
                MsgBox("The DC is already cancelled.", MsgBoxStyle.Exclamation, "ORGANiZER")
            Else
                For Each ldr_Row In odt_NDCDetails.Rows
                    If ldr_Row("ndcdID") <> 0 Then
                        OAccessTrans.UpdateStatement("UPDATE poDetailNonStock SET npodQtyDelivered = npodQtyDelivered - ? WHERE npodID = ? AND npohID = ?", _
                            CLng(ldr_Row("Qty")), ldr_Row("npodID"), wl_NPOID)
                    End If
                Next
            End If
            OAccessTrans.CommitTransaction()
        Catch ex As Exception
            OAccessTrans.RollbackTransaction()
            Throw
        Finally
            ldr_Row = Nothing
        End Try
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

    Private Sub frmCancelNSDC_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Not wb_Saved Then txtCancelRemarks.Clear()
    End Sub
End Class
End Namespace
