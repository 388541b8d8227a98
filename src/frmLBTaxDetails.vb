Namespace Organizer
''' <summary>
''' The taxes of a Local Billing bill. The caller hands over its tax, product and non-stock line
''' tables; each tax added here is worked out on the confirmed products, the non-stock lines or
''' both, and the bill's tax and billed amounts are set again after every change.
''' </summary>
Public Class frmLBTaxDetails
    Implements ITransaction

    ''' <summary>
    ''' The caller's tax table: wp_Fill binds the grid to it, wp_Add appends rows to it, wp_Delete
    ''' flags its rows, and wp_SetBillTotals sums it. The caller reads it back through TaxDetails,
    ''' so rows added here reach the bill.
    ''' </summary>
    Private odt_Tax As DataTable
    ''' <summary>
    ''' The caller's product lines. Only rows with YN "Y" count toward a taxable amount. Nothing
    ''' here changes them.
    ''' </summary>
    Private odt_BillDet As DataTable
    ''' <summary>
    ''' The caller's non-stock lines. Every row's bidoAmount counts toward a taxable amount.
    ''' </summary>
    Private odt_Others As DataTable

    ' The items a tax can be worked out on, in the order of cboTaxableItem.
    Private ReadOnly ws_TaxableItems() As String = {"Products", "Non-Stock Products", "Products and Non-Stock Products"}

    ''' <summary>
    ''' Set all three tables before the form loads or before any tax is chosen. wp_Fill binds the
    ''' grid to odt_Tax, and every calculation loops over odt_BillDet and odt_Others without a null
    ''' check.
    ''' </summary>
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

#Region " Interface "

    ''' <summary>
    ''' Checks both combos on every call, so both error marks can show at once. If both are missing,
    ''' focus ends on cboTaxableItem because it is checked last.
    ''' </summary>
    Private Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
        wf_Isvalid = True
        If IsNothing(cboTax.SelectedValue) Then
            wf_Isvalid = False
            epTax.SetError(cboTax, "Please select a Tax")
            cboTax.Focus()
        Else
            epTax.SetError(cboTax, "")
        End If
        If cboTaxableItem.SelectedIndex < 0 Then
            wf_Isvalid = False
            epTax.SetError(cboTaxableItem, "Please select the Taxable Item")
            cboTaxableItem.Focus()
        Else
            epTax.SetError(cboTaxableItem, "")
        End If
    End Function

    Private Sub wp_Add() Implements ITransaction.wp_Add
        ' The row takes the amounts shown in the text boxes as they are, with no recalculation. If
        ' a box is empty or not numeric, CDbl throws, the message is shown, and no row is added.
        Dim odr_Tax As DataRow = odt_Tax.NewRow
        Try
            odr_Tax("taxID") = cboTax.SelectedValue
            odr_Tax("taxName") = cboTax.Text
            odr_Tax("btTaxableItem") = cboTaxableItem.Text
            odr_Tax("btTaxableAmount") = CDbl(txtTaxableAmount.Text)
            odr_Tax("btPercentage") = CDbl(txtPercentage.Text)
            odr_Tax("btAmount") = CDbl(txtTaxAmount.Text)
            ' Copies the add/deduct flag from the chosen tax's own row, so wp_SetBillTotals knows
            ' whether to add or subtract this amount.
            odr_Tax("TaxAddDeduct") = CType(cboTax.SelectedItem, DataRowView)("taxAddDeduct")
            odt_Tax.Rows.Add(odr_Tax)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            odr_Tax = Nothing
        End Try
    End Sub

    Private Sub wp_Clear() Implements ITransaction.wp_Clear
        ' Clears the tax selection only when the combo has items. Otherwise both combos and all
        ' three amount boxes are reset for the next entry.
        If cboTax.Items.Count > 0 Then cboTax.SelectedIndex = -1
        cboTaxableItem.SelectedIndex = -1
        txtTaxableAmount.Clear()
        txtPercentage.Clear()
        txtTaxAmount.Clear()
    End Sub

    Private Sub wp_Delete() Implements ITransaction.wp_Delete
        Try
            ' With an empty grid there is no current row to flag, so the method stops here.
            If grdTax.RowCount = 0 Then
                MsgBox("Please select a record to delete", MsgBoxStyle.Exclamation, "ORGANiZER")
                Exit Sub
            End If
            ' The row is only flagged; the bill deletes saved tax rows when it is saved.
            CType(grdTax.CurrentRow.DataBoundItem, DataRowView).Row("IsDeleted") = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub wp_Edit() Implements ITransaction.wp_Edit

    End Sub

    Private Sub wp_Fill() Implements ITransaction.wp_Fill
        Dim ls_SQL As String
        Try
            ' The one parameter is bound to True, so only active taxes are listed, sorted by name
            ' for the combo.
            ls_SQL = "SELECT taxID, taxName, taxPercentage, taxAmount, taxAddDeduct FROM Tax WHERE taxIsActive = ? ORDER BY taxName"
            cboTax.DataSource = clsDataStore.Access.FillStatement(ls_SQL, True)
            cboTax.DisplayMember = "taxName"
            cboTax.ValueMember = "taxID"
            ' The items are added in ws_TaxableItems order, so SelectedIndex 0, 1 and 2 match the
            ' Item codes that wf_TaxableAmount expects.
            cboTaxableItem.Items.AddRange(ws_TaxableItems)
            wp_Clear()
            ' The column indexes follow the column order of the caller's tax table. Columns 0–3, 9
            ' and 10 are hidden, and 4–8 get headers. If the table's column order changes, the
            ' headers land on the wrong data.
            grdTax.DataSource = odt_Tax
            With grdTax
                .Columns(0).Visible = False
                .Columns(1).Visible = False
                .Columns(2).Visible = False
                .Columns(3).Visible = False
                .Columns(4).HeaderText = "Tax"
                .Columns(5).HeaderText = "Taxable Item"
                .Columns(6).HeaderText = "Taxable Amount"
                .Columns(7).HeaderText = "Tax %"
                .Columns(8).HeaderText = "Tax Amount"
                .Columns(9).Visible = False
                .Columns(10).Visible = False
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ls_SQL = Nothing
        End Try
    End Sub

    Private Sub wp_Retrieve() Implements ITransaction.wp_Retrieve

    End Sub

#End Region

    ''' <summary>
    ''' The amount a tax is worked out on: the confirmed product lines (YN "Y"), the non-stock
    ''' lines, or both, by the index of cboTaxableItem.
    ''' </summary>
    Private Function wf_TaxableAmount(ByVal Item As Integer) As Double
        Dim ld_Amount As Double
        ' Item 0 counts products only, 1 counts non-stock lines only, and 2 counts both. For
        ' example, with confirmed products of 100, an unconfirmed product of 50 and non-stock
        ' lines of 30, the results are 100, 30 and 130.
        If Item <> 1 Then
            For Each odr As DataRow In odt_BillDet.Rows
                If odr("YN") = "Y" Then ld_Amount += odr("bidAmount")
            Next
        End If
        If Item <> 0 Then
            For Each odr As DataRow In odt_Others.Rows
                ld_Amount += odr("bidoAmount")
            Next
        End If
        ' The sum is rounded to 2 places so it matches the amounts shown on the bill.
        Return Math.Round(ld_Amount, 2)
    End Function

    ''' <summary>
    ''' Sets the bill's tax amount (taxes that add less those that deduct) and its billed amount
    ''' (gross plus that tax).
    ''' </summary>
    Private Sub wp_SetBillTotals()
        Dim ld_Tax As Double
        ' Rows flagged IsDeleted are skipped, so a deleted tax stops counting even though its row
        ' stays in the table.
        For Each odr As DataRow In odt_Tax.Rows
            If odr("IsDeleted") = False Then
                ' A null flag counts as adding. For example, an 18 tax that adds and a 5 tax that
                ' deducts give a bill tax of 13.
                If IsDBNull(odr("TaxAddDeduct")) OrElse odr("TaxAddDeduct") = True Then
                    ld_Tax += odr("btAmount")
                Else
                    ld_Tax -= odr("btAmount")
                End If
            End If
        Next
        objfrmLBBill.txtTaxAmount.Text = Math.Round(ld_Tax, 2)
        ' The billed amount always uses item code 2 (all confirmed products plus non-stock lines),
        ' whatever item each tax was worked out on. For example, 130 gross plus 13 tax gives 143.
        objfrmLBBill.txtBilledAmount.Text = Math.Round(wf_TaxableAmount(2) + ld_Tax, 2)
    End Sub

    Private Sub frmLBTaxDetails_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            wp_Fill()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Works out the tax for the chosen tax and item: a percentage of the taxable amount, or the
    ''' tax's fixed amount where it has no percentage.
    ''' </summary>
    Private Sub cboTax_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTax.SelectionChangeCommitted, cboTaxableItem.SelectionChangeCommitted
        Dim odr_Tax As DataRowView
        Try
            ' This handler serves both combos, so it waits until a tax and a taxable item are both
            ' chosen.
            If IsNothing(cboTax.SelectedValue) Or cboTaxableItem.SelectedIndex < 0 Then Exit Sub
            odr_Tax = cboTax.SelectedItem
            txtTaxableAmount.Text = wf_TaxableAmount(cboTaxableItem.SelectedIndex)
            txtPercentage.Text = odr_Tax("taxPercentage")
            ' A percentage of 0 means the tax's fixed amount is used. Otherwise, for example, 130
            ' × 18 / 100 = 23.4, rounded to 2 places.
            If odr_Tax("taxPercentage") = 0 Then
                txtTaxAmount.Text = odr_Tax("taxAmount")
            Else
                txtTaxAmount.Text = Math.Round(CDbl(txtTaxableAmount.Text) * odr_Tax("taxPercentage") / 100, 2)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub tsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSave.Click
        Try
            ' The order matters: the row is added first, then the totals are summed from the table
            ' including that new row, then the entry is cleared.
            If wf_Isvalid() Then
                wp_Add()
                wp_SetBillTotals()
                wp_Clear()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub tsbDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbDelete.Click
        Try
            wp_Delete()
            ' The totals are recomputed after the flag is set, so the bill's tax and billed
            ' amounts drop the deleted tax at once.
            wp_SetBillTotals()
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
