Namespace Organizer
''' <summary>
''' Works a tax-inclusive amount back to the amount before tax: with 12.5 %, 1125 gives 1000. The
''' caller fills txtAmount and reads RCAmount after the dialog closes; closing without OK leaves
''' RCAmount at the amount given.
''' </summary>
Public Class frmReverseCalculation
    Implements ITransaction

    ''' <summary>
    ''' This is set on load to the amount given and replaced only when a valid OK is pressed.
    ''' </summary>
    Private wd_RCAmount As Double

    Public Property RCAmount() As Double
        Get
            Return wd_RCAmount
        End Get
        Set(ByVal value As Double)
            wd_RCAmount = value
        End Set
    End Property

#Region " Interface "

    Private Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
        ' Only the percentage is checked. The result box is computed from it, so the result is
        ' numeric whenever the percentage is.
        If Not IsNumeric(Trim(txtPercentage.Text)) Then
            epRC.SetError(txtPercentage, "Please enter the Tax percentage in Numeric")
            txtPercentage.Focus()
            Return False
        End If
        epRC.SetError(txtPercentage, "")
        Return True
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
        Dim ls_SQL As String
        Try
            ls_SQL = "SELECT taxID, taxName, taxPercentage FROM Tax WHERE taxIsActive = ? ORDER BY taxName"
            cboTax.DataSource = clsDataStore.Access.FillStatement(ls_SQL, True)
            cboTax.DisplayMember = "taxName"
            cboTax.ValueMember = "taxID"
            ' An index of -1 leaves no tax preselected, so the percentage stays empty until a tax
            ' is picked or a value is typed.
            If cboTax.Items.Count > 0 Then cboTax.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ls_SQL = Nothing
        End Try
    End Sub

    Private Sub wp_Retrieve() Implements ITransaction.wp_Retrieve

    End Sub

#End Region

    Private Sub frmReverseCalculation_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            txtAmount.ReadOnly = True
            ' The caller must fill txtAmount before the form loads; the box is read-only here. Val
            ' reads non-numeric text as 0, or as its leading digits.
            wd_RCAmount = Val(txtAmount.Text)
            wp_Fill()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub cboTax_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTax.SelectionChangeCommitted
        Try
            ' Copying the tax's percentage into the box raises TextChanged, which recomputes the
            ' result.
            txtPercentage.Text = CType(cboTax.SelectedItem, DataRowView)("taxPercentage")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub txtPercentage_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPercentage.TextChanged
        If IsNumeric(Trim(txtPercentage.Text)) Then
            ' The result is amount × 100 / (100 + percentage), rounded to 2 places: 1000 at 5 %
            ' gives 952.38. A non-numeric percentage blanks the result.
            txtRCAmount.Text = Math.Round(Val(txtAmount.Text) * 100 / (100 + CDbl(txtPercentage.Text)), 2)
        Else
            txtRCAmount.Text = ""
        End If
    End Sub

    Private Sub tsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSave.Click
        Try
            If wf_Isvalid() Then
                ' This takes the rounded figure shown in the box, so RCAmount gets the 2-decimal
                ' value.
                wd_RCAmount = CDbl(txtRCAmount.Text)
                Me.Close()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub tsbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClose.Click
        Try
            ' Closing here leaves wd_RCAmount at the amount read on load.
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

End Class
End Namespace
