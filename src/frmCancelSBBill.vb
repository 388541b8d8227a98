Namespace Organizer
''' <summary>
''' Cancels a service bill: the date and reason go on BillHeaderService and the bill's amount comes
''' off the customer's billed total. The caller reads txtCancelRemarks after the dialog closes; it
''' is left filled only when the cancellation was saved.
''' </summary>
Public Class frmCancelSBBill
    Implements ITransaction

    ''' <summary>
    ''' Key of the BillHeaderService row (bhsID) that is marked cancelled and whose bhsAmountBilled
    ''' is read.
    ''' </summary>
    Private wl_BhsID As Long
    ''' <summary>
    ''' Customer whose cusBilledAmount is lowered by the bill's amount.
    ''' </summary>
    Private wl_CusID As Long
    ''' <summary>
    ''' Becomes True only after the commit succeeds; FormClosing relies on it to keep or clear the
    ''' remarks.
    ''' </summary>
    Private wb_Saved As Boolean
    Private OAccessTrans As New clsDataStore.Access.Transaction

    Public Property BillHeaderID() As Long
        Get
            Return wl_BhsID
        End Get
        Set(ByVal value As Long)
            wl_BhsID = value
        End Set
    End Property

    Public Property CustomerID() As Long
        Get
            Return wl_CusID
        End Get
        Set(ByVal value As Long)
            wl_CusID = value
        End Set
    End Property

#Region "ITransaction Members"

    Private Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
        wf_Isvalid = True
        If Trim(txtCancelRemarks.Text) = "" Then
            wf_Isvalid = False
            epCancelSBBill.SetError(txtCancelRemarks, "Please enter the Reason for cancellation")
            txtCancelRemarks.Focus()
        Else
            epCancelSBBill.SetError(txtCancelRemarks, "")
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
        Dim ld_Billed As Double
        Try
            OAccessTrans.BeginTransaction()
            ls_Sql = "UPDATE BillHeaderService SET bhsCancelledDate = ?, bhsCancelledReason = ? WHERE bhsID = ?"
            OAccessTrans.UpdateStatement(ls_Sql, dtpCancelDate.Value.Date, Trim(txtCancelRemarks.Text), wl_BhsID)
            ' Both reads go through Val on a string, so a missing or DBNull value counts as 0; for
            ' example a billed total of 800 and a bill of 150.75 give 649.25, rounded to two
            ' places before it is written.
            ld_Billed = Val(OAccessTrans.GetSingleValue("SELECT cusBilledAmount FROM Customer WHERE cusID = ?", wl_CusID) & "") - _
                        Val(OAccessTrans.GetSingleValue("SELECT bhsAmountBilled FROM BillHeaderService WHERE bhsID = ?", wl_BhsID) & "")
            OAccessTrans.UpdateStatement("UPDATE Customer SET cusBilledAmount = ? WHERE cusID = ?", Math.Round(ld_Billed, 2), wl_CusID)
            OAccessTrans.CommitTransaction()
            ' Set after CommitTransaction so a failure at any step, the commit included, leaves it
            ' False.
            wb_Saved = True
        Catch ex As Exception
            ' The error is shown here and not rethrown, so tsbSave_Click still closes the form and
            ' FormClosing empties the remarks because wb_Saved is False.
            OAccessTrans.RollbackTransaction()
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

    Private Sub frmCancelSBBill_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Icon = My.Resources.GalbetiaLogo
            ' Starts the picker at today's date each time the form loads.
            dtpCancelDate.Value = Today
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub tsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSave.Click
        Try
            If wf_Isvalid() = True Then
                If MessageBox.Show("Are you sure you want to Cancel this Bill ?", "About to Cancel", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    wp_Edit()
                    ' Close raises FormClosing, which reads wb_Saved to decide whether the remarks
                    ' stay.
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

    Private Sub frmCancelSBBill_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Runs for every way of closing, the close box included, so the caller sees remarks only
        ' after a committed cancellation.
        If wb_Saved = False Then txtCancelRemarks.Clear()
    End Sub

End Class
End Namespace
