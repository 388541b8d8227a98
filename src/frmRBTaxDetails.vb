Namespace Organizer
''' <summary>
''' Tax lines of a retail bill. The caller hands over its own tables (TaxDetails, BillDetail and
''' Others); OK adds one tax line and Delete flags the selected one, and after each the bill's tax
''' and billed amount are worked out again.
''' </summary>
Public Class frmRBTaxDetails
    Implements ITransaction

    ''' <summary>
    ''' The bill's own tax table. The grid binds to it, so rows added or flagged here are the bill's
    ''' rows.
    ''' </summary>
    Private odt_Tax As DataTable
    ''' <summary>
    ''' BillDetail and Others are only read, in wp_CalTaxAmount, to total the taxable amount.
    ''' </summary>
    Private odt_BillDet As DataTable
    Private odt_Others As DataTable

    Public Property TaxDetails() As DataTable
        Get
            Return odt_Tax
        End Get
        Set(ByVal value As DataTable)
            odt_Tax = value
        End Set
    End Property

    Public Property BillDetail() As DataTable
        Get
            Return odt_BillDet
        End Get
        Set(ByVal value As DataTable)
            odt_BillDet = value
        End Set
    End Property

    Public Property Others() As DataTable
        Get
            Return odt_Others
        End Get
        Set(ByVal value As DataTable)
            odt_Others = value
        End Set
    End Property

    ''' <summary>
    ''' All three checks run, so every failing field is marked at once and focus ends on the last
    ''' one. The two amount boxes are filled by wp_CalTaxAmount and are not checked here.
    ''' </summary>
    Private Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
        Try
            wf_Isvalid = True
            If IsNothing(cboTax.SelectedValue) Then
                wf_Isvalid = False
                epTaxDetails.SetError(cboTax, "Please select a Tax")
                cboTax.Focus()
            Else
                epTaxDetails.SetError(cboTax, "")
            End If
            ' Index -1 means no item is chosen. Indexes 0 to 2 select which totals wp_CalTaxAmount
            ' adds up.
            If cboTaxableItem.SelectedIndex = -1 Then
                wf_Isvalid = False
                epTaxDetails.SetError(cboTaxableItem, "Please select the Taxable Item")
                cboTaxableItem.Focus()
            Else
                epTaxDetails.SetError(cboTaxableItem, "")
            End If
            If Not IsNumeric(Trim(txtPercentage.Text)) Then
                wf_Isvalid = False
                epTaxDetails.SetError(txtPercentage, "Please enter the Percentage in Numeric")
                txtPercentage.Focus()
            Else
                epTaxDetails.SetError(txtPercentage, "")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Function

    ''' <summary>
    ''' Copies the computed boxes as numbers, so the line keeps the taxable amount and tax shown
    ''' when OK was pressed.
    ''' </summary>
    Private Sub wp_Add() Implements ITransaction.wp_Add
        Dim ldr_Tax As DataRow = odt_Tax.NewRow
        Try
            ldr_Tax("taxID") = cboTax.SelectedValue
            ldr_Tax("taxName") = cboTax.Text
            ldr_Tax("btTaxableItem") = cboTaxableItem.Text
            ldr_Tax("btTaxableAmount") = CDbl(txtTaxableAmount.Text)
            ldr_Tax("btPercentage") = CDbl(Trim(txtPercentage.Text))
            ldr_Tax("btAmount") = CDbl(txtAmount.Text)
            ' TaxAddDeduct is read from the Tax row behind the chosen item, not from a visible
            ' control. wp_SetBillAmount uses it to add or subtract the line.
            ldr_Tax("TaxAddDeduct") = CType(cboTax.SelectedItem, DataRowView)("taxAddDeduct")
            odt_Tax.Rows.Add(ldr_Tax)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub wp_Clear() Implements ITransaction.wp_Clear

    End Sub

    Private Sub wp_Delete() Implements ITransaction.wp_Delete
        Try
            ' With no current grid row it warns and changes nothing.
            If grdTaxDetails.CurrentRow Is Nothing Then
                MsgBox("Please select a Tax to delete", MsgBoxStyle.Exclamation, "ORGANiZER")
                Exit Sub
            End If
            ' The grid is bound to odt_Tax, so DataBoundItem is a DataRowView whose Row is the
            ' table's own row. The row stays in the table with IsDeleted set to True, and
            ' wp_SetBillAmount leaves it out.
            CType(grdTaxDetails.CurrentRow.DataBoundItem, DataRowView).Row("IsDeleted") = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub wp_Edit() Implements ITransaction.wp_Edit

    End Sub

    Private Sub wp_Fill() Implements ITransaction.wp_Fill
        Dim ls_sql As String
        Try
            ls_sql = "SELECT taxID, taxName, taxPercentage, taxAddDeduct FROM Tax WHERE taxIsActive = ? ORDER BY taxName"
            cboTax.DataSource = clsDataStore.Access.FillStatement(ls_sql, True)
            cboTax.DisplayMember = "taxName"
            cboTax.ValueMember = "taxID"
            ' Starts empty so the user must pick a tax. The percentage is filled only when a pick
            ' is committed.
            If cboTax.Items.Count > 0 Then cboTax.SelectedIndex = -1

            ' The bill's table already hides lines flagged IsDeleted in its default view.
            grdTaxDetails.DataSource = odt_Tax
            ' Hides the key and flag columns. The Contains check skips any name the table lacks,
            ' since indexing a missing column would throw.
            For Each ls_Col As String In New String() {"TDStaticID", "btID", "bihID", "taxID", "TaxAddDeduct", "IsDeleted"}
                If grdTaxDetails.Columns.Contains(ls_Col) Then grdTaxDetails.Columns(ls_Col).Visible = False
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ls_sql = Nothing
        End Try
    End Sub

    Private Sub wp_Retrieve() Implements ITransaction.wp_Retrieve

    End Sub

    ''' <summary>
    ''' The taxable amount is the total of the confirmed stock lines, of the non-stock lines, or of
    ''' both, as the taxable item says; the tax is that amount times the percentage.
    ''' </summary>
    Private Sub wp_CalTaxAmount()
        Dim ld_Taxable As Double
        Dim ldr_Row As DataRow
        Try
            ' Index 0 totals stock lines, 1 non-stock lines and 2 both. With confirmed lines of
            ' 100 and 50 and others of 30, index 2 gives 180, and at 5 percent a tax of 9. Index
            ' -1 totals nothing and shows 0.
            If cboTaxableItem.SelectedIndex = 0 Or cboTaxableItem.SelectedIndex = 2 Then
                For Each ldr_Row In odt_BillDet.Rows
                    If ldr_Row("YN") = "Y" Then ld_Taxable = ld_Taxable + ldr_Row("bidAmount")
                Next
            End If
            If cboTaxableItem.SelectedIndex = 1 Or cboTaxableItem.SelectedIndex = 2 Then
                For Each ldr_Row In odt_Others.Rows
                    ld_Taxable = ld_Taxable + ldr_Row("bidoAmount")
                Next
            End If
            txtTaxableAmount.Text = Math.Round(ld_Taxable, 2)
            ' Val reads a blank percentage as 0 and a partly typed one by its leading number, so
            ' the tax updates while typing without raising an error.
            txtAmount.Text = Math.Round(ld_Taxable * Val(Trim(txtPercentage.Text)) / 100, 2)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Writes the bill's tax (taxes that deduct count negative) and its billed amount, the gross
    ''' total plus that tax.
    ''' </summary>
    Private Sub wp_SetBillAmount()
        Dim ld_Tax As Double
        Dim ldr_Row As DataRow
        Try
            For Each ldr_Row In odt_Tax.Rows
                ' Lines flagged by Delete are skipped, so after a delete the total drops that
                ' line.
                If ldr_Row("IsDeleted") = False Then
                    ' A missing flag counts as adding. For lines of 10 added and 4 deducted, the
                    ' tax is 6.
                    If IsDBNull(ldr_Row("TaxAddDeduct")) OrElse CBool(ldr_Row("TaxAddDeduct")) Then
                        ld_Tax = Math.Round(ld_Tax + ldr_Row("btAmount"), 2)
                    Else
                        ld_Tax = Math.Round(ld_Tax - ldr_Row("btAmount"), 2)
                    End If
                End If
            Next
            objfrmRBBill.txtTaxAmount.Text = ld_Tax
            ' The billed amount is the gross total shown on the bill form plus the tax, so a gross
            ' total of 200 and a tax of 6 give 206.
            objfrmRBBill.txtBilledAmount.Text = Math.Round(Val(objfrmRBBill.txtGrossTotal.Text) + ld_Tax, 2)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub frmRBTaxDetails_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Icon = My.Resources.GalbetiaLogo
            ' TaxDetails must be set before the form loads, because wp_Fill binds the grid to it
            ' at that point.
            wp_Fill()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub cboTax_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTax.SelectionChangeCommitted
        Try
            ' Fills the tax's default percentage. That raises TextChanged, which recomputes the
            ' tax, and the user can still overwrite the value.
            txtPercentage.Text = CType(cboTax.SelectedItem, DataRowView)("taxPercentage")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub cboTaxableItem_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTaxableItem.SelectedIndexChanged
        ' Changing the taxable item or the percentage recomputes both amount boxes, so they always
        ' match the current choice.
        wp_CalTaxAmount()
    End Sub

    Private Sub txtPercentage_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPercentage.TextChanged
        wp_CalTaxAmount()
    End Sub

    Private Sub tsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSave.Click
        Try
            If wf_Isvalid() Then
                ' The line is added before the totals are worked out, so the new tax counts in the
                ' bill.
                wp_Add()
                wp_SetBillAmount()
                Me.Close()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub tsbDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbDelete.Click
        Try
            wp_Delete()
            ' Runs even when wp_Delete found no row. In that case the recomputed totals come out
            ' as they were.
            wp_SetBillAmount()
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
