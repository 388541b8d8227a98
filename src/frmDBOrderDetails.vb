Namespace Organizer
''' <summary>
''' Adds or changes one product line of a Direct Billing or Stock Maintenance order. The caller
''' sets odt_OrderDet (the order's line table, keyed by ODStaticID) and StaticID (0 for a new
''' line, else the ODStaticID of the line to change) before showing it.
''' </summary>
Public Class frmDBOrderDetails
    Implements ITransaction

    ''' <summary>
    ''' Zero means a new line; any other value is the ODStaticID that wp_Retrieve and wp_Edit look
    ''' up with Rows.Find.
    ''' </summary>
    Dim wl_StaticID As Long
    ''' <summary>
    ''' This is the caller's own table object. wp_Add and wp_Edit change it directly, so the order
    ''' form sees the line as soon as this dialog closes.
    ''' </summary>
    Dim odt_OrderDetails As DataTable

    Public Property StaticID() As Long
        Get
            Return wl_StaticID
        End Get
        Set(ByVal value As Long)
            wl_StaticID = value
        End Set
    End Property

    Public Property odt_OrderDet() As DataTable
        Get
            Return odt_OrderDetails
        End Get
        Set(ByVal value As DataTable)
            odt_OrderDetails = value
        End Set
    End Property

#Region "Interface Functions"

    Private Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
        ' Every check runs even after one fails, so all bad fields get an error mark at once. The
        ' focus ends on the last failing field: with both a bad rate and a bad quantity it lands
        ' on the quantity.
        Try
            wf_Isvalid = True
            If IsNothing(cboProduct.SelectedValue) Then
                wf_Isvalid = False
                epDBOrderDetails.SetError(cboProduct, "Please select a product")
                cboProduct.Focus()
            Else
                epDBOrderDetails.SetError(cboProduct, "")
            End If
            ' Any numeric rate passes here, including zero; it is rounded to two places only when
            ' stored.
            If Not IsNumeric(txtRate.Text) Then
                wf_Isvalid = False
                epDBOrderDetails.SetError(txtRate, "Please enter the Rate of the Product in Numeric")
                txtRate.Focus()
            Else
                epDBOrderDetails.SetError(txtRate, "")
            End If
            ' OrElse stops before CDbl when the text is not numeric. "5" passes, while "2.5", "0"
            ' and "-3" are rejected.
            If Not IsNumeric(txtQuantity.Text) OrElse txtQuantity.Text.Contains(".") OrElse CDbl(txtQuantity.Text) <= 0 Then
                wf_Isvalid = False
                epDBOrderDetails.SetError(txtQuantity, "Please enter a Quantity in whole numbers")
                txtQuantity.Focus()
            Else
                epDBOrderDetails.SetError(txtQuantity, "")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Function

    Private Sub wp_Add() Implements ITransaction.wp_Add
        ' NewRow takes the next ODStaticID and the column defaults (ordID 0, nothing delivered,
        ' not deleted). The row joins the table only after wp_SetLine has filled it, so an error
        ' leaves the table unchanged.
        Dim odr_Line As DataRow = odt_OrderDetails.NewRow
        Try
            wp_SetLine(odr_Line)
            odt_OrderDetails.Rows.Add(odr_Line)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub wp_Clear() Implements ITransaction.wp_Clear
    End Sub

    Private Sub wp_Delete() Implements ITransaction.wp_Delete
    End Sub

    ''' <summary>
    ''' Changes the line in place; its ordID and delivered quantity are kept, so the order's save
    ''' updates the stored line.
    ''' </summary>
    Private Sub wp_Edit() Implements ITransaction.wp_Edit
        Try
            wp_SetLine(odt_OrderDetails.Rows.Find(wl_StaticID))
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub wp_Fill() Implements ITransaction.wp_Fill
        Dim ls_SQL As String
        Try
            ' The single parameter True limits the list to active products.
            ls_SQL = "SELECT proID, proName FROM Product WHERE proIsActive = ? ORDER BY proName"
            cboProduct.DataSource = clsDataStore.Access.FillStatement(ls_SQL, True)
            cboProduct.DisplayMember = "proName"
            cboProduct.ValueMember = "proID"
            ' Binding selects the first product. Clearing the selection makes the user pick one,
            ' which wf_Isvalid then requires.
            If cboProduct.Items.Count > 0 Then cboProduct.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ls_SQL = Nothing
        End Try
    End Sub

    Private Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
        Dim odr_Line As DataRow
        Try
            ' A StaticID with no matching line leaves the fields empty.
            odr_Line = odt_OrderDetails.Rows.Find(wl_StaticID)
            If Not IsNothing(odr_Line) Then
                ' Setting SelectedValue in code does not raise SelectionChangeCommitted, so the
                ' stored rate is not replaced by the street price. Filling quantity and rate
                ' raises TextChanged, which shows the amount.
                cboProduct.SelectedValue = odr_Line("proID")
                txtQuantity.Text = odr_Line("ordQty")
                txtRate.Text = odr_Line("ordRate")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

#End Region

    Private Sub frmDBOrderDetails_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Icon = My.Resources.GalbetiaLogo
            wp_Fill()
            ' wp_Fill must bind the combo first, or wp_Retrieve could not select the line's
            ' product.
            If wl_StaticID <> 0 Then wp_Retrieve()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Picking a product offers its street price as the rate.
    ''' </summary>
    Private Sub cboProduct_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboProduct.SelectionChangeCommitted
        Dim lo_Price As Object
        Try
            lo_Price = clsDataStore.Access.GetSingleValue("SELECT proStreetPrice FROM Product WHERE proID = ?", cboProduct.SelectedValue)
            ' A product without a street price leaves whatever rate is already typed.
            If Not IsDBNull(lo_Price) And Not IsNothing(lo_Price) Then txtRate.Text = lo_Price
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Handles both text boxes. The amount shown is only a preview, since wp_SetLine works it out
    ''' again on save; for example 2 × 10.333 = 20.666 is shown as 20.67.
    ''' </summary>
    Private Sub txtQuantity_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtQuantity.TextChanged, txtRate.TextChanged
        If IsNumeric(txtQuantity.Text) And IsNumeric(txtRate.Text) Then
            txtAmount.Text = Math.Round(CDbl(txtQuantity.Text) * CDbl(txtRate.Text), 2)
        Else
            txtAmount.Text = "0"
        End If
    End Sub

    Private Sub tsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSave.Click
        Try
            ' The dialog closes only after a valid save; invalid input keeps it open with the
            ' error marks.
            If wf_Isvalid() Then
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

    ''' <summary>
    ''' Only the product and money columns are written, so ordID, orhID, ordQtyDelivered and
    ''' IsDeleted of an edited line keep their values.
    ''' </summary>
    Private Sub wp_SetLine(ByVal odr_Line As DataRow)
        odr_Line("proID") = cboProduct.SelectedValue
        ' The name goes into the row so the order grid can show it without a lookup.
        odr_Line("proName") = cboProduct.Text
        odr_Line("ordQty") = CLng(txtQuantity.Text)
        odr_Line("ordRate") = Math.Round(CDbl(txtRate.Text), 2)
        ' The amount uses the rate as typed, not the rounded stored rate: 3 at 2.334 stores a rate
        ' of 2.33 but an amount of 7.00, not 6.99.
        odr_Line("ordAmount") = Math.Round(CLng(txtQuantity.Text) * CDbl(txtRate.Text), 2)
    End Sub

End Class
End Namespace
