' Provides a dialog that adds or edits one line of a non-stock product table owned by the caller,
' which passes that table, a tax-details table and a row key in through the properties before
' showing the form. On load it checks view rights, fills the product combo with active products
' and, when the key is positive, loads that row into the controls. Choosing a product pulls its
' description and rate from the database, and the rate and quantity TextChanged handlers keep the
' amount equal to quantity times rate. Save validates, then adds or updates the row in the shared
' table, flags every tax-details row as deleted, clears the controls and closes.
Option Explicit On
Namespace Organizer
Partial Public Class frmSBProductNonStock
    Inherits System.Windows.Forms.Form
    Implements ITransaction
    ''' <summary>
    ''' Both tables arrive as references from the caller through the properties below, so rows added
    ''' or changed here are visible to the caller after the form closes.
    ''' </summary>
    Private odt_NonStock, odt_TaxDetails As DataTable
    ''' <summary>
    ''' Zero means a new row is added on save. A positive value is the key passed to Rows.Find in
    ''' wp_Retrieve and wp_Edit, so odt_NonStock needs a primary key.
    ''' </summary>
    Private wl_StaticID As Long

    ''' <summary>
    ''' Must be set before the form is shown, because the Load handler reads it to decide whether to
    ''' call wp_Retrieve.
    ''' </summary>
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
    ''' tsbSave_Click sets IsDeleted on every row of this table, so it must be assigned and have
    ''' that column before the user saves.
    ''' </summary>
    Public Property TaxDetails() As DataTable
        Get
            Return odt_TaxDetails
        End Get
        Set(ByVal Value As DataTable)
            odt_TaxDetails = Value
        End Set
    End Property
    ''' <summary>
    ''' Validate form before saving
    ''' </summary>
    Private Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
        ' Each check runs even after an earlier one fails, so all error icons show at once and
        ' focus ends on the last failing control. For example, a rate of "0.00" fails because CDbl
        ' gives 0, and a quantity of "2.0" fails the decimal check.
        Try
            wf_Isvalid = True

            ' SelectedValue is Nothing while no item is chosen, which wp_Fill and wp_Clear bring
            ' about by setting SelectedIndex to -1.
            If IsNothing(cboNonStockProduct.SelectedValue) Then
                wf_Isvalid = False
                epNonStockProduct.SetError(cboNonStockProduct, "Please select a product")
                cboNonStockProduct.Focus()
            Else
                epNonStockProduct.SetError(cboNonStockProduct, "")
            End If

            If txtRate.Text = "" OrElse Not IsNumeric(txtRate.Text) OrElse CDbl(txtRate.Text) = 0 Then
                wf_Isvalid = False
                epNonStockProduct.SetError(txtRate, "Please enter the Rate of the Product in Numeric")
                txtRate.Focus()
            Else
                epNonStockProduct.SetError(txtRate, "")
            End If
            If txtQuantity.Text = "" Or txtQuantity.Text = "0" Or Not IsNumeric(txtQuantity.Text) Then
                wf_Isvalid = False
                epNonStockProduct.SetError(txtQuantity, "Please enter a Quantity in Numeric")
                txtQuantity.Focus()
            Else
                epNonStockProduct.SetError(txtQuantity, "")
            End If
            If txtQuantity.Text.Contains(".") = True Then
                wf_Isvalid = False
                epNonStockProduct.SetError(txtQuantity, "Qunatity cannot be in Decimals.")
                txtQuantity.Focus()
            Else
            End If
            If wf_Isvalid = False Then
                wf_Isvalid = False
                Exit Function
            End If
            wf_Isvalid = True

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Function
    ''' <summary>
    ''' For adding the rows for the grid 
    ''' </summary>
    Private Sub wp_Add() Implements ITransaction.wp_Add
        Dim odr_Row As DataRow
        ' NewRow only builds a detached row with the table's columns. The row joins the table at
        ' Rows.Add, so a failed conversion before that leaves the table unchanged, and the
        ' rethrown exception is reported by tsbSave_Click while the form stays open.
        odr_Row = odt_NonStock.NewRow
        Try
            odr_Row("nProID") = cboNonStockProduct.SelectedValue
            ' Single quotes are stored doubled. wp_Retrieve undoes this only for the description,
            ' and it reselects the product by ID rather than by name.
            odr_Row("nproName") = Trim(cboNonStockProduct.Text.Replace("'", "''"))
            odr_Row("bdsdescription") = Trim(txtDescription.Text.Replace("'", "''"))
            odr_Row("bdsQty") = Trim(txtQuantity.Text)
            ' Rate and amount are rounded to two places, for example 3.14159 becomes 3.14. The
            ' amount comes from txtNSAmount, which the TextChanged handlers keep equal to quantity
            ' times rate.
            odr_Row("bdsRate") = Math.Round(CDbl(txtRate.Text), 2)
            odr_Row("bdsAmount") = Math.Round(CDbl(txtNSAmount.Text), 2)
            odt_NonStock.Rows.Add(odr_Row)
        Catch ex As Exception
            Throw
        Finally
            odr_Row = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' To clear the form fields
    ''' </summary>
    Private Sub wp_Clear() Implements ITransaction.wp_Clear
        Try


            If cboNonStockProduct.Items.Count > 0 Then
                cboNonStockProduct.SelectedIndex = -1
            End If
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
    ''' <summary>
    ''' Just for the template
    ''' </summary>
    Private Sub wp_Delete() Implements ITransaction.wp_Delete

    End Sub
    ''' <summary>
    ''' For editing the rows in modify mode
    ''' </summary>
    Private Sub wp_Edit() Implements ITransaction.wp_Edit
        Dim odr_Edit As DataRow
        Dim lng_Index As Long
        ' The row is located by its key and then updated through its position from IndexOf. Unlike
        ' wp_Add, rate, quantity and amount are written as trimmed text without rounding.
        odr_Edit = odt_NonStock.Rows.Find(wl_StaticID)
        Try
            lng_Index = odt_NonStock.Rows.IndexOf(odr_Edit)
            With odt_NonStock
                .Rows(CInt(lng_Index))("nproID") = cboNonStockProduct.SelectedValue
                .Rows(CInt(lng_Index))("nproName") = Trim(cboNonStockProduct.Text.Replace("'", "''"))
                .Rows(CInt(lng_Index))("bdsDescription") = Trim(txtDescription.Text.Replace("'", "''"))
                .Rows(CInt(lng_Index))("bdsRate") = Trim(txtRate.Text)
                .Rows(CInt(lng_Index))("bdsQty") = Trim(txtQuantity.Text)
                .Rows(CInt(lng_Index))("bdsAmount") = Trim(txtNSAmount.Text)
            End With
            ' After this returns, tsbSave_Click still marks the tax rows, calls wp_Clear and calls
            ' Close again.
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            lng_Index = 0
            odr_Edit = Nothing
        End Try
    End Sub
 ''' <summary>
 ''' Filling up the combo 
 ''' </summary>
    Private Sub wp_Fill() Implements ITransaction.wp_Fill
        Dim ls_SQL As String
        Try
            ' Only active products are listed, sorted by name. ClsValueParser.BooleanValue(True)
            ' supplies the true literal embedded in the SQL text.
            ls_SQL = "SELECT nproID, nproName FROM ProductNonStock Where nProIsActive = " & ClsValueParser.BooleanValue(True) & "  ORDER BY nproName"
            cboNonStockProduct.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
            cboNonStockProduct.DisplayMember = "nproName"
            cboNonStockProduct.ValueMember = "nproID"
            ' Binding a data source selects the first item, so the index is reset to -1 to force
            ' an explicit choice before validation passes.
            If cboNonStockProduct.Items.Count > 0 Then
                cboNonStockProduct.SelectedIndex = -1
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ls_SQL = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' For Retrieval for modify mode
    ''' </summary>
    Private Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
        Dim odr_NewNP As DataRow
        odr_NewNP = odt_NonStock.Rows.Find(wl_StaticID)
        Try
            cboNonStockProduct.SelectedValue = odr_NewNP("nProID")
            txtDescription.Text = CStr(odr_NewNP("bdsDescription")).Replace("''", "'")
            txtRate.Text = CStr(odr_NewNP("bdsRate"))
            txtQuantity.Text = CStr(odr_NewNP("bdsQty"))
            txtNSAmount.Text = CStr(odr_NewNP("bdsAmount"))
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            odr_NewNP = Nothing

        End Try
    End Sub
 ''' <summary>
 ''' Checks the view rights and fills the form
 ''' </summary>
    Private Sub frmNSPOProductNonStock_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' wp_Fill must run before wp_Retrieve, because selecting a product by value needs the
        ' combo's data source to be bound.
        Try
            Me.Icon = My.Resources.GalbetiaLogo
            wp_CheckRightsView()
            wp_Fill()
            cboNonStockProduct.Focus()
            If wl_StaticID > 0 Then
                wp_Retrieve()
            End If
            wp_SetControlEdition()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub
 ''' <summary>
 ''' Retrieving rate
 ''' </summary>
    Private Sub cboNonStockProduct_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboNonStockProduct.SelectionChangeCommitted
        ' Raised only when the user commits a choice, not when SelectedValue is set in code.
        Try
            wp_RetProductRate()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub
   ''' <summary>
   ''' For the rate calc
   ''' </summary>
    Private Sub txtRate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRate.TextChanged
        ' An empty or non-numeric rate becomes "0", selected so the next keystroke replaces it.
        ' That assignment raises this handler again. A missing quantity becomes "1", which raises
        ' txtQuantity_TextChanged to compute the amount. For example, rate "2.5" with quantity "4"
        ' gives an amount of "10".
        Try
            If txtRate.Text = "" Or Not IsNumeric(txtRate.Text) Then
                txtRate.Text = CStr(0)
                txtRate.SelectAll()
            ElseIf txtQuantity.Text = "" Or Not IsNumeric(txtQuantity.Text) Then
                txtQuantity.Text = CStr(1)
            Else
                txtNSAmount.Text = CStr(CDbl(txtQuantity.Text) * CDbl(txtRate.Text))
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub
 ''' <summary>
 ''' For the amount calculation
 ''' </summary>
    Private Sub txtQuantity_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtQuantity.TextChanged
        Try
            ' A bad rate is reset to "0", and that assignment raises txtRate_TextChanged to
            ' recompute. An empty or non-numeric quantity is left alone and the amount keeps its
            ' last value, so the user can clear the box while typing.
            If txtRate.Text = "" Or Not IsNumeric(txtRate.Text) Then
                txtRate.Text = CStr(0)
            ElseIf txtQuantity.Text = "" Or Not IsNumeric(txtQuantity.Text) Then
            Else
                txtNSAmount.Text = CStr(CDbl(txtQuantity.Text) * CDbl(txtRate.Text))
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub
  ''' <summary>
  ''' For saving data to the grid 
  ''' </summary>
    Private Sub tsbSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbSave.Click
        Try
            Dim odr_Row As DataRow
            ' A zero key adds a row and any other key edits the existing one. The tax-detail rows
            ' are flagged only after that add or edit succeeds.
            If wf_Isvalid() Then
                If wl_StaticID = 0 Then
                    wp_Add()
                Else
                    wp_Edit()
                End If
                For Each odr_Row In odt_TaxDetails.Rows
                    odr_Row("IsDeleted") = True
                Next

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
  ''' <summary>
  ''' For calling the non- stock/product master from here
  ''' </summary>
    Private Sub btnAddNSP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddNSP.Click
        Try
            ' This form closes before the product master opens. objfrmNonStockProduct is held
            ' outside this form, so a second click only focuses the existing instance instead of
            ' creating another child of ow_Main.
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
 ''' <summary>
 ''' Refreshes the list
 ''' </summary>
    Private Sub btnRefCus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefCus.Click
        Try
            wp_Fill()
            cboNonStockProduct.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub
  ''' <summary>
  ''' For reverse calculation
  ''' </summary>
    Private Sub btnRC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRC.Click
        ' Runs only when the rate is numeric and a product is chosen. The rate goes to the dialog
        ' rounded to two places, and RCAmount comes back into txtRate after the modal dialog
        ' closes, which triggers the amount recalculation. The dialog is disposed in Finally on
        ' every path.
        Dim ofrm_RC As New frmReverseCalculation
        Try
            If IsNumeric(Trim(txtRate.Text)) And cboNonStockProduct.SelectedValue <> Nothing Then
                ofrm_RC.txtAmount.Text = CStr(Math.Round(CDbl(txtRate.Text), 2))
                ofrm_RC.ShowDialog()
                txtRate.Text = CStr(ofrm_RC.RCAmount)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ofrm_RC.Dispose()
            ofrm_RC = Nothing
        End Try
    End Sub
  ''' <summary>
  ''' Retrieve the product rates from the table 
  ''' </summary>
    Private Sub wp_RetProductRate()
        Dim ls_GetProductRate As String
        Dim ldt_DetailsTable As New DataTable
        Try
            ' Reads description and rate for the chosen ID. A null description becomes empty and a
            ' null rate becomes 0, while no matching row leaves both fields untouched. Writing
            ' txtRate also recomputes the amount.
            ls_GetProductRate = "SELECT nproDescription,nproRate FROM ProductNonStock  WHERE nproID = " & cboNonStockProduct.SelectedValue
            clsDataStore.Access.FillStatement(ls_GetProductRate, ldt_DetailsTable)
            If ldt_DetailsTable.Rows.Count > 0 Then
                If ldt_DetailsTable.Rows(0).IsNull("nproDescription") Then
                    txtDescription.Text = ""
                Else
                    txtDescription.Text = CStr(ldt_DetailsTable.Rows(0).Item("nproDescription"))
                End If

                If ldt_DetailsTable.Rows(0).IsNull("nproRate") Then
                    txtRate.Text = CStr(0)
                Else
                    txtRate.Text = CStr(ldt_DetailsTable.Rows(0).Item("nproRate"))
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ls_GetProductRate = Nothing
            ldt_DetailsTable = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Set controls for the edition
    ''' </summary>
    Private Sub wp_SetControlEdition()
        Try
            ' Edition 1 hides the reverse-calculation button, titles the form "Product", sets
            ' tooltips and resizes the rate box to 196 by 21. Every other value shows the button
            ' and titles the form "Non-Stock Product".
            Select Case lg_Edition
                Case 1
                    btnRC.Visible = False
                    Me.Text = "Product"
                    ttLBNonstockProduct.SetToolTip(btnAddNSP, "Go to Product Master")
                    ttLBNonstockProduct.SetToolTip(btnRefCus, "Refresh Product List")
                    txtRate.Size = New Size(196, 21)
                Case Else
                    btnRC.Visible = True
                    Me.Text = "Non-Stock Product"
            End Select


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub
    ''' <summary>
    ''' checking for view rights
    ''' </summary>
    Private Sub wp_CheckRightsView()
        Dim ls_sql As String
        Dim li_CanView As Boolean
        Try
            ' Reads the view right for module 21 and profile log_ProfileID, then enables btnAddNSP
            ' only when the value converts to True. If the query or conversion fails, the message
            ' is shown and the button's enabled state is left unchanged.
            ls_sql = "SELECT prigCanView FROM ProfileRights WHERE modID =  " & CStr(21) & " AND proID = " & CStr(log_ProfileID)
            li_CanView = CBool(clsDataStore.Access.GetSingleValue(ls_sql))
            If li_CanView = True Then
                btnAddNSP.Enabled = True
            Else
                btnAddNSP.Enabled = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ls_sql = Nothing
            li_CanView = Nothing
        End Try
    End Sub
End Class
End Namespace
