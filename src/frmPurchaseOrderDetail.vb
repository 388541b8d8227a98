Namespace Organizer
''' <summary>
''' One line of a Local or Retail Billing purchase order. The caller sets odt_PODet (its line
''' table, keyed on PODStaticID) and StaticID: 0 adds a line, any other value edits that line.
''' </summary>
Public Class frmPurchaseOrderDetail
    Implements ITransaction

    ''' <summary>
    ''' Set before the form loads. Load checks it to decide whether to fill the fields from an
    ''' existing line, and Save checks it again to choose between adding and editing.
    ''' </summary>
    Private wl_StaticID As Long
    ''' <summary>
    ''' Holds the caller's own DataTable object, so lines added or changed here appear in the
    ''' caller's table directly. Rows.Find in wp_Edit and wp_Retrieve depends on that table having
    ''' its primary key set.
    ''' </summary>
    Private odt_Detail As DataTable

    Public Property StaticID() As Long
        Get
            Return wl_StaticID
        End Get
        Set(ByVal value As Long)
            wl_StaticID = value
        End Set
    End Property

    Public Property odt_PODet() As DataTable
        Get
            Return odt_Detail
        End Get
        Set(ByVal value As DataTable)
            odt_Detail = value
        End Set
    End Property

#Region " Interface "

    ''' <summary>
    ''' Runs every check instead of stopping at the first failure, so the error provider marks each
    ''' bad field at once. Focus ends on the last failing field. A field that passes gets its
    ''' earlier error cleared with an empty message.
    ''' </summary>
    Private Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
        Try
            wf_Isvalid = True
            If IsNothing(cboProduct.SelectedValue) Then
                wf_Isvalid = False
                epPODetail.SetError(cboProduct, "Please select a product")
                cboProduct.Focus()
            Else
                epPODetail.SetError(cboProduct, "")
            End If
            ' The quantity must be a whole number above zero. "3" passes, "2.5" fails on the dot,
            ' and "0" or "-1" fail the Val test.
            If Not IsNumeric(Trim(txtQuantity.Text)) OrElse txtQuantity.Text.Contains(".") OrElse Val(txtQuantity.Text) <= 0 Then
                wf_Isvalid = False
                epPODetail.SetError(txtQuantity, "Please enter a Quantity in Numeric")
                txtQuantity.Focus()
            Else
                epPODetail.SetError(txtQuantity, "")
            End If
            ' The rate only has to be numeric here, so zero or negative rates pass this check.
            If Not IsNumeric(Trim(txtRate.Text)) Then
                wf_Isvalid = False
                epPODetail.SetError(txtRate, "Please enter the Rate of the Product in Numeric")
                txtRate.Focus()
            Else
                epPODetail.SetError(txtRate, "")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
            ' Any exception during the checks counts as invalid, so Save writes nothing and the
            ' form stays open.
            wf_Isvalid = False
        End Try
    End Function

    ''' <summary>
    ''' Fills a detached row from the table's schema through wp_SetRow and only then adds it. A
    ''' failed conversion in wp_SetRow therefore leaves the table unchanged.
    ''' </summary>
    Private Sub wp_Add() Implements ITransaction.wp_Add
        Dim odr_Row As DataRow = odt_Detail.NewRow
        Try
            wp_SetRow(odr_Row)
            odt_Detail.Rows.Add(odr_Row)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            odr_Row = Nothing
        End Try
    End Sub

    Private Sub wp_Clear() Implements ITransaction.wp_Clear

    End Sub

    Private Sub wp_Delete() Implements ITransaction.wp_Delete

    End Sub

    Private Sub wp_Edit() Implements ITransaction.wp_Edit
        Try
            ' Writes into the existing line found by its key, so the caller's table holds the
            ' change without a further add.
            wp_SetRow(odt_Detail.Rows.Find(wl_StaticID))
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub wp_Fill() Implements ITransaction.wp_Fill
        Dim ls_SQL As String
        Try
            ls_SQL = "SELECT proID, proName FROM Product WHERE proIsActive = ? ORDER BY proName"
            ' True fills the single ? placeholder on proIsActive, and the rows come back ordered
            ' by name.
            cboProduct.DataSource = clsDataStore.Access.FillStatement(ls_SQL, True)
            cboProduct.DisplayMember = "proName"
            cboProduct.ValueMember = "proID"
            ' Binding a DataSource selects the first item, so the index is reset to -1. The combo
            ' then starts empty and the user must pick a product, which wf_Isvalid requires.
            If cboProduct.Items.Count > 0 Then cboProduct.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ls_SQL = Nothing
        End Try
    End Sub

    Private Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
        Dim odr_Row As DataRow
        Try
            odr_Row = odt_Detail.Rows.Find(wl_StaticID)
            ' Runs only after wp_Fill has bound the combo, since SelectedValue can match the saved
            ' ProID only against bound items.
            cboProduct.SelectedValue = odr_Row("ProID")
            txtQuantity.Text = odr_Row("PodQty")
            txtRate.Text = odr_Row("PodRate")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            odr_Row = Nothing
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Writes the dialog's values into a line; the amount is quantity times rate, to two places.
    ''' </summary>
    Private Sub wp_SetRow(ByVal Row As DataRow)
        Row("ProID") = cboProduct.SelectedValue
        Row("ProName") = cboProduct.Text
        Row("PodQty") = CLng(txtQuantity.Text)
        Row("PodRate") = Math.Round(CDbl(txtRate.Text), 2)
        ' The amount uses the entered rate, not the rounded PodRate. For example, quantity 3 and
        ' rate 10.5 give an amount of 31.5.
        Row("PodAmount") = Math.Round(CLng(txtQuantity.Text) * CDbl(txtRate.Text), 2)
    End Sub

    Private Sub frmPurchaseOrderDetail_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            wp_Fill()
            ' Only a positive StaticID loads an existing line. Zero leaves the fields empty for a
            ' new line.
            If wl_StaticID > 0 Then
                wp_Retrieve()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub cboProduct_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboProduct.SelectionChangeCommitted
        Try
            ' Picking a product replaces any typed rate with that product's street price. The
            ' quantity defaults to 1 only when it is blank, so a typed quantity survives a change
            ' of product.
            txtRate.Text = clsDataStore.Access.GetSingleValue("SELECT proStreetPrice FROM Product WHERE proID = ?", cboProduct.SelectedValue)
            If Trim(txtQuantity.Text) = "" Then txtQuantity.Text = 1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub txtQuantityRate_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtQuantity.TextChanged, txtRate.TextChanged
        ' Recomputes on every keystroke in either box. For 2 and 7.25 it shows 14.5, and if either
        ' box is not numeric the amount is blanked.
        If IsNumeric(Trim(txtQuantity.Text)) And IsNumeric(Trim(txtRate.Text)) Then
            txtAmount.Text = Math.Round(CDbl(txtQuantity.Text) * CDbl(txtRate.Text), 2)
        Else
            txtAmount.Text = ""
        End If
    End Sub

    Private Sub tsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSave.Click
        Try
            If wf_Isvalid() Then
                ' A StaticID of 0 adds a line and any other value edits one. The form then closes
                ' after either path.
                If wl_StaticID = 0 Then
                    wp_Add()
                Else
                    wp_Edit()
                End If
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
