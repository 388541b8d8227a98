Option Explicit On

Namespace Organizer
''' <summary>
''' A master form for products: the grid lists every product, a click loads one into the fields, and
''' Save adds or updates depending on wl_ProID. Delete is refused while other tables still name the
''' product. When ModLogin.bg_Laptop is False, the toolbar buttons follow the Master_Product rights.
''' When it is True, items 2 and 4 are turned off instead.
''' </summary>
Public Class frmProduct
    Implements IMaster

#Region "Variables"

    ''' <summary>
    ''' The proID of the product shown in the fields, or 0 for a new one. tsbSave_Click reads it to
    ''' choose between wp_Add and wp_Edit. wp_Clear sets it back to 0, and a grid click sets it from
    ''' the hidden first column.
    ''' </summary>
    Private wl_ProID As Int64
    ''' <summary>
    ''' The rights that wp_CheckRightsOnLoad gets back from wf_CheckModuleRights. The grid-click and
    ''' New handlers reuse them later. They stay False when the rights path never runs.
    ''' </summary>
    Private wb_Add As Boolean
    Private wb_Edit As Boolean
    Private wb_Delete As Boolean

#End Region

#Region "User Defined Function"

    ''' <summary>
    ''' Every check runs, even after one fails, so all bad fields get their error marks at once. The
    ''' focus ends on the last field that failed, because each failing check moves the focus.
    ''' </summary>
    Private Function wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid

        Try
            wf_Isvalid = True

            ' A name made only of spaces counts as empty, the same way wp_Add and wp_Edit trim it
            ' before saving.
            If Trim(txtName.Text) = "" Then
                wf_Isvalid = False
                epProduct.SetError(txtName, "Please enter a Product Name")
                txtName.Focus()
            Else
                epProduct.SetError(txtName, "")
            End If

            ' Warranty, rate and service charge may be left blank. Only text that is not numeric
            ' fails, because wf_IsNumber accepts an empty box.
            If Not wf_IsNumber(txtWarranty, "Please enter a valid Warranty") Then wf_Isvalid = False
            If Not wf_IsNumber(txtStreetPrice, "Please enter a valid Rate") Then wf_Isvalid = False
            If Not wf_IsNumber(txtServiceCharges, "Please enter a valid Service Charge") Then wf_Isvalid = False

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Function

    ''' <summary>
    ''' True when the box is empty or holds a number; else marks it with the message.
    ''' </summary>
    Private Function wf_IsNumber(ByVal Box As TextBox, ByVal Message As String) As Boolean
        ' Example: "" and "12.5" pass and clear the mark; "12a" fails and gets the message. Both
        ' sides of And are evaluated, which is harmless here.
        If Trim(Box.Text) <> "" And Not IsNumeric(Box.Text) Then
            epProduct.SetError(Box, Message)
            Box.Focus()
            Return False
        End If
        epProduct.SetError(Box, "")
        Return True
    End Function

    ''' <summary>
    ''' The ID chosen in a list, 0 when none is chosen.
    ''' </summary>
    Private Function wf_ListID(ByVal Cbo As ComboBox) As Int64
        ' A list with nothing chosen gives 0, so a product saved without a brand, capacity or
        ' stock type stores 0 in that column. wp_SelectID turns 0 back into "nothing chosen" when
        ' the product is reloaded.
        If Cbo.SelectedIndex = -1 Then Return 0
        Return CLng(Cbo.SelectedValue)
    End Function

    Private Sub wp_Add() Implements IMaster.wp_Add

        Dim StrSql As String
        Try
            ' The order of the ? marks must match the order of the values passed below, because
            ' the values are bound by position, not by name.
            StrSql = "INSERT INTO Product(" & _
                                          "pcoID," & _
                                          "proName," & _
                                          "proCapacity_lstID," & _
                                          "proType_lstID," & _
                                          "proWarranty," & _
                                          "proStreetPrice," & _
                                          "proServiceCharges," & _
                                          "proGenerateCard," & _
                                          "proPMServiceRequired," & _
                                          "proIsActive" & _
                                          ") VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"

            ' The three numeric boxes have already passed wf_IsNumber, so Val reads a number from
            ' each. The three check boxes are stored as Booleans.
            clsDataStore.Access.InsertStatement(StrSql, wf_ListID(cboPCompany), Trim(txtName.Text), wf_ListID(cboCapacity), _
                                                wf_ListID(cboStockType), Val(txtWarranty.Text), Val(txtStreetPrice.Text), _
                                                Val(txtServiceCharges.Text), chkGenerateCard.Checked, chkPMService.Checked, _
                                                chkIsActive.Checked)
            MsgBox("Record Saved!", MsgBoxStyle.Information, "ORGANiZER")

            ' The fields are reset only after a successful insert. wp_Clear sets wl_ProID back to
            ' 0, so the next Save adds another product, and wp_Fill reloads the grid with the new
            ' row.
            wp_Clear()
            wp_Fill()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            StrSql = Nothing
        End Try

    End Sub

    Private Sub wp_Edit() Implements IMaster.wp_Edit

        Dim StrSql As String
        Try
            ' Here the name comes before the brand, unlike the insert, and proID comes last. The
            ' value list below follows this same order.
            StrSql = "UPDATE Product " & _
                     "set proName = ?" & _
                     ", pcoID = ?" & _
                     ", proCapacity_lstID = ?" & _
                     ", proType_lstID = ?" & _
                     ", proWarranty = ?" & _
                     ", proStreetPrice = ?" & _
                     ", proServiceCharges = ?" & _
                     ", proGenerateCard = ?" & _
                     ", proPMServiceRequired = ?" & _
                     ", proIsActive = ?" & _
                     " WHERE proID = ?"

            ' wl_ProID fills the final WHERE marker, so only the product that was loaded into the
            ' fields is changed.
            clsDataStore.Access.UpdateStatement(StrSql, Trim(txtName.Text), wf_ListID(cboPCompany), wf_ListID(cboCapacity), _
                                                wf_ListID(cboStockType), Val(txtWarranty.Text), Val(txtStreetPrice.Text), _
                                                Val(txtServiceCharges.Text), chkGenerateCard.Checked, chkPMService.Checked, _
                                                chkIsActive.Checked, wl_ProID)
            MsgBox("Record Saved!", MsgBoxStyle.Information, "ORGANiZER")
            wp_Clear()
            wp_Fill()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            StrSql = Nothing
        End Try

    End Sub

    Private Sub wp_Clear() Implements IMaster.wp_Clear

        Try
            wl_ProID = 0
            txtName.Clear()
            txtWarranty.Clear()
            txtStreetPrice.Clear()
            txtServiceCharges.Clear()
            ' Moving to the first item and then to -1 leaves nothing chosen. The Items.Count guard
            ' is needed because setting SelectedIndex to 0 on an empty list throws.
            If cboPCompany.Items.Count > 0 Then cboPCompany.SelectedIndex = 0 : cboPCompany.SelectedIndex = -1
            If cboCapacity.Items.Count > 0 Then cboCapacity.SelectedIndex = 0 : cboCapacity.SelectedIndex = -1
            If cboStockType.Items.Count > 0 Then cboStockType.SelectedIndex = 0 : cboStockType.SelectedIndex = -1
            ' These are the defaults for a new product: a card is generated, no PM service is
            ' needed, and the product is active.
            chkGenerateCard.Checked = True
            chkPMService.Checked = False
            chkIsActive.CheckState = System.Windows.Forms.CheckState.Checked
            lblDisplay.Text = ""
            epProduct.SetError(txtName, "")
            epProduct.SetError(txtWarranty, "")
            epProduct.SetError(txtStreetPrice, "")
            epProduct.SetError(txtServiceCharges, "")
            txtName.Focus()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    ''' <summary>
    ''' The checks run in this order: a product must be selected, the user must confirm, then there
    ''' must be no references. Only after all three does the product row go.
    ''' </summary>
    Private Sub wp_Delete() Implements IMaster.wp_Delete

        Dim Str_SQL As String
        Dim Collection_Object As New Collection

        Try
            If wl_ProID = 0 Then
                MsgBox("Please select a Product to Delete", MsgBoxStyle.Exclamation, "ORGANiZER")
                Exit Sub
            End If

            If MessageBox.Show("Are you sure you want to Delete this Product ?", "About to Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                ' One COUNT query is built for each table that stores a proID. The ID comes from
                ' the grid's first column as a Long, so it is written straight into the text.
                For Each ls_Table As String In New String() {"OrderDetail", "poDetail", "dcDetail", "BillDetails", "SerialNo"}
                    Collection_Object.Add("SELECT COUNT(1) FROM " & ls_Table & " WHERE proID = " & CStr(wl_ProID))
                Next
                ' When CanDeleteStatements turns the queries down, the product stays. The message
                ' explains that orders, bills or cards still name it.
                If clsDataStore.Access.CanDeleteStatements(Collection_Object) Then
                    Str_SQL = "DELETE FROM Product WHERE proID = ?"
                    clsDataStore.Access.DeleteStatement(Str_SQL, wl_ProID)
                    wp_Clear()
                    wp_Fill()
                Else
                    MsgBox("Product cannot be Deleted" & vbNewLine & "Orders, Bills or Cards exist for this Product.", MsgBoxStyle.Critical, "ORGANiZER")
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            Str_SQL = Nothing
            Collection_Object = Nothing
        End Try

    End Sub

    Private Sub wp_Fill() Implements IMaster.wp_Fill

        Dim strSQL As String

        Try
            ' The column order proID, proName, pcoName, proStreetPrice is what wp_AddTableStyles
            ' styles by index. A LEFT JOIN keeps products whose pcoID has no ParentCompany row,
            ' such as the 0 stored when no brand was chosen.
            strSQL = "SELECT Product.proID, Product.proName, ParentCompany.pcoName, Product.proStreetPrice " & _
                     "FROM Product LEFT JOIN ParentCompany ON Product.pcoID = ParentCompany.pcoID ORDER BY Product.proName"
            grdProduct.DataSource = clsDataStore.Access.FillStatement(strSQL)
            wp_AddTableStyles()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    ''' <summary>
    ''' Reads the product row for wl_ProID into the fields. If no row matches, the fields keep what
    ''' they held before.
    ''' </summary>
    Private Sub wp_Retrieve() Implements IMaster.wp_Retrieve

        Dim SQL As String
        Dim dtable1 As New DataTable

        Try
            SQL = "SELECT * FROM Product WHERE proID = ?"
            dtable1 = clsDataStore.Access.FillStatement(SQL, wl_ProID)

            If dtable1.Rows.Count > 0 Then
                ' A NULL column becomes an empty box or an unticked check box, so a row with
                ' missing values still loads.
                txtName.Text = IIf(IsDBNull(dtable1.Rows(0).Item("proName")), "", dtable1.Rows(0).Item("proName"))
                lblDisplay.Text = txtName.Text
                With dtable1.Rows(0)
                    ' The stored IDs are put back into the three lists through wp_SelectID. A
                    ' stored 0 or NULL leaves that list with nothing chosen.
                    wp_SelectID(cboPCompany, .Item("pcoID"))
                    wp_SelectID(cboCapacity, .Item("proCapacity_lstID"))
                    wp_SelectID(cboStockType, .Item("proType_lstID"))
                    txtWarranty.Text = IIf(IsDBNull(.Item("proWarranty")), "", .Item("proWarranty"))
                    txtStreetPrice.Text = IIf(IsDBNull(.Item("proStreetPrice")), "", .Item("proStreetPrice"))
                    txtServiceCharges.Text = IIf(IsDBNull(.Item("proServiceCharges")), "", .Item("proServiceCharges"))
                    chkGenerateCard.Checked = Not .IsNull("proGenerateCard") AndAlso CBool(.Item("proGenerateCard"))
                    chkPMService.Checked = Not .IsNull("proPMServiceRequired") AndAlso CBool(.Item("proPMServiceRequired"))
                End With
                ' A NULL active flag shows as inactive. Saving the form again then writes False
                ' for it.
                If dtable1.Rows(0).IsNull("proIsActive") Then
                    chkIsActive.Checked = False
                Else
                    chkIsActive.Checked = CBool(dtable1.Rows(0).Item("proIsActive"))
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            SQL = Nothing : dtable1 = Nothing
        End Try

    End Sub

#End Region

#Region "Form Events"

    Private Sub frmProduct_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            Icon = My.Resources.GalbetiaLogo

            ' When bg_Laptop is True, the rights are never read, so wb_Add, wb_Edit and wb_Delete
            ' stay False. Toolbar items 2 and 4 are switched off directly instead.
            If ModLogin.bg_Laptop = False Then
                wp_CheckRightsOnLoad()
            Else
                tsProduct.Items(2).Enabled = False
                tsProduct.Items(4).Enabled = False
            End If

            txtName.Focus()
            ' The three lists must be filled before wp_Clear runs, because wp_Clear only resets a
            ' list that already has items. Each query passes True for its lstIsActive or
            ' pcoIsActive marker, so only active entries are offered.
            wp_FillList(cboPCompany, "SELECT pcoID, pcoName FROM ParentCompany WHERE pcoIsActive = ? ORDER BY pcoName", True)
            ' The parent type of the sysChild rows is an esysParent value. It is converted to a
            ' number and joined into the SQL text; only lstIsActive is a bound parameter.
            wp_FillList(cboCapacity, "SELECT lstID, lstName FROM sysChild WHERE pstID = " & CLng(esysParent.Capacity) & " AND lstIsActive = ? ORDER BY lstName", True)
            wp_FillList(cboStockType, "SELECT lstID, lstName FROM sysChild WHERE pstID = " & CLng(esysParent.StockType) & " AND lstIsActive = ? ORDER BY lstName", True)
            wp_Clear()
            wp_Fill()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    Private Sub tsbNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbNew.Click

        Me.Cursor = Cursors.WaitCursor

        Try
            If ModLogin.bg_Laptop = False Then
                ' wp_CheckRightsOnNew may switch item 2 on, but wp_CheckRightsOnLoad runs right
                ' after and sets item 2 back to the add right.
                wp_CheckRightsOnNew()
                wp_CheckRightsOnLoad()
            End If
            wp_Clear()
            grdProduct.ClearSelection()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub tsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSave.Click

        Try
            If wf_Isvalid() Then
                ' wl_ProID 0 means the fields hold a new product; any other value updates the
                ' product loaded from the grid.
                If wl_ProID = 0 Then
                    wp_Add()
                Else
                    wp_Edit()
                End If
                ' The rights are read again after saving, so the buttons go back to the state they
                ' had on load.
                wp_CheckRightsOnLoad()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    Private Sub tsbDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbDelete.Click

        Me.Cursor = Cursors.WaitCursor

        Try
            wp_Delete()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub tsbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClose.Click

        Try
            Me.Close()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    ''' <summary>
    ''' This also handles KeyUp, so moving through the grid with the keys reloads the fields just as
    ''' a click does.
    ''' </summary>
    Private Sub grdProduct_CellClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdProduct.CellClick, grdProduct.KeyUp

        Me.Cursor = Cursors.WaitCursor

        Try
            If ModLogin.bg_Laptop = False Then
                wp_CheckRightsOnGridClick()
            End If
            ' An empty grid, or one with no current row, leaves the fields as they are.
            If grdProduct.RowCount = 0 OrElse grdProduct.CurrentRow Is Nothing Then Me.Cursor = Cursors.Arrow : Exit Sub
            ' Column 0 is the hidden proID, as set up in wp_AddTableStyles. Its value decides
            ' which product wp_Retrieve loads.
            wl_ProID = CLng(grdProduct.Item(0, grdProduct.CurrentRow.Index).Value)
            wp_Retrieve()

            epProduct.SetError(txtName, "")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click

        Dim strSQL As String
        Dim vb_class As New ClsConditionBuilder

        Try
            ' This must select the same four columns, in the same order, as wp_Fill, because
            ' wp_AddTableStyles styles both results by column index.
            vb_class.BaseQuery = "SELECT Product.proID, Product.proName, ParentCompany.pcoName, Product.proStreetPrice " & _
                                 "FROM Product LEFT JOIN ParentCompany ON Product.pcoID = ParentCompany.pcoID "

            If txtSearchName.Text <> "" Then
                ' A name holding any of ' * [ ] is marked with an error and the search stops,
                ' leaving the grid unchanged.
                If BasCommon.HasSpecialChr(txtSearchName.Text) Then
                    epProduct.SetError(txtSearchName, "A search string cannot contain any of the following characters:" & vbNewLine & "',*,[,]")
                    Exit Sub
                Else
                    epProduct.SetError(txtSearchName, "")
                End If

                ' The typed text is added as a Contains condition on the product name. With an
                ' empty box, no condition is added and the grid shows every product.
                vb_class.Add("Product.proName", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSearchName.Text, Nothing, True)
            Else
                epProduct.SetError(txtSearchName, "")
            End If

            strSQL = vb_class.GetQuery() & " ORDER BY Product.proName"

            grdProduct.DataSource = clsDataStore.Access.FillStatement(strSQL)
            wp_AddTableStyles()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            strSQL = Nothing : vb_class = Nothing
        End Try

    End Sub

    Private Sub btnShowAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowAll.Click

        Try
            wp_Fill()
            epProduct.SetError(txtSearchName, "")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    ''' <summary>
    ''' The shared ObjectForm.objfrmProduct reference is cleared when the form closes.
    ''' </summary>
    Private Sub frmProduct_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        Try
            ObjectForm.objfrmProduct = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

#End Region

    ''' <summary>
    ''' The columns are styled by position, so it assumes the four-column layout of wp_Fill and
    ''' btnSearch_Click. The first column, proID, stays hidden because the grid-click handler reads
    ''' it.
    ''' </summary>
    Private Sub wp_AddTableStyles()

        Try
            With grdProduct
                .Columns(0).Visible = False
                .Columns(1).HeaderText = "Name"
                .Columns(1).Width = 220
                .Columns(2).HeaderText = "Brand"
                .Columns(2).Width = 300
                .Columns(3).HeaderText = "Rate"
                .Columns(3).Width = 119
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            End With

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    ''' <summary>
    ''' Fills a list from a query of ID and name (with its ? values), none chosen.
    ''' </summary>
    Private Sub wp_FillList(ByVal Cbo As ComboBox, ByVal SQL As String, ByVal ParamArray Values() As Object)

        Try
            ' The query's first column becomes the list's value and its second becomes the text
            ' shown. Any query given here must put the ID first and the name second.
            Dim ldt_List As DataTable = clsDataStore.Access.FillStatement(SQL, Values)
            Cbo.DataSource = ldt_List
            Cbo.DisplayMember = ldt_List.Columns(1).ColumnName
            Cbo.ValueMember = ldt_List.Columns(0).ColumnName
            Cbo.SelectedIndex = -1

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    Private Sub wp_SelectID(ByVal Cbo As ComboBox, ByVal ID As Object)
        ' Treats DBNull and 0 alike as "nothing chosen", to match wf_ListID, which saves 0 for an
        ' empty list. Any other ID is selected by its value.
        If IsDBNull(ID) OrElse CLng(ID) = 0 Then
            Cbo.SelectedIndex = -1
        Else
            Cbo.SelectedValue = ID
        End If
    End Sub

    Private Sub wp_CheckRightsOnLoad()

        Try
            ' Rights are only looked up when log_ProfileID is not -1. For -1, the buttons keep
            ' whatever state they already have.
            If log_ProfileID <> -1 Then

                wf_CheckModuleRights(eModules.Master_Product, wb_Add, wb_Edit, wb_Delete)

                ' Items 0 and 2 follow the add right and item 4 follows the delete right. On a
                ' grid click, wp_CheckRightsOnGridClick sets item 2 to the edit right instead.
                tsProduct.Items(0).Enabled = wb_Add
                tsProduct.Items(2).Enabled = wb_Add
                tsProduct.Items(4).Enabled = wb_Delete

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    Private Sub wp_CheckRightsOnGridClick()

        Try
            ' Applies once a row is loaded: item 2 now follows the edit right rather than the add
            ' right.
            If log_ProfileID <> -1 Then tsProduct.Items(2).Enabled = wb_Edit

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    Private Sub wp_CheckRightsOnNew()

        Try
            If log_ProfileID <> -1 Then
                ' Item 2 is switched on when the user holds either the add or the edit right;
                ' otherwise it is left as it was.
                If wb_Edit = True Or wb_Add = True Then tsProduct.Items(2).Enabled = True
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

End Class
End Namespace
