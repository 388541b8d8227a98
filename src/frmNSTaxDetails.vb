Namespace Organizer
''' <summary>
''' Edits the taxes of a Non-Stock bill in the table passed in through TaxDetails (keyed on
''' TDStaticID). A tax is a percentage of a taxable amount, by default the confirmed lines of
''' BillDetail; a tax the master marks as not added is deducted. On closing, the bill form shows the
''' new tax and billed totals.
''' </summary>
Public Class frmNSTaxDetails
    Implements ITransaction
    ''' <summary>
    ''' The caller's tax table. This form adds, changes and flags its rows and binds it to the grid,
    ''' so edits show there at once.
    ''' </summary>
    Private odt_NTax As DataTable
    ''' <summary>
    ''' The bill lines, read only to total the confirmed amounts.
    ''' </summary>
    Private odt_NBDet As DataTable
    ''' <summary>
    ''' 0 means the next save adds a tax. A grid click sets it to the key of the row to change or
    ''' flag.
    ''' </summary>
    Private wl_TDStaticID As Long
    ''' <summary>
    ''' True adds the tax and False deducts it. It is set from the tax master when the user picks a
    ''' tax or from the row on retrieve, and reset to True by wp_Clear.
    ''' </summary>
    Private wb_TaxAdd As Boolean = True

    Public Property TaxDetails() As DataTable
        Get
            Return odt_NTax
        End Get
        Set(ByVal Value As DataTable)
            odt_NTax = Value
        End Set
    End Property

    Public Property BillDetail() As DataTable
        Get
            Return odt_NBDet
        End Get
        Set(ByVal Value As DataTable)
            odt_NBDet = Value
        End Set
    End Property

    ''' <summary>
    ''' All three checks always run, and each sets or clears its own mark. The percentage may be any
    ''' number, including 0.
    ''' </summary>
    Private Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
        wf_Isvalid = True
        If IsNothing(cboTax.SelectedValue) Then
            wf_Isvalid = False
            epNSTaxDetails.SetError(cboTax, "Please select a Tax")
        Else
            epNSTaxDetails.SetError(cboTax, "")
        End If
        If Not IsNumeric(Trim(txtTaxableAmount.Text)) Then
            wf_Isvalid = False
            epNSTaxDetails.SetError(txtTaxableAmount, "Please enter the Taxable Amount in Numeric")
        Else
            epNSTaxDetails.SetError(txtTaxableAmount, "")
        End If
        If Not IsNumeric(Trim(txtPercentage.Text)) Then
            wf_Isvalid = False
            epNSTaxDetails.SetError(txtPercentage, "Please enter the Tax % in Numeric")
        Else
            epNSTaxDetails.SetError(txtPercentage, "")
        End If
    End Function

    Private Sub wp_Add() Implements ITransaction.wp_Add
        Dim odr_Row As DataRow = odt_NTax.NewRow
        ' wp_Add and wp_Edit both go through wp_SetRow, so new and changed rows get the same
        ' columns.
        wp_SetRow(odr_Row)
        odt_NTax.Rows.Add(odr_Row)
    End Sub

    Private Sub wp_Edit() Implements ITransaction.wp_Edit
        wp_SetRow(odt_NTax.Rows.Find(wl_TDStaticID))
    End Sub

    Private Sub wp_SetRow(ByVal Row As DataRow)
        Row("taxID") = cboTax.SelectedValue
        Row("taxName") = cboTax.Text
        Row("nbtTaxableItem") = Trim(txtTaxableItem.Text)
        ' The tax amount was already rounded when it was computed; the taxable amount is rounded
        ' here and the percentage is kept as typed. Storing the sign flag lets wp_Retrieve restore
        ' whether the tax is deducted.
        Row("nbtTaxableAmount") = Math.Round(CDbl(txtTaxableAmount.Text), 2)
        Row("nbtPercentage") = CDbl(txtPercentage.Text)
        Row("nbtAmount") = CDbl(txtTaxAmount.Text)
        Row("TaxAddDeduct") = wb_TaxAdd
    End Sub

    Private Sub wp_Clear() Implements ITransaction.wp_Clear
        wl_TDStaticID = 0
        wb_TaxAdd = True
        cboTax.SelectedIndex = -1
        txtTaxableItem.Clear()
        ' Each new tax starts from the total of the confirmed bill lines. Clearing the percentage
        ' next makes the handler set the tax amount to "0".
        txtTaxableAmount.Text = wf_GrossAmount()
        txtPercentage.Clear()
        epNSTaxDetails.SetError(cboTax, "")
        epNSTaxDetails.SetError(txtTaxableAmount, "")
        epNSTaxDetails.SetError(txtPercentage, "")
    End Sub

    Private Sub wp_Delete() Implements ITransaction.wp_Delete
    End Sub

    Private Sub wp_Fill() Implements ITransaction.wp_Fill
        cboTax.DataSource = clsDataStore.Access.FillStatement("SELECT taxID, taxName FROM Tax WHERE taxIsActive = ? ORDER BY taxName", True)
        cboTax.DisplayMember = "taxName"
        cboTax.ValueMember = "taxID"
        grdNSTaxDetails.DataSource = odt_NTax
    End Sub

    Private Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
        Dim odr_Row As DataRow = odt_NTax.Rows.Find(wl_TDStaticID)
        ' Setting SelectedValue from code does not raise SelectionChangeCommitted, so the stored
        ' percentage and sign are not replaced by the master's.
        cboTax.SelectedValue = odr_Row("taxID")
        ' The sign is set before the amounts, so the recompute their TextChanged events fire uses
        ' this row's sign. A null flag counts as added.
        wb_TaxAdd = IIf(IsDBNull(odr_Row("TaxAddDeduct")), True, odr_Row("TaxAddDeduct"))
        txtTaxableItem.Text = odr_Row("nbtTaxableItem").ToString
        txtTaxableAmount.Text = odr_Row("nbtTaxableAmount")
        txtPercentage.Text = odr_Row("nbtPercentage")
    End Sub

    ''' <summary>
    ''' The sum of the bill lines whose rate is confirmed.
    ''' </summary>
    Private Function wf_GrossAmount() As Double
        Dim odr_Row As DataRow
        For Each odr_Row In odt_NBDet.Rows
            ' Lines whose YN is anything other than "Y" are skipped. For example, lines Y 100, N
            ' 50 and Y 25.5 give 125.5.
            If odr_Row("YN") = "Y" Then wf_GrossAmount += odr_Row("nbidAmount")
        Next
        Return Math.Round(wf_GrossAmount, 2)
    End Function

    Private Sub frmNSTaxDetails_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Try
            Me.Icon = My.Resources.GalbetiaLogo
            wp_Fill()
            ' Styles come after wp_Fill because the grid has its columns only once it is bound.
            ' wp_Clear runs last so the default taxable amount comes from the bill lines.
            wp_AddTableStyles()
            wp_Clear()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub cboTax_SelectionChangeCommitted(ByVal sender As Object, ByVal e As EventArgs) Handles cboTax.SelectionChangeCommitted
        Dim ldt_Tax As DataTable
        Try
            ldt_Tax = clsDataStore.Access.FillStatement("SELECT taxPercentage, taxAddDeduct FROM Tax WHERE taxID = ?", cboTax.SelectedValue)
            If ldt_Tax.Rows.Count > 0 Then
                ' The sign is set before the percentage because setting the percentage recomputes
                ' the tax amount using it. The taxable item takes the tax name only when it is
                ' blank.
                wb_TaxAdd = IIf(IsDBNull(ldt_Tax.Rows(0)("taxAddDeduct")), True, ldt_Tax.Rows(0)("taxAddDeduct"))
                txtPercentage.Text = ldt_Tax.Rows(0)("taxPercentage").ToString
                If txtTaxableItem.Text = "" Then txtTaxableItem.Text = cboTax.Text
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Amount = taxable amount x % / 100, rounded to 2 places; negative for a deducted tax.
    ''' </summary>
    Private Sub txtPercentage_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtPercentage.TextChanged, txtTaxableAmount.TextChanged
        If IsNumeric(Trim(txtTaxableAmount.Text)) And IsNumeric(Trim(txtPercentage.Text)) Then
            ' Rounding comes before the sign: 1000 at 12.5% gives 125, or -125 for a deducted tax.
            txtTaxAmount.Text = Math.Round(CDbl(txtTaxableAmount.Text) * CDbl(txtPercentage.Text) / 100, 2) * IIf(wb_TaxAdd, 1, -1)
        Else
            txtTaxAmount.Text = "0"
        End If
    End Sub

    Private Sub tsbNew_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsbNew.Click
        wp_Clear()
        grdNSTaxDetails.ClearSelection()
    End Sub

    Private Sub tsbSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsbSave.Click
        Try
            If wf_Isvalid() Then
                If wl_TDStaticID = 0 Then
                    wp_Add()
                Else
                    wp_Edit()
                End If
                ' Unlike the PO line form, this form stays open after a save and is cleared for
                ' the next tax.
                wp_Clear()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub tsbDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsbDelete.Click
        Try
            If wl_TDStaticID = 0 Then
                MsgBox("Please select a record to delete", MsgBoxStyle.Exclamation, "ORGANiZER")
                Exit Sub
            End If
            ' The row is only flagged, not removed, so it stays in the table and the grid; the
            ' closing total skips it.
            odt_NTax.Rows.Find(wl_TDStaticID)("IsDeleted") = True
            wp_Clear()
            grdNSTaxDetails.ClearSelection()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub tsbClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsbClose.Click
        Me.Close()
    End Sub

    Private Sub grdNSTaxDetails_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles grdNSTaxDetails.CellClick
        Try
            If grdNSTaxDetails.RowCount > 0 Then
                wp_Clear()
                ' wp_Clear runs first because it resets the key to 0. The key is then read from
                ' the TDStaticID column of the clicked row.
                wl_TDStaticID = grdNSTaxDetails.Item("TDStaticID", grdNSTaxDetails.CurrentRow.Index).Value
                wp_Retrieve()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' The bill form shows the taxes not flagged deleted and the billed amount with them.
    ''' </summary>
    Private Sub frmNSTaxDetails_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        Dim odr_Row As DataRow
        Dim ld_Tax As Double
        Try
            For Each odr_Row In odt_NTax.Rows
                ' For example, a gross of 1000 with taxes of 125 and -20 gives a tax of 105 and a
                ' billed amount of 1105. With no taxes, the billed amount equals the gross.
                If odr_Row("IsDeleted") = False Then ld_Tax += odr_Row("nbtAmount")
            Next
            ld_Tax = Math.Round(ld_Tax, 2)
            ObjectForm.objfrmNSBill.txtTaxAmount.Text = ld_Tax
            ObjectForm.objfrmNSBill.txtBilledAmount.Text = Math.Round(wf_GrossAmount() + ld_Tax, 2)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Columns by position: TDStaticID, nbtId, nbihId, taxID, taxName, nbtTaxableItem,
    ''' nbtTaxableAmount, nbtPercentage, nbtAmount, TaxAddDeduct, IsDeleted.
    ''' </summary>
    Private Sub wp_AddTableStyles()
        Dim li_Col As Integer
        Dim ls_Header() As String = {"", "", "", "", "Tax", "Taxable Item", "Taxable Amount", "Tax %", "Amount", "", ""}
        With grdNSTaxDetails
            ' The bound table must have at least 11 columns. A blank header hides its column,
            ' leaving Tax, Taxable Item, Taxable Amount, Tax % and Amount shown, all read-only.
            For li_Col = 0 To 10
                .Columns(li_Col).Visible = ls_Header(li_Col) <> ""
                .Columns(li_Col).HeaderText = ls_Header(li_Col)
                .Columns(li_Col).ReadOnly = True
            Next
        End With
    End Sub
End Class
End Namespace
