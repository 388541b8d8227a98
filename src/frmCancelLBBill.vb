Namespace Organizer
''' <summary>
''' Cancels a Local Billing bill: its challan lines become billable again, the customer's billed
''' total loses the bill's amount, and the cancel date and reason are stored on BillHeader. The
''' caller sets BillHeaderID, DCHeaderID and CustomerID and, after the dialog closes, reads
''' txtCancelRemarks: it is empty unless the bill was cancelled.
''' </summary>
Public Class frmCancelLBBill
    Implements ITransaction

    ''' <summary>
    ''' The caller sets these three IDs before the dialog is shown; every statement in wp_Edit is
    ''' keyed on them.
    ''' </summary>
    Private wl_BillHeaderID As Long
    Private wl_DCHeaderID As Long
    Private wl_CustomerID As Long
    ''' <summary>
    ''' Every change in wp_Edit goes through this one transaction, so a cancellation is either
    ''' applied whole or not at all.
    ''' </summary>
    Private OAccessTrans As New clsDataStore.Access.Transaction

    Public Property BillHeaderID() As Long
        Get
            Return wl_BillHeaderID
        End Get
        Set(ByVal value As Long)
            wl_BillHeaderID = value
        End Set
    End Property

    Public Property DCHeaderID() As Long
        Get
            Return wl_DCHeaderID
        End Get
        Set(ByVal value As Long)
            wl_DCHeaderID = value
        End Set
    End Property

    Public Property CustomerID() As Long
        Get
            Return wl_CustomerID
        End Get
        Set(ByVal value As Long)
            wl_CustomerID = value
        End Set
    End Property

#Region " Interface "

    Private Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
        ' A reason made only of spaces counts as no reason.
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
        Dim ld_Billed As Double, ld_CusBilled As Double
        Try
            OAccessTrans.BeginTransaction()
            ' This is the subquery text for the two updates below: the detail IDs of this bill.
            ls_SQL = "SELECT bidID FROM BillDetails WHERE bihID = ?"
            ' Only the challan lines of this DC that were billed on this bill get bidID 0, which
            ' makes them billable again.
            OAccessTrans.UpdateStatement("UPDATE dcDetail SET bidID = 0 WHERE dchID = ? AND bidID IN (" & ls_SQL & ")", wl_DCHeaderID, wl_BillHeaderID)
            ' Serial numbers billed on this bill are freed the same way, whatever challan they
            ' came from.
            OAccessTrans.UpdateStatement("UPDATE SerialNo SET bidID = 0 WHERE bidID IN (" & ls_SQL & ")", wl_BillHeaderID)

            ' Both amounts are read inside the transaction before the customer total changes;
            ' rounding to two places keeps, for example, 1500.75 minus 500.25 at 1000.5 without a
            ' floating remainder.
            ld_Billed = OAccessTrans.GetSingleValue("SELECT bihAmountBilled FROM BillHeader WHERE bihID = ?", wl_BillHeaderID)
            ld_CusBilled = OAccessTrans.GetSingleValue("SELECT cusBilledAmount FROM Customer WHERE cusID = ?", wl_CustomerID)
            OAccessTrans.UpdateStatement("UPDATE Customer SET cusBilledAmount = ? WHERE cusID = ?", Math.Round(ld_CusBilled - ld_Billed, 2), wl_CustomerID)

            ' The bill row is kept and marked cancelled, not deleted.
            ls_SQL = "UPDATE BillHeader SET bihCancelledDate = ?, bihCancelledReason = ? WHERE bihID = ?"
            OAccessTrans.UpdateStatement(ls_SQL, dtpCancelDate.Value.Date, Trim(txtCancelRemarks.Text), wl_BillHeaderID)
            OAccessTrans.CommitTransaction()
        Catch ex As Exception
            ' Any failure undoes every step above and is rethrown, so tsbSave_Click clears the
            ' remarks, shows the message and leaves the dialog open.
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
                If MessageBox.Show("Are you sure you want to Cancel this Bill ?", "About to Cancel", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    wp_Edit()
                    Me.Close()
                End If
            End If
        Catch ex As Exception
            ' Clearing the remarks here stops the caller from reading a reason for a bill that was
            ' not cancelled.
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
