Namespace Organizer
''' <summary>
''' Cancels an order with a date and a reason. The caller sets OrderID and ParentCompanyID; when
''' ParentCompanyID is not 0 the order's billed amount is taken off that company's billed amount,
''' which the Stock Maintenance order added when it was saved. The caller reads
''' txtCancelRemarks afterwards: it is empty unless the cancellation was saved.
''' </summary>
Public Class frmCancelSMOrder
    Implements ITransaction

    ''' <summary>
    ''' Order whose cancellation is saved. Both UPDATE statements in wp_Edit use it in their WHERE
    ''' clause, so it must be set through OrderID before Save is pressed.
    ''' </summary>
    Dim wl_OrhID As Long
    ''' <summary>
    ''' A value of 0 skips the ParentCompany update altogether. Any other value names the company
    ''' row whose billed amount wp_Edit lowers.
    ''' </summary>
    Dim wl_PcoID As Long
    ''' <summary>
    ''' One transaction object is held for the life of the form. wp_Edit begins, commits or rolls
    ''' back on it, so both UPDATE statements succeed or fail together.
    ''' </summary>
    Dim OAccessTrans As New clsDataStore.Access.Transaction

    Public Property OrderID() As Long
        Get
            Return wl_OrhID
        End Get
        Set(ByVal value As Long)
            wl_OrhID = value
        End Set
    End Property

    Public Property ParentCompanyID() As Long
        Get
            Return wl_PcoID
        End Get
        Set(ByVal value As Long)
            wl_PcoID = value
        End Set
    End Property

    ''' <summary>
    ''' Trim makes a reason of only spaces count as empty. If an exception is caught, no Return is
    ''' reached, so the function yields False, the Boolean default, and Save does nothing.
    ''' </summary>
    Private Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
        Try
            If Trim(txtCancelRemarks.Text) = "" Then
                epCancelSMOrder.SetError(txtCancelRemarks, "Please enter the reason for cancelling the Order")
                txtCancelRemarks.Focus()
                Return False
            End If
            epCancelSMOrder.SetError(txtCancelRemarks, "")
            Return True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Function

    ''' <summary>
    ''' wp_Add, wp_Clear, wp_Delete, wp_Fill and wp_Retrieve are empty and exist only to satisfy
    ''' ITransaction. The cancellation itself goes through wp_Edit alone.
    ''' </summary>
    Private Sub wp_Add() Implements ITransaction.wp_Add
    End Sub

    Private Sub wp_Clear() Implements ITransaction.wp_Clear
    End Sub

    Private Sub wp_Delete() Implements ITransaction.wp_Delete
    End Sub

    ''' <summary>
    ''' The parent company is adjusted first, inside the same transaction as the cancel mark. The
    ''' subquery reads this order's own billed amount. Example: a company at 10000 with an order
    ''' billed at 2500 is left at 7500.
    ''' </summary>
    Private Sub wp_Edit() Implements ITransaction.wp_Edit
        Dim ls_SQL As String
        Try
            OAccessTrans.BeginTransaction()
            If wl_PcoID <> 0 Then
                ls_SQL = "UPDATE ParentCompany SET pcoBilledAmount = pcoBilledAmount - " & _
                         "(SELECT orhAmountBilled FROM OrderHeader WHERE orhID = ?) WHERE pcoID = ?"
                OAccessTrans.UpdateStatement(ls_SQL, wl_OrhID, wl_PcoID)
            End If
            ' The ? markers are filled in order: the date part of the picker with its time
            ' dropped, the trimmed reason, then the order ID.
            ls_SQL = "UPDATE OrderHeader SET orhCancelledDate = ?, orhCancelledReason = ? WHERE orhID = ?"
            OAccessTrans.UpdateStatement(ls_SQL, dtpCancelDate.Value.Date, Trim(txtCancelRemarks.Text), wl_OrhID)
            OAccessTrans.CommitTransaction()
            MsgBox("Order is Cancelled", MsgBoxStyle.Information, "ORGANiZER")
        Catch ex As Exception
            ' The rollback also undoes the company subtraction. Clearing the reason tells the
            ' caller, which reads txtCancelRemarks, that nothing was cancelled.
            OAccessTrans.RollbackTransaction()
            txtCancelRemarks.Clear()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ls_SQL = Nothing
        End Try
    End Sub

    Private Sub wp_Fill() Implements ITransaction.wp_Fill
    End Sub

    Private Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
    End Sub

    Private Sub frmCancelSMOrder_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Icon = My.Resources.GalbetiaLogo
            ' For any license type other than 4 or 0, the cancel date cannot be later than the
            ' license expiry date.
            If lg_LicenseType <> 4 And lg_LicenseType <> 0 Then
                dtpCancelDate.MaxDate = og_License.ExpiryDate
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub tsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSave.Click
        Try
            ' wp_Edit catches its own errors, so the form closes after a Yes whether or not the
            ' save worked. The state of txtCancelRemarks is what tells the caller the outcome.
            If wf_Isvalid() Then
                If MessageBox.Show("Are you sure you want to Cancel this Order ?", "About to Cancel", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    wp_Edit()
                    Me.Close()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Closing without saving empties the reason, so the caller shows no cancellation.
    ''' </summary>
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
