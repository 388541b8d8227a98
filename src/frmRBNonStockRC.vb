Namespace Organizer
''' <summary>
''' Reverse calculation for a non-stock bill line: takes the amount that the caller puts in
''' txtAmount as tax-inclusive and works out the amount before tax. The caller reads RCAmount after
''' the dialog closes; it stays the amount given unless OK is pressed.
''' </summary>
Public Class frmRBNonStockRC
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

    Private Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
        Try
            wf_Isvalid = True
            If Not IsNumeric(Trim(txtPercentage.Text)) Then
                wf_Isvalid = False
                epRC.SetError(txtPercentage, "Please enter the Tax Percentage in Numeric")
                txtPercentage.Focus()
            Else
                epRC.SetError(txtPercentage, "")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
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
        Dim ls_sql As String
        Try
            ls_sql = "SELECT taxID, taxName, taxPercentage FROM Tax WHERE taxIsActive = ? ORDER BY taxName"
            cboTax.DataSource = clsDataStore.Access.FillStatement(ls_sql, True)
            cboTax.DisplayMember = "taxName"
            cboTax.ValueMember = "taxID"
            If cboTax.Items.Count > 0 Then cboTax.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ls_sql = Nothing
        End Try
    End Sub

    Private Sub wp_Retrieve() Implements ITransaction.wp_Retrieve

    End Sub

    Private Sub frmRBNonStockRC_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Icon = My.Resources.GalbetiaLogo
            wd_RCAmount = Val(txtAmount.Text)
            wp_Fill()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub cboTax_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTax.SelectionChangeCommitted
        Try
            txtPercentage.Text = CType(cboTax.SelectedItem, DataRowView)("taxPercentage")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub txtPercentage_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPercentage.TextChanged
        Try
            ' An amount of 1125 with 12.5% tax is 1000 before tax.
            If IsNumeric(Trim(txtPercentage.Text)) Then
                txtRCAmount.Text = Math.Round(Val(txtAmount.Text) * 100 / (100 + CDbl(Trim(txtPercentage.Text))), 2)
            Else
                txtRCAmount.Clear()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub tsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSave.Click
        Try
            If wf_Isvalid() Then
                wd_RCAmount = CDbl(txtRCAmount.Text)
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
