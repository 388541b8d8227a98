Option Explicit On
Namespace Organizer
''' <summary>
''' Line editor of the Non-Stock PO. The caller sets NonStockProduct to its line table (keyed on
''' NPODStaticID) and StaticID to 0 for a new line or to the key of the line to change.
''' </summary>
Partial Public Class frmNSPOProductNonStock
    Inherits System.Windows.Forms.Form
    Implements ITransaction
    ''' <summary>
    ''' The caller's line table. This form adds rows to it or changes them in memory, and writes no
    ''' line to the database itself.
    ''' </summary>
    Private odt_NonStock As DataTable
    ''' <summary>
    ''' 0 means a new line. Any other value is the key that Rows.Find looks up in wp_Edit and
    ''' wp_Retrieve, so it must match the primary key of a row in the table.
    ''' </summary>
    Private wl_StaticID As Long

    Public Property StaticID() As Long
        Get
            Return wl_StaticID
        End Get
        Set(ByVal Value As Long)
            wl_StaticID = Value
        End Set
    End Property

    Public Property NonStockProduct() As DataTable
        Get
            Return odt_NonStock
        End Get
        Set(ByVal Value As DataTable)
            odt_NonStock = Value
        End Set
    End Property

    ''' <summary>
    ''' Each check either sets its error mark or clears it, so marks left by an earlier failed save
    ''' vanish once the field is fixed. All three checks run even after one fails, and each failure
    ''' moves the focus, so the last failing control ends up with it: a missing product and a bad
    ''' quantity leave the focus on the quantity box.
    ''' </summary>
    Private Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
        Try
            wf_Isvalid = True

            If IsNothing(cboNonStockProduct.SelectedValue) Then
                wf_Isvalid = False
                epNonStockProduct.SetError(cboNonStockProduct, "Please select a product")
                cboNonStockProduct.Focus()
            Else
                epNonStockProduct.SetError(cboNonStockProduct, "")
            End If

            ' OrElse keeps CDbl from running on text that is not numeric. A rate of exactly 0 is
            ' refused.
            If Not IsNumeric(txtRate.Text) OrElse CDbl(txtRate.Text) = 0 Then
                wf_Isvalid = False
                epNonStockProduct.SetError(txtRate, "Please enter the Rate of the Product in Numeric")
                txtRate.Focus()
            Else
                epNonStockProduct.SetError(txtRate, "")
            End If

            If Not IsNumeric(txtQuantity.Text) OrElse CDbl(txtQuantity.Text) <= 0 Then
                wf_Isvalid = False
                epNonStockProduct.SetError(txtQuantity, "Please enter a Quantity in Numeric")
                txtQuantity.Focus()
            ElseIf txtQuantity.Text.Contains(".") Then
                wf_Isvalid = False
                epNonStockProduct.SetError(txtQuantity, "Qunatity cannot be in Decimals.")
                txtQuantity.Focus()
            Else
                epNonStockProduct.SetError(txtQuantity, "")
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Function

    ''' <summary>
    ''' Adds the line to the caller's table. Text is stored as typed; the PO doubles the quotes when
    ''' it writes the line.
    ''' </summary>
    Private Sub wp_Add() Implements ITransaction.wp_Add
        Dim odr_Row As DataRow
        odr_Row = odt_NonStock.NewRow
        Try
            ' Save calls this only after wf_Isvalid has passed, so the quantity and rate texts
            ' convert without error.
            odr_Row("nProID") = cboNonStockProduct.SelectedValue
            odr_Row("nproName") = Trim(cboNonStockProduct.Text)
            odr_Row("npodDescription") = Trim(txtDescription.Text)
            odr_Row("npodQty") = CLng(txtQuantity.Text)
            ' Rate and amount are rounded separately, and the amount comes from the unrounded
            ' product. For example, quantity 2 at rate 10.004 shows 20.008 and is stored as 20.01,
            ' while the rate is stored as 10.
            odr_Row("npodRate") = Math.Round(CDbl(txtRate.Text), 2)
            odr_Row("npodAmount") = Math.Round(CDbl(txtNSAmount.Text), 2)
            ' The row joins the caller's table only at this point. If a conversion above throws,
            ' the row is never added and the Catch shows the message.
            odt_NonStock.Rows.Add(odr_Row)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            odr_Row = Nothing
        End Try
    End Sub

    Private Sub wp_Clear() Implements ITransaction.wp_Clear
        Try
            If cboNonStockProduct.Items.Count > 0 Then
                cboNonStockProduct.SelectedIndex = -1
            End If
            ' Clearing quantity and rate fires the TextChanged handler, which sets the amount to
            ' "0", so the amount box needs no clear of its own.
            txtDescription.Clear()
            txtQuantity.Clear()
            txtRate.Clear()
            epNonStockProduct.SetError(cboNonStockProduct, "")
            epNonStockProduct.SetError(txtRate, "")
            epNonStockProduct.SetError(txtQuantity, "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub wp_Delete() Implements ITransaction.wp_Delete

    End Sub

    Private Sub wp_Edit() Implements ITransaction.wp_Edit
        Dim odr_Edit As DataRow
        Try
            ' Changes go straight into the caller's row found by key, so no Rows.Add is needed. If
            ' no row has the key, Find returns Nothing, the first assignment throws and the Catch
            ' reports it.
            odr_Edit = odt_NonStock.Rows.Find(wl_StaticID)
            odr_Edit("nproID") = cboNonStockProduct.SelectedValue
            odr_Edit("nproName") = Trim(cboNonStockProduct.Text)
            odr_Edit("npodDescription") = Trim(txtDescription.Text)
            odr_Edit("npodQty") = CLng(txtQuantity.Text)
            odr_Edit("npodRate") = Math.Round(CDbl(txtRate.Text), 2)
            odr_Edit("npodAmount") = Math.Round(CDbl(txtNSAmount.Text), 2)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            odr_Edit = Nothing
        End Try
    End Sub

    Private Sub wp_Fill() Implements ITransaction.wp_Fill
        Dim ls_SQL As String
        Try
            ' Only active products are listed, ordered by name. The True argument goes with the
            ' single ? placeholder.
            ls_SQL = "SELECT nproID, nproName FROM ProductNonStock Where nProIsActive = ?  ORDER BY nproName"
            cboNonStockProduct.DataSource = clsDataStore.Access.FillStatement(ls_SQL, True)
            cboNonStockProduct.DisplayMember = "nproName"
            cboNonStockProduct.ValueMember = "nproID"
            ' Binding a data source selects its first item, so the selection is reset here to
            ' leave no product chosen until the user picks one.
            If cboNonStockProduct.Items.Count > 0 Then
                cboNonStockProduct.SelectedIndex = -1
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ls_SQL = Nothing
        End Try
    End Sub

    Private Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
        Dim odr_Line As DataRow
        Try
            odr_Line = odt_NonStock.Rows.Find(wl_StaticID)
            ' Setting SelectedValue from code does not raise SelectionChangeCommitted, so the
            ' line's stored description and rate are kept rather than reloaded from the product
            ' master.
            cboNonStockProduct.SelectedValue = odr_Line("nProID")
            txtDescription.Text = CStr(odr_Line("npodDescription"))
            txtRate.Text = CStr(odr_Line("npodRate"))
            txtQuantity.Text = CStr(odr_Line("npodQty"))
            ' Setting rate and quantity above has already made the TextChanged handler recompute
            ' the amount. This line then puts back the stored, rounded amount.
            txtNSAmount.Text = CStr(odr_Line("npodAmount"))
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            odr_Line = Nothing
        End Try
    End Sub

    Private Sub frmNSPOProductNonStock_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Icon = My.Resources.GalbetiaLogo
            ' The view right is read first, so the button that opens the product master is enabled
            ' or disabled before the form shows.
            wp_CheckRightsView()
            wp_Fill()
            cboNonStockProduct.Focus()
            ' A nonzero StaticID means edit mode; the combo has its list by now.
            If wl_StaticID > 0 Then
                wp_Retrieve()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub cboNonStockProduct_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboNonStockProduct.SelectionChangeCommitted
        Try
            ' Only a user's pick raises this event. The line therefore takes the master's
            ' description and rate when the user changes the product, but not when wp_Retrieve
            ' sets it.
            wp_RetProductRate()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the amount at quantity times rate while either is numeric.
    ''' </summary>
    Private Sub txtRate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRate.TextChanged, txtQuantity.TextChanged
        Try
            ' Quantity 3 at rate 12.5 gives "37.5". The value stays unrounded until wp_Add or
            ' wp_Edit rounds it.
            If IsNumeric(txtRate.Text) And IsNumeric(txtQuantity.Text) Then
                txtNSAmount.Text = CStr(CDbl(txtQuantity.Text) * CDbl(txtRate.Text))
            Else
                txtNSAmount.Text = "0"
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub tsbSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbSave.Click
        Try
            If wf_Isvalid() Then
                ' StaticID decides between adding and changing a line. The form closes only after
                ' a valid save; an invalid one leaves it open with its error marks.
                If wl_StaticID = 0 Then
                    wp_Add()
                Else
                    wp_Edit()
                End If
                wp_Clear()
                Me.Close()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub tsbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClose.Click
        Try
            Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub btnAddNSP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddNSP.Click
        Try
            ' The current line is not saved. On OK this form closes first; then the product master
            ' form opens as an MDI child of ow_Main, or, if its shared instance already exists, is
            ' brought forward.
            If MessageBox.Show("This will close the current form!", "About to close", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
                Me.Close()
                If IsNothing(objfrmNonStockProduct) = True Then
                    objfrmNonStockProduct = New frmNonStockProduct
                    objfrmNonStockProduct.MdiParent = ow_Main
                    objfrmNonStockProduct.Show()
                Else
                    objfrmNonStockProduct.Focus()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub btnRefCus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefCus.Click
        Try
            ' Reloads the product list, for example after a product was added in the master.
            ' wp_Fill resets the selection, while description, rate and quantity keep their text.
            wp_Fill()
            cboNonStockProduct.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Takes the description and rate from the product master; a null rate shows as 0.
    ''' </summary>
    Private Sub wp_RetProductRate()
        Dim ls_SQL As String
        Dim ldt_Product As DataTable
        Try
            ls_SQL = "SELECT nproDescription,nproRate FROM ProductNonStock WHERE nproID = ?"
            ' If no row matches, the boxes are left as they are.
            ldt_Product = clsDataStore.Access.FillStatement(ls_SQL, cboNonStockProduct.SelectedValue)
            If ldt_Product.Rows.Count > 0 Then
                txtDescription.Text = IIf(ldt_Product.Rows(0).IsNull("nproDescription"), "", ldt_Product.Rows(0).Item("nproDescription"))
                txtRate.Text = IIf(ldt_Product.Rows(0).IsNull("nproRate"), 0, ldt_Product.Rows(0).Item("nproRate"))
                ' A quantity already entered is kept, while a blank one becomes 1. For example,
                ' picking a product with rate 250 shows an amount of 250 at once.
                If Not IsNumeric(txtQuantity.Text) Then txtQuantity.Text = "1"
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ls_SQL = Nothing
            ldt_Product = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' The view right on the Non-Stock product master enables the button that opens it.
    ''' </summary>
    Private Sub wp_CheckRightsView()
        Dim ls_sql As String
        Try
            ' The module ID is built into the query text from the enum, and the profile ID goes in
            ' as the parameter. If the call or the conversion fails, the message shows and the
            ' button keeps its current state.
            ls_sql = "SELECT prigCanView FROM ProfileRights WHERE modID =  " & eModules.Master_NonStock & " AND proID = ?"
            btnAddNSP.Enabled = CBool(clsDataStore.Access.GetSingleValue(ls_sql, log_ProfileID))
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ls_sql = Nothing
        End Try
    End Sub
End Class
End Namespace
