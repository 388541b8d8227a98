Namespace Organizer
''' <summary>
''' Cancels the Non-Stock bill in BillHeaderID: the bill gets a date and a reason, its amount comes
''' off the billed total of CustomerID, and its lines of DC DCHeaderID are free to be billed again.
''' When the dialog closes without saving, the reason is emptied, so the caller sees no
''' cancellation.
''' </summary>
Public Class frmCancelNSBill
    Implements ITransaction
    ''' <summary>
    ''' Key of the BillHeaderNonStock row (nbihID) that wp_Edit marks cancelled and whose amount and
    ''' detail ids it reads.
    ''' </summary>
    Private wl_BillHeaderID As Long
    Private wl_DCHeaderID As Long
    ''' <summary>
    ''' Customer whose cusBilledAmount is lowered by the bill's nbihAmountBilled.
    ''' </summary>
    Private wl_CustomerID As Long
    ''' <summary>
    ''' Set only after wp_Edit returns without an error; FormClosing reads it to decide whether the
    ''' reason stays for the caller.
    ''' </summary>
    Private wb_Saved As Boolean
    Private OAccessTrans As New clsDataStore.Access.Transaction

    Public Property BillHeaderID() As Long
        Get
            Return wl_BillHeaderID
        End Get
        Set(ByVal Value As Long)
            wl_BillHeaderID = Value
        End Set
    End Property

    Public Property DCHeaderID() As Long
        Get
            Return wl_DCHeaderID
        End Get
        Set(ByVal Value As Long)
            wl_DCHeaderID = Value
        End Set
    End Property

    Public Property CustomerID() As Long
        Get
            Return wl_CustomerID
        End Get
        Set(ByVal Value As Long)
            wl_CustomerID = Value
        End Set
    End Property

    Private Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
        wf_Isvalid = Trim(txtCancelRemarks.Text) <> ""
        If wf_Isvalid Then
            epCancelNSBill.SetError(txtCancelRemarks, "")
        Else
            epCancelNSBill.SetError(txtCancelRemarks, "Please enter the reason for cancellation")
            txtCancelRemarks.Focus()
        End If
    End Function

    ''' <summary>
    ''' Only a bill not cancelled yet is changed, so its amount comes off the customer once.
    ''' </summary>
    Private Sub wp_Edit() Implements ITransaction.wp_Edit
        Dim ld_Billed As Double
        Dim ls_Sql As String
        Try
            OAccessTrans.BeginTransaction()
            ' The IS NULL condition makes the statement change no row when the bill already has a
            ' cancel date, and that zero count is what keeps the customer's total from being
            ' lowered twice.
            ls_Sql = "UPDATE BillHeaderNonStock SET nbihCancelledDate = ?, nbihCancelledReason = ? WHERE nbihCancelledDate IS NULL AND nbihID = ?"
            ' Zero rows also result when no bill has this id; either way nothing else is written,
            ' the transaction is still committed and the method returns normally.
            If OAccessTrans.UpdateStatement(ls_Sql, dtpCancelDate.Value.Date, Trim(txtCancelRemarks.Text), wl_BillHeaderID) = 0 Then
                MsgBox("The Bill is already cancelled.", MsgBoxStyle.Exclamation, "ORGANiZER")
            Else
                ' Read after the header update, which leaves nbihAmountBilled as it was; for
                ' example a billed total of 1200.50 and a bill of 300.25 give 900.25, rounded to
                ' two places before it is stored.
                ld_Billed = OAccessTrans.GetSingleValue("SELECT cusBilledAmount FROM Customer WHERE cusID = ?", wl_CustomerID) - _
                            OAccessTrans.GetSingleValue("SELECT nbihAmountBilled FROM BillHeaderNonStock WHERE nbihID = ?", wl_BillHeaderID)
                OAccessTrans.UpdateStatement("UPDATE Customer SET cusBilledAmount = ? WHERE cusID = ?", Math.Round(ld_Billed, 2), wl_CustomerID)
                ' Only lines of this DC that point at one of this bill's detail rows are reset, so
                ' lines of the same DC billed on another bill keep their link and billed quantity.
                OAccessTrans.UpdateStatement("UPDATE dcDetailNonStock SET nBidID = 0, ndcdBilledQty = 0 WHERE ndchID = ?" & _
                    " AND nBidID IN (SELECT nbidID FROM BillDetailsNonStock WHERE nbihID = ?)", wl_DCHeaderID, wl_BillHeaderID)
            End If
            OAccessTrans.CommitTransaction()
        Catch ex As Exception
            OAccessTrans.RollbackTransaction()
            ' Rethrown after the rollback so tsbSave_Click skips setting wb_Saved and closing; it
            ' shows the message and the form stays open.
            Throw
        Finally
            ls_Sql = Nothing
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

    Private Sub frmCancelNSBill_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Runs on every close, whether from tsbClose, tsbSave or the window's own close box, so
        ' each path without a saved cancellation leaves the caller empty remarks.
        If Not wb_Saved Then txtCancelRemarks.Clear()
    End Sub
End Class
End Namespace
