Namespace Organizer
''' <summary>
''' Dialog of frmCustomerPayment that records one payment against a customer's bill. The caller
''' sets CustomerID, BillID, BillType ("Local", "Retail", "Non-Stock" or "Service") and
''' BalanceAmount before ShowDialog, and reads PayID (0 when nothing was saved) afterwards.
''' A payment without a cheque number (cash) is cleared at once and raises the paid totals of the
''' customer and the bill; a cheque stays uncleared until it is cleared in Customer Payment or
''' Uncleared Payment.
''' </summary>
Public Class frmPaymentDetails
    Implements ITransaction

    Public CustomerID As Long
    Public BillID As Long
    Public BillType As String
    Public BalanceAmount As Double
    Public PayID As Long

    Dim OAccessTrans As New clsDataStore.Access.Transaction

#Region "Interfaces"

    ''' <summary>
    ''' The amount is required, above 0 and not above the bill's balance; the payment type is
    ''' required.
    ''' </summary>
    Private Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
        Try
            If Not IsNumeric(Trim(txtAmount.Text)) OrElse CDbl(Trim(txtAmount.Text)) <= 0 Then
                MsgBox("Please enter the Amount", MsgBoxStyle.Exclamation, "ORGANiZER")
                txtAmount.Focus()
                Return False
            End If
            If Math.Round(CDbl(Trim(txtAmount.Text)), 2) > Math.Round(BalanceAmount, 2) Then
                MsgBox("Amount cannot be more than the Balance Amount " & Format(BalanceAmount, "0.00"), MsgBoxStyle.Exclamation, "ORGANiZER")
                txtAmount.Focus()
                Return False
            End If
            If IsNothing(cboPaymentType.SelectedValue) Then
                MsgBox("Please select the Payment Type", MsgBoxStyle.Exclamation, "ORGANiZER")
                cboPaymentType.Focus()
                Return False
            End If
            Return True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Function

    ''' <summary>
    ''' The payment row and, for a cash payment, the customer and bill totals are written in one
    ''' transaction.
    ''' </summary>
    Private Sub wp_Add() Implements ITransaction.wp_Add
        Dim ls_SQL As String
        Dim ld_Amount As Double
        Dim lb_Cleared As Boolean
        Dim lo_ChequeDate As Object
        Try
            ld_Amount = Math.Round(CDbl(Trim(txtAmount.Text)), 2)
            lb_Cleared = (Trim(txtChequeNo.Text) = "")
            If dtpChequeDate.Checked Then
                lo_ChequeDate = dtpChequeDate.Value.Date
            Else
                lo_ChequeDate = Nothing
            End If

            OAccessTrans.BeginTransaction()
            ls_SQL = "INSERT INTO Payment (cusID, bihID, payBillType, payDate, payPaymentType_lstID, payChequeNumber, " & _
                     "payChequeDate, payBankName, payAmount, payIsCleared) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"
            PayID = OAccessTrans.InsertStatement(ls_SQL, CustomerID, BillID, wf_GetBillType(), dtpPayDate.Value.Date, _
                                                 CLng(cboPaymentType.SelectedValue), Trim(txtChequeNo.Text), lo_ChequeDate, _
                                                 Trim(txtBankName.Text), ld_Amount, lb_Cleared)

            If lb_Cleared Then
                ls_SQL = "UPDATE Customer SET cusBilledAmountPaid = cusBilledAmountPaid + ? WHERE cusID = ?"
                OAccessTrans.UpdateStatement(ls_SQL, ld_Amount, CustomerID)
                Select Case BillType
                    Case "Local", "Retail"
                        ls_SQL = "UPDATE BillHeader SET bihAmountPaid = bihAmountPaid + ? WHERE bihID = ?"
                    Case "Non-Stock"
                        ls_SQL = "UPDATE BillHeaderNonStock SET nbihAmountPaid = nbihAmountPaid + ? WHERE nbihID = ?"
                    Case "Service"
                        ls_SQL = "UPDATE BillHeaderService SET bhsAmountPaid = bhsAmountPaid + ? WHERE bhsID = ?"
                End Select
                OAccessTrans.UpdateStatement(ls_SQL, ld_Amount, BillID)
            End If
            OAccessTrans.CommitTransaction()
        Catch ex As Exception
            OAccessTrans.RollbackTransaction()
            PayID = 0
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ' A payment is only added here; frmCustomerPayment clears and deletes it.
    Private Sub wp_Edit() Implements ITransaction.wp_Edit
    End Sub
    Private Sub wp_Delete() Implements ITransaction.wp_Delete
    End Sub
    Private Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
    End Sub
    Private Sub wp_Clear() Implements ITransaction.wp_Clear
    End Sub

    ''' <summary>
    ''' Fills the payment modes (parameter type 23) and shows the balance, offered as the amount.
    ''' </summary>
    Private Sub wp_Fill() Implements ITransaction.wp_Fill
        Try
            cboPaymentType.DataSource = clsDataStore.Access.FillStatement("SELECT lstID,lstName FROM sysChild WHERE pstID = 23 AND lstIsActive = ? ORDER BY lstName", True)
            cboPaymentType.DisplayMember = "lstName"
            cboPaymentType.ValueMember = "lstID"
            cboPaymentType.SelectedIndex = -1
            txtBalance.Text = Format(BalanceAmount, "0.00")
            txtAmount.Text = Format(BalanceAmount, "0.00")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

#End Region

#Region "Form Events"

    Private Sub frmPaymentDetails_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Icon = My.Resources.GalbetiaLogo
            PayID = 0
            dtpPayDate.Value = Today
            wp_Fill()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub tsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSave.Click
        Try
            If wf_Isvalid() Then
                wp_Add()
                If PayID <> 0 Then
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

#End Region

    ''' <summary>
    ''' The Payment.payBillType code of BillType, as frmCustomerPayment.wf_GetBillType reads it.
    ''' </summary>
    Private Function wf_GetBillType() As Long
        Select Case BillType
            Case "Local"
                Return 1
            Case "Non-Stock"
                Return 2
            Case "Service"
                Return 3
            Case "Retail"
                Return 7
        End Select
    End Function

End Class
End Namespace
