Namespace Organizer
''' <summary>
''' Reverse calculation of a Non-Stock bill rate: from an amount that includes tax at the given
''' percentage it works out the amount without the tax, e.g. 118 at 18% gives 100. The caller puts
''' the amount in txtAmount and reads RCAmount, which stays the amount given unless OK is pressed.
''' </summary>
Public Class frmNSBillRC
    Implements ITransaction
    Private wd_RCAmount As Double

    Public ReadOnly Property RCAmount() As Double
        Get
            Return wd_RCAmount
        End Get
    End Property

    Private Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
        wf_Isvalid = IsNumeric(Trim(txtAmount.Text)) And IsNumeric(Trim(txtPercentage.Text))
        If wf_Isvalid Then
            epNSBillRC.SetError(txtPercentage, "")
        Else
            epNSBillRC.SetError(txtPercentage, "Please enter the Amount and the Tax % in Numeric")
            txtPercentage.Focus()
        End If
    End Function

    Private Sub wp_Add() Implements ITransaction.wp_Add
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

    Private Sub frmNSBillRC_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Try
            Me.Icon = My.Resources.GalbetiaLogo
            If IsNumeric(txtAmount.Text) Then wd_RCAmount = CDbl(txtAmount.Text)
            txtPercentage.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub txtPercentage_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtPercentage.TextChanged, txtAmount.TextChanged
        If IsNumeric(Trim(txtAmount.Text)) And IsNumeric(Trim(txtPercentage.Text)) Then
            txtRCAmount.Text = Math.Round(CDbl(txtAmount.Text) * 100 / (100 + CDbl(txtPercentage.Text)), 2)
        Else
            txtRCAmount.Clear()
        End If
    End Sub

    Private Sub tsbSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsbSave.Click
        If wf_Isvalid() Then
            wd_RCAmount = CDbl(txtRCAmount.Text)
            Me.Close()
        End If
    End Sub

    Private Sub tsbClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsbClose.Click
        Me.Close()
    End Sub
End Class
End Namespace
