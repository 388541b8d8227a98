' A dialog for picking an active non-stock product, entering its description, rate and quantity,
' and appending it as one row to a DataTable the caller supplies. On load it checks the logged-in
' profile's view right and fills the product list. Choosing a product loads its stored description
' and rate, and the two TextChanged handlers keep txtNSAmount equal to quantity times rate. Save
' validates the fields, appends the row through wp_Add, zeroes the opening bill's tax amount,
' flags every row of the tax table as deleted and closes. NonStockProduct and TaxDetail must be
' set before Save, because neither table is checked for Nothing.
Namespace Organizer
Public Class frmRBBillProductNonStock
    Implements ITransaction
    ''' <summary>
    ''' wp_Add writes the columns nProID, nproName, bidodescription, bidoQty, bidoRate and
    ''' bidoAmount, so the table assigned here must have all of them.
    ''' </summary>
    Dim odt_NonStock As DataTable 'For Holding Nonstock Product detail
    ''' <summary>
    ''' Each row must have an IsDeleted column, because Save sets it to True on every row.
    ''' </summary>
    Dim odt_Tax As DataTable 'For Holding Tax detail
    ''' <summary>
    ''' For Holding Nonstock Product detail
    ''' </summary>
    Public Property NonStockProduct() As DataTable
        Get
            Return odt_NonStock
        End Get
        Set(ByVal value As DataTable)
            odt_NonStock = value
        End Set
    End Property

    ''' <summary>
    ''' For Holding Tax detail
    ''' </summary>
    Public Property TaxDetail() As DataTable
        Get
            Return odt_Tax
        End Get
        Set(ByVal value As DataTable)
            odt_Tax = value
        End Set
    End Property

#Region "Interface Functions"

    Private Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
        Try
            ' All three fields are checked without stopping at the first failure, so every bad
            ' field shows its error, and focus ends on the last failing control.
            wf_Isvalid = True

            If IsNothing(cboNonStockProduct.SelectedValue) Then
                wf_Isvalid = False
                epNonStockProduct.SetError(Me.cboNonStockProduct, "Please select a product")
                cboNonStockProduct.Focus()
            Else
                epNonStockProduct.SetError(Me.cboNonStockProduct, "")
            End If


            If txtRate.Text = "" Or txtRate.Text = "0" Or Not IsNumeric(txtRate.Text) Then
                wf_Isvalid = False
                epNonStockProduct.SetError(Me.txtRate, "Please enter the Rate of the Product in Numeric")
                txtRate.Focus()
            Else
                epNonStockProduct.SetError(Me.txtRate, "")
            End If

            If txtQuantity.Text = "" Or txtQuantity.Text = "0" Or Not IsNumeric(txtQuantity.Text) Then

                wf_Isvalid = False
                epNonStockProduct.SetError(Me.txtQuantity, "Please enter a Quantity in Numeric")
                txtQuantity.Focus()
            Else
                epNonStockProduct.SetError(Me.txtQuantity, "")
            End If

            ' This check runs after the numeric check and can overwrite its message; for example
            ' "2.5" passes IsNumeric but fails here.
            If txtQuantity.Text.Contains(".") Then
                wf_Isvalid = False
                epNonStockProduct.SetError(Me.txtQuantity, "Qunatity cannot be in Decimals.")
                txtQuantity.Focus()
            Else

            End If

            ' The result is False if any check above failed; otherwise it stays True.
            If wf_Isvalid = False Then
                wf_Isvalid = False
                Exit Function
            End If

            wf_Isvalid = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
            Exit Function
        End Try
    End Function

    Private Sub wp_Add() Implements ITransaction.wp_Add
        ' The row is created outside the Try, so a Nothing table raises to the caller's handler in
        ' tsbSave_Click instead of the message below.
        Dim odr_NonStock As DataRow = odt_NonStock.NewRow
        Try
            odr_NonStock("nProID") = cboNonStockProduct.SelectedValue
            odr_NonStock("nproName") = Trim(cboNonStockProduct.Text)
            odr_NonStock("bidodescription") = Trim(txtDescription.Text)
            odr_NonStock("bidoQty") = Trim(txtQuantity.Text)
            ' Rate and amount are rounded to two places, so 12.3456 is stored as 12.35. The amount
            ' is read from txtNSAmount as the TextChanged handlers left it and is not recomputed
            ' here.
            odr_NonStock("bidoRate") = Math.Round(CDbl(txtRate.Text), 2)
            odr_NonStock("bidoAmount") = Math.Round(CDbl(txtNSAmount.Text), 2)
            odt_NonStock.Rows.Add(odr_NonStock)
            ' This runs only after the row was added; Save then marks the tax rows deleted to
            ' match.
            wp_ClearBillTax()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Sets the tax amount of the bill that opened this dialog back to 0; frmLBBillProductNonStock
    ''' does it on the local billing bill.
    ''' </summary>
    Protected Overridable Sub wp_ClearBillTax()
        objfrmRBBill.txtTaxAmount.Text = 0
    End Sub

    Private Sub wp_Clear() Implements ITransaction.wp_Clear
        Try
            ' With index -1, SelectedValue becomes Nothing, so validation fails until the user
            ' picks again.
            If cboNonStockProduct.Items.Count > 0 Then cboNonStockProduct.SelectedIndex = -1
            txtDescription.Clear()
            txtQuantity.Clear()
            ' Clearing the rate fires txtRate_TextChanged, which sets it to 0; that pass then sets
            ' the empty quantity to 1, and txtQuantity_TextChanged computes 1 × 0. The form
            ' therefore ends with rate 0, quantity 1 and amount 0.
            txtRate.Clear()
            epNonStockProduct.SetError(Me.cboNonStockProduct, "")
            epNonStockProduct.SetError(Me.txtRate, "")
            epNonStockProduct.SetError(Me.txtQuantity, "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub wp_Delete() Implements ITransaction.wp_Delete

    End Sub

    Private Sub wp_Edit() Implements ITransaction.wp_Edit

    End Sub

    Private Sub wp_Fill() Implements ITransaction.wp_Fill

        Dim ls_sql As String
        Try

            ' Only active products are listed, sorted by name; ClsValueParser supplies the literal
            ' used for True in the query.
            ls_sql = "SELECT nproID, nproName FROM ProductNonStock Where nproIsActive = " & ClsValueParser.BooleanValue(True) & " ORDER BY nproName"
            cboNonStockProduct.DataSource = clsDataStore.Access.FillStatement(ls_sql)
            cboNonStockProduct.DisplayMember = "nproName"
            cboNonStockProduct.ValueMember = "nproID"

            ' Nothing is preselected. Setting the index in code does not raise
            ' SelectionChangeCommitted, so no rate is loaded until the user chooses.
            If cboNonStockProduct.Items.Count > 0 Then cboNonStockProduct.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ls_sql = Nothing
        End Try
    End Sub

    Private Sub wp_Retrieve() Implements ITransaction.wp_Retrieve

    End Sub


#End Region

    Private Sub frmLBBillProductNonStock_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' Rights are applied before the list is filled, so btnAddNSP is set before the user
            ' can act.
            wp_CheckRightsView()
            wp_Fill()
            cboNonStockProduct.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    Private Sub cboNonStockProduct_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboNonStockProduct.SelectionChangeCommitted
        Try
            ' This fires only on a user's choice, not when wp_Fill or wp_Clear reset the index.
            wp_RetProductRate()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub txtRate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRate.TextChanged
        Try
            ' An empty or non-numeric rate is replaced with 0, which raises this handler again. On
            ' that pass, an empty quantity becomes 1, which raises txtQuantity_TextChanged to
            ' compute the amount. For example, rate 12.5 with quantity 3 gives 37.5.
            If txtRate.Text = "" Or Not IsNumeric(txtRate.Text) Then
                txtRate.Text = 0
                Exit Sub
            End If

            If txtQuantity.Text = "" Or Not IsNumeric(txtQuantity.Text) Then
                txtQuantity.Text = 1
                Exit Sub
            End If
            txtNSAmount.Text = CDbl(txtQuantity.Text) * CDbl(txtRate.Text)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    Private Sub txtQuantity_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtQuantity.TextChanged
        Try
            If txtRate.Text = "" Or Not IsNumeric(txtRate.Text) Then
                txtRate.Text = 0
                Exit Sub
            End If

            ' Unlike the rate handler, a blank quantity is not defaulted, so the amount keeps its
            ' previous value until a number is typed.
            If txtQuantity.Text = "" Or Not IsNumeric(txtQuantity.Text) Then
                Exit Sub
            End If
            txtNSAmount.Text = CDbl(txtQuantity.Text) * CDbl(txtRate.Text)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    Private Sub btnRC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRC.Click
        Dim lsrc As New frmReverseCalculation
        Try
            ' Reverse calculation is offered only with a numeric rate and a chosen product. The
            ' rate goes in rounded to two places, and RCAmount written back re-triggers the amount
            ' calculation.
            If IsNumeric(Trim(txtRate.Text)) And cboNonStockProduct.SelectedValue <> Nothing Then
                lsrc.txtAmount.Text = Math.Round(CDbl(txtRate.Text), 2)
                lsrc.ShowDialog()
                txtRate.Text = lsrc.RCAmount

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
            Exit Sub
        Finally
            ' The reverse-calculation dialog is disposed whether it succeeded or failed.
            lsrc.Dispose()
        End Try
    End Sub

    Private Sub tsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSave.Click
        Dim rwTax As DataRow
        Try
            If wf_Isvalid() Then
                ' wp_Add reports its own errors and does not rethrow, so an unchanged row count is
                ' the only sign it failed; the form then stays open with the entries intact.
                Dim li_Rows As Integer = odt_NonStock.Rows.Count
                wp_Add()
                If odt_NonStock.Rows.Count = li_Rows Then Exit Sub
                wp_Clear()
                ' Every tax row is flagged deleted, matching the bill's tax amount being set to 0
                ' in wp_ClearBillTax.
                For Each rwTax In odt_Tax.Rows
                    rwTax("IsDeleted") = True
                Next
                Me.Close()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub tsbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClose.Click
        Try
            wp_Clear()
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub btnAddNSP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddNSP.Click
        Try
            ' After the user confirms, this form closes and the non-stock product master opens; an
            ' existing instance is focused instead of opening a second one.
            If MessageBox.Show("This will close the current form!", "About to close", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.OK Then
                Me.Close()
                If IsNothing(objfrmNonStockProduct) Then
                    objfrmNonStockProduct = New frmNonStockProduct
                    objfrmNonStockProduct.MdiParent = My.Forms.frmMain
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
            ' The list is queried again to pick up products added elsewhere, and the selection is
            ' reset to none.
            wp_Fill()
            cboNonStockProduct.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub
#Region "Procedures"
    ''' <summary>
    ''' For retrieving Product Rate & Description
    ''' </summary>
    Private Sub wp_RetProductRate()
        Dim ls_SQL As String
        Dim dt_dttable As New DataTable
        Try
            ' The selected nproID is joined directly into the query text.
            ls_SQL = "SELECT nproDescription,nproRate FROM ProductNonStock  WHERE nproID = " & cboNonStockProduct.SelectedValue
            clsDataStore.Access.FillStatement(ls_SQL, dt_dttable)

            ' If no row comes back, description and rate keep their previous values. A null
            ' description becomes blank and a null rate becomes 0.
            If dt_dttable.Rows.Count > 0 Then
                If dt_dttable.Rows(0).IsNull("nproDescription") Then
                    txtDescription.Text = ""
                Else
                    txtDescription.Text = dt_dttable.Rows(0)("nproDescription")
                End If

                If dt_dttable.Rows(0).IsNull("nproRate") Then
                    txtRate.Text = 0
                Else
                    ' Setting the rate raises txtRate_TextChanged, which recalculates the amount.
                    txtRate.Text = dt_dttable.Rows(0)("nproRate")
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ls_SQL = Nothing
            dt_dttable = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' For Checking Rights of user 
    ''' </summary>
    Private Sub wp_CheckRightsView()
        Dim lb_AlterView As Boolean
        Dim ls_sql As String
        Try
            'To get the view rights of the currenlty logged in user

            ls_sql = "SELECT prigCanView FROM " & _
                     "ProfileRights WHERE modID =  " & 21 & " AND proID = " & _
                     log_ProfileID

            ' The single value is converted to Boolean, and btnAddNSP is enabled only when it is
            ' True. If the query fails, the error is shown and the button keeps its current state.
            lb_AlterView = clsDataStore.Access.GetSingleValue(ls_sql)

            If lb_AlterView = True Then
                btnAddNSP.Enabled = True
            Else : btnAddNSP.Enabled = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ls_sql = Nothing
            lb_AlterView = False
        End Try
    End Sub

#End Region

End Class
End Namespace
