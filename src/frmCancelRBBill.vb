Namespace Organizer
''' <summary>
''' Cancels a retail bill. The caller sets BillHeaderID, DCHeaderID and CustomerID before showing
''' it, and reads txtCancelRemarks afterwards: the remarks stay filled only when the bill was
''' cancelled.
''' </summary>
Public Class frmCancelRBBill
    Implements ITransaction

    ''' <summary>
    ''' Key of the BillHeader row (bihID); wp_Add uses it to mark the bill, read its amount and find
    ''' its BillDetails rows.
    ''' </summary>
    Private wl_BihID As Long
    ''' <summary>
    ''' DC whose dcDetail lines are unlinked from the bill in wp_Add.
    ''' </summary>
    Private wl_DchID As Long
    Private wl_CusID As Long
    ''' <summary>
    ''' One transaction object for the form; wp_Add begins, commits or rolls back on it, so every
    ''' statement there is part of the same unit of work.
    ''' </summary>
    Dim OAccessTrans As New clsDataStore.Access.Transaction

    Public Property BillHeaderID() As Long
        Get
            Return wl_BihID
        End Get
        Set(ByVal value As Long)
            wl_BihID = value
        End Set
    End Property

    Public Property DCHeaderID() As Long
        Get
            Return wl_DchID
        End Get
        Set(ByVal value As Long)
            wl_DchID = value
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

    Private Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
        ' An error inside is shown here, and the function then returns whatever was assigned
        ' before it, False if nothing was.
        Try
            wf_Isvalid = True
            If Trim(txtCancelRemarks.Text) = "" Then
                wf_Isvalid = False
                epCancel.SetError(txtCancelRemarks, "Please enter the Reason for cancelling the Bill")
                txtCancelRemarks.Focus()
            Else
                epCancel.SetError(txtCancelRemarks, "")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Function

    ''' <summary>
    ''' Marks the bill cancelled, takes its billed amount off the customer's billed total and frees
    ''' its challan lines and units so that they can be billed again.
    ''' </summary>
    Private Sub wp_Add() Implements ITransaction.wp_Add
        Dim ls_sql As String
        Dim ld_BillAmount As Double
        Dim ld_CusAmount As Double
        Try
            OAccessTrans.BeginTransaction()
            ls_sql = "UPDATE BillHeader SET bihCancelledDate = ?, bihCancelledReason = ? WHERE bihID = ?"
            OAccessTrans.UpdateStatement(ls_sql, dtpCancelDate.Value.Date, Trim(txtCancelRemarks.Text), wl_BihID)
            ' Read after the header update, which does not touch bihAmountBilled.
            ld_BillAmount = OAccessTrans.GetSingleValue("SELECT bihAmountBilled FROM BillHeader WHERE bihID = ?", wl_BihID)
            ' Appending "" turns a missing or DBNull value into an empty string, which Val reads
            ' as 0; for example a billed total of 1200.50 and a bill of 300.25 store 900.25,
            ' rounded to two places.
            ld_CusAmount = Val(OAccessTrans.GetSingleValue("SELECT cusBilledAmount FROM Customer WHERE cusID = ?", wl_CusID) & "")
            ls_sql = "UPDATE Customer SET cusBilledAmount = ? WHERE cusID = ?"
            OAccessTrans.UpdateStatement(ls_sql, Math.Round(ld_CusAmount - ld_BillAmount, 2), wl_CusID)
            ' Lines of this DC whose bidID is a detail of this bill get bidID 0, which frees them
            ' for another bill; lines of other DCs keep theirs.
            ls_sql = "UPDATE dcDetail SET bidID = 0 WHERE dchID = ? AND bidID IN (SELECT bidID FROM BillDetails WHERE bihID = ?)"
            OAccessTrans.UpdateStatement(ls_sql, wl_DchID, wl_BihID)
            ' Unlike the dcDetail step, this one is not limited to the DC: every serial number
            ' tied to any detail row of this bill is freed.
            ls_sql = "UPDATE SerialNo SET bidID = 0 WHERE bidID IN (SELECT bidID FROM BillDetails WHERE bihID = ?)"
            OAccessTrans.UpdateStatement(ls_sql, wl_BihID)
            OAccessTrans.CommitTransaction()
        Catch ex As Exception
            ' The error is handled here and not rethrown, so tsbSave_Click still runs Me.Close
            ' after wp_Add returns.
            OAccessTrans.RollbackTransaction()
            ' Empty remarks tell the caller that nothing was cancelled.
            txtCancelRemarks.Clear()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub wp_Clear() Implements ITransaction.wp_Clear

    End Sub

    Private Sub wp_Delete() Implements ITransaction.wp_Delete

    End Sub

    Private Sub wp_Edit() Implements ITransaction.wp_Edit

    End Sub

    Private Sub wp_Fill() Implements ITransaction.wp_Fill

    End Sub

    Private Sub wp_Retrieve() Implements ITransaction.wp_Retrieve

    End Sub

    Private Sub frmCancelRBBill_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Icon = My.Resources.GalbetiaLogo
            ' For license types other than 4 and 0, the cancel date cannot be picked beyond
            ' og_License.ExpiryDate.
            If lg_LicenseType <> 4 And lg_LicenseType <> 0 Then dtpCancelDate.MaxDate = og_License.ExpiryDate
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub tsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSave.Click
        Try
            If wf_Isvalid() Then
                If MessageBox.Show("Are you sure you want to Cancel this Bill ?", "About to Cancel", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    ' The cancellation work lives in wp_Add here, while wp_Edit stays empty.
                    wp_Add()
                    Me.Close()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub tsbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClose.Click
        Try
            ' Cleared before closing so the caller reads empty remarks and treats the bill as not
            ' cancelled.
            txtCancelRemarks.Clear()
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub
End Class
End Namespace
