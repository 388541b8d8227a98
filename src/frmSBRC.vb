Namespace Organizer
''' <summary>
''' Reverse calculation of a service bill line: from an amount that includes a tax, the rate
''' before that tax (amount × 100 / (100 + tax %)). RCAmount holds the given amount until a tax
''' is chosen, so closing without one leaves the caller's rate as it was.
''' </summary>
Public Class frmSBRC
    Implements ITransaction

    Private wd_RCAmount As Double

    Public Property RCAmount() As Double
        Get
            Return wd_RCAmount
        End Get
        Set(ByVal value As Double)
            wd_RCAmount = value
        End Set
    End Property

#Region "ITransaction Members"

    Private Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
        wf_Isvalid = True
        If Not IsNumeric(txtAmount.Text) Then
            wf_Isvalid = False
            epSBRC.SetError(txtAmount, "Please enter the Amount in Numeric")
        Else
            epSBRC.SetError(txtAmount, "")
        End If
    End Function

    Private Sub wp_Add() Implements ITransaction.wp_Add
    End Sub

    Private Sub wp_Clear() Implements ITransaction.wp_Clear
    End Sub

    Private Sub wp_Delete() Implements ITransaction.wp_Delete
    End Sub

    Private Sub wp_Edit() Implements ITransaction.wp_Edit
        Dim ld_Percentage As Double
        Try
            If IsNothing(cboTax.SelectedValue) Then
                txtRCAmount.Text = Math.Round(Val(txtAmount.Text), 2)
            Else
                ld_Percentage = Val(clsDataStore.Access.GetSingleValue("SELECT taxPercentage FROM Tax WHERE taxID = ?", cboTax.SelectedValue) & "")
                txtRCAmount.Text = Math.Round(CDbl(txtAmount.Text) * 100 / (100 + ld_Percentage), 2)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub wp_Fill() Implements ITransaction.wp_Fill
        Try
            cboTax.DataSource = clsDataStore.Access.FillStatement("SELECT taxID, taxName FROM Tax WHERE taxIsActive = ? ORDER BY taxName", True)
            cboTax.DisplayMember = "taxName"
            cboTax.ValueMember = "taxID"
            If cboTax.Items.Count > 0 Then cboTax.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
    End Sub

#End Region

    Private Sub frmSBRC_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Icon = My.Resources.GalbetiaLogo
            wd_RCAmount = Val(txtAmount.Text)
            txtRCAmount.Text = wd_RCAmount
            wp_Fill()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub cboTax_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTax.SelectionChangeCommitted
        If wf_Isvalid() Then wp_Edit()
    End Sub

    Private Sub txtAmount_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAmount.TextChanged
        If Me.Visible AndAlso wf_Isvalid() Then wp_Edit()
    End Sub

    Private Sub tsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSave.Click
        Try
            If wf_Isvalid() = True Then
                wp_Edit()
                wd_RCAmount = Val(txtRCAmount.Text)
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

End Class
End Namespace
