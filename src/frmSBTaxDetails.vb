Namespace Organizer
''' <summary>
''' The taxes of a service bill, kept in the bill's own tax table: each tax is a percentage of a
''' taxable amount, which starts as the total of the bill's lines. Removed taxes are flagged
''' IsDeleted for the bill's save.
''' </summary>
Public Class frmSBTaxDetails
    Implements ITransaction

    ''' <summary>
    ''' The bill's own tax table, passed in by reference, so rows added or flagged here are already
    ''' in the bill when the dialog closes. wp_Delete looks the grid's TDStaticID value up with
    ''' Rows.Find, which needs the table to have a primary key.
    ''' </summary>
    Private odt_Tax As DataTable
    ''' <summary>
    ''' The bill's line table. Only wp_Clear reads it, to total the lines not flagged IsDeleted.
    ''' </summary>
    Private odt_BillDetail As DataTable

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
            Return odt_BillDetail
        End Get
        Set(ByVal value As DataTable)
            odt_BillDetail = value
        End Set
    End Property

#Region "ITransaction Members"

    ''' <summary>
    ''' Every check runs even after one fails, so all three boxes show their error at once. The tax
    ''' amount box is not checked because the TextChanged handler works it out from the other two.
    ''' </summary>
    Private Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
        wf_Isvalid = True
        If IsNothing(cboTax.SelectedValue) Then
            wf_Isvalid = False
            epSBTaxDetails.SetError(cboTax, "Please select a Tax")
        Else
            epSBTaxDetails.SetError(cboTax, "")
        End If
        If Not IsNumeric(txtTaxableAmount.Text) Then
            wf_Isvalid = False
            epSBTaxDetails.SetError(txtTaxableAmount, "Please enter the Taxable Amount in Numeric")
        Else
            epSBTaxDetails.SetError(txtTaxableAmount, "")
        End If
        If Not IsNumeric(txtPercentage.Text) Then
            wf_Isvalid = False
            epSBTaxDetails.SetError(txtPercentage, "Please enter the Percentage in Numeric")
        Else
            epSBTaxDetails.SetError(txtPercentage, "")
        End If
    End Function

    Private Sub wp_Add() Implements ITransaction.wp_Add
        ' The row is built from the form's boxes. The taxable amount and the tax amount are
        ' rounded to two places, but the percentage is kept as typed, so 1500.456 is stored as
        ' 1500.46.
        Dim odr As DataRow = odt_Tax.NewRow()
        Try
            odr("taxID") = cboTax.SelectedValue
            odr("taxName") = cboTax.Text
            ' Every tax added here is recorded against the gross amount.
            odr("btsTaxableItem") = "Gross Amount"
            odr("btsTaxableAmount") = Math.Round(CDbl(txtTaxableAmount.Text), 2)
            odr("btsPercentage") = CDbl(txtPercentage.Text)
            odr("btsAmount") = Math.Round(CDbl(txtTaxAmount.Text), 2)
            ' Whether the tax adds or deducts comes from the chosen tax's own record, the row
            ' behind the combo item.
            odr("TaxAddDeduct") = CType(cboTax.SelectedItem, DataRowView)("taxAddDeduct")
            ' A failing conversion or a missing column is caught and shown, and then the row is
            ' not added; tsbSave_Click still goes on to clear the boxes.
            odt_Tax.Rows.Add(odr)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub wp_Clear() Implements ITransaction.wp_Clear
        Dim odr As DataRow
        Dim ld_Total As Double
        ' SelectedIndex -1 leaves no tax chosen. It is set only when the combo has items, so an
        ' empty list is left alone.
        If cboTax.Items.Count > 0 Then cboTax.SelectedIndex = -1
        ' The taxable amount restarts at the total of the live lines, so lines of 1000 and 500
        ' plus a deleted line of 200 give 1500. Setting the boxes fires the TextChanged handler,
        ' so once the percentage is 0 the tax amount is reworked to 0.
        For Each odr In odt_BillDetail.Rows
            If odr("IsDeleted") = False Then ld_Total = ld_Total + odr("bdsAmount")
        Next
        txtTaxableAmount.Text = Math.Round(ld_Total, 2)
        txtPercentage.Text = "0"
        txtTaxAmount.Text = "0"
    End Sub

    Private Sub wp_Delete() Implements ITransaction.wp_Delete
        Try
            If grdTaxDetails.RowCount = 0 OrElse IsNothing(grdTaxDetails.CurrentRow) Then
                MsgBox("Please select a Record to delete", MsgBoxStyle.Exclamation, "ORGANiZER")
                Exit Sub
            End If
            ' The grid shows the table's DefaultView, so the current row's TDStaticID leads back
            ' to the table row, and once the row is flagged the view's IsDeleted filter hides it.
            ' If no row has that key, Find returns Nothing and the error is shown.
            odt_Tax.Rows.Find(grdTaxDetails.CurrentRow.Cells("TDStaticID").Value).Item("IsDeleted") = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub wp_Edit() Implements ITransaction.wp_Edit
    End Sub

    Private Sub wp_Fill() Implements ITransaction.wp_Fill
        Try
            ' Only active taxes are offered, sorted by name. taxPercentage and taxAddDeduct are
            ' loaded as well, for the selection handler and for wp_Add.
            cboTax.DataSource = clsDataStore.Access.FillStatement("SELECT taxID, taxName, taxPercentage, taxAddDeduct FROM Tax WHERE taxIsActive = ? ORDER BY taxName", True)
            cboTax.DisplayMember = "taxName"
            cboTax.ValueMember = "taxID"
            ' Rows flagged by wp_Delete drop out of the grid but stay in the table for the bill's
            ' save.
            odt_Tax.DefaultView.RowFilter = "IsDeleted = FALSE"
            grdTaxDetails.DataSource = odt_Tax.DefaultView
            ' Only the four columns named here are shown; every other column, keys and flags
            ' included, is hidden.
            For Each lo_Column As DataGridViewColumn In grdTaxDetails.Columns
                lo_Column.Visible = (lo_Column.Name = "taxName" Or lo_Column.Name = "btsTaxableAmount" Or lo_Column.Name = "btsPercentage" Or lo_Column.Name = "btsAmount")
            Next
            grdTaxDetails.Columns("taxName").HeaderText = "Tax"
            grdTaxDetails.Columns("btsTaxableAmount").HeaderText = "Taxable Amount"
            grdTaxDetails.Columns("btsPercentage").HeaderText = "Percentage"
            grdTaxDetails.Columns("btsAmount").HeaderText = "Tax Amount"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
    End Sub

#End Region

    Private Sub frmSBTaxDetails_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Icon = My.Resources.GalbetiaLogo
            ' Fill comes first because wp_Clear's combo reset needs the bound items. BillDetail
            ' must be set before the form loads, since wp_Clear totals its rows.
            wp_Fill()
            wp_Clear()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub cboTax_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTax.SelectionChangeCommitted
        Try
            ' The tax's stored percentage fills the box, and that reworks the tax amount; the user
            ' may still change it.
            txtPercentage.Text = CType(cboTax.SelectedItem, DataRowView)("taxPercentage").ToString()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' The tax amount is the percentage of the taxable amount, e.g. 5 % of 1500 is 75.
    ''' </summary>
    Private Sub txtTaxableAmount_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTaxableAmount.TextChanged, txtPercentage.TextChanged
        ' Val reads non-numeric text as 0 or as its leading number, so typing a partial value
        ' never throws; "12a" counts as 12.
        txtTaxAmount.Text = Math.Round(Val(txtTaxableAmount.Text) * Val(txtPercentage.Text) / 100, 2)
    End Sub

    Private Sub tsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSave.Click
        Try
            ' After an add, the boxes go back to the line total and a zero percentage, ready for
            ' the next tax, and the dialog stays open.
            If wf_Isvalid() = True Then
                wp_Add()
                wp_Clear()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub tsbDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbDelete.Click
        wp_Delete()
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
