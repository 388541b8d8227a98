Option Explicit On

Namespace Organizer
''' <summary>
''' Keeps the ProductNonStock list. The grid shows all or searched products, and a click or key
''' press loads one into the fields through wl_NProID. Save inserts or updates by that ID, and
''' Delete removes the product only after the reference check allows it. Toolbar items 0, 2 and 4
''' are enabled from the user's module rights, which several actions reapply.
''' </summary>
Public Class frmNonStockProduct
    Implements IMaster

#Region "Variables"

    ''' <summary>
    ''' Zero means a new product, so Save inserts; otherwise it holds the nproID read from hidden
    ''' column 0 of the clicked grid row.
    ''' </summary>
    Private wl_NProID As Int64
    ''' <summary>
    ''' Filled by wf_CheckModuleRights in wp_CheckRightsOnLoad and read by the other rights methods
    ''' to enable toolbar items.
    ''' </summary>
    Private wb_Add As Boolean
    Private wb_Edit As Boolean
    Private wb_Delete As Boolean

#End Region

#Region "User Defined Function"

    Private Function wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid

        Try
            ' Both checks always run, so each error icon is set or cleared on the same pass; the
            ' last failing box keeps focus.
            wf_Isvalid = True

            If Trim(txtName.Text) = "" Then
                wf_Isvalid = False
                epNonStockProduct.SetError(txtName, "Please enter a Product Name")
                txtName.Focus()
            Else
                epNonStockProduct.SetError(txtName, "")
            End If

            ' The rate is optional; a blank one is stored as 0 by Val in wp_Add and wp_Edit.
            If Trim(txtRate.Text) <> "" And Not IsNumeric(txtRate.Text) Then
                wf_Isvalid = False
                epNonStockProduct.SetError(txtRate, "Please enter a valid Rate")
                txtRate.Focus()
            Else
                epNonStockProduct.SetError(txtRate, "")
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Function

    Private Sub wp_Add() Implements IMaster.wp_Add

        Dim StrSql As String
        Try
            StrSql = "INSERT INTO ProductNonStock(nproName, nproDescription, nproRate, nproIsActive) VALUES (?, ?, ?, ?)"

            ' Values fill the ? placeholders by position. chkIsActive is checked again by
            ' wp_Clear, so new products start active unless the box is unticked.
            clsDataStore.Access.InsertStatement(StrSql, Trim(txtName.Text), Trim(txtDescription.Text), Val(txtRate.Text), chkIsActive.Checked)
            MsgBox("Record Saved!", MsgBoxStyle.Information, "ORGANiZER")

            ' wp_Clear zeroes wl_NProID, so the next Save adds again; wp_Fill then reloads the
            ' grid so the new row appears in name order.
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
            StrSql = "UPDATE ProductNonStock " & _
                     "set nproName = ?, nproDescription = ?, nproRate = ?, nproIsActive = ?" & _
                     " WHERE nproID = ?"

            ' wl_NProID goes last because it fills the WHERE placeholder.
            clsDataStore.Access.UpdateStatement(StrSql, Trim(txtName.Text), Trim(txtDescription.Text), Val(txtRate.Text), chkIsActive.Checked, wl_NProID)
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
            ' Resetting the ID here is what makes the next Save an insert.
            wl_NProID = 0
            txtName.Clear()
            txtDescription.Clear()
            txtRate.Clear()
            chkIsActive.CheckState = System.Windows.Forms.CheckState.Checked
            ' lblDisplay shows the name of the loaded product and is emptied along with the
            ' fields.
            lblDisplay.Text = ""
            epNonStockProduct.SetError(txtName, "")
            epNonStockProduct.SetError(txtRate, "")
            txtName.Focus()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    Private Sub wp_Delete() Implements IMaster.wp_Delete

        Dim Str_SQL As String
        Dim Collection_Object As New Collection

        Try
            ' Zero means nothing was picked from the grid.
            If wl_NProID = 0 Then
                MsgBox("Please select a Product to Delete", MsgBoxStyle.Exclamation, "ORGANiZER")
                Exit Sub
            End If

            If MessageBox.Show("Are you sure you want to Delete this Product ?", "About to Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                ' One COUNT query per table that can hold lines for a non-stock product is
                ' collected for CanDeleteStatements.
                For Each ls_Table As String In New String() {"poDetailNonStock", "dcDetailNonStock", "BillDetailsNonStock", _
                                                             "BillDetailsOthers", "BillDetailService"}
                    ' The ID is an Int64 written into the text directly: ID 7 gives "... WHERE
                    ' nproID = 7".
                    Collection_Object.Add("SELECT COUNT(1) FROM " & ls_Table & " WHERE nproID = " & CStr(wl_NProID))
                Next
                ' When CanDeleteStatements does not allow the delete, the product stays and the
                ' message below names orders or bills as the reason.
                If clsDataStore.Access.CanDeleteStatements(Collection_Object) Then
                    Str_SQL = "DELETE FROM ProductNonStock WHERE nproID = ?"
                    clsDataStore.Access.DeleteStatement(Str_SQL, wl_NProID)
                    ' Clear and refill so the deleted product leaves both the fields and the grid.
                    wp_Clear()
                    wp_Fill()
                Else
                    MsgBox("Product cannot be Deleted" & vbNewLine & "Orders or Bills exist for this Product.", MsgBoxStyle.Critical, "ORGANiZER")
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
            ' The column order must match wp_AddTableStyles, which styles columns by position.
            strSQL = "SELECT nproID, nproName, nproDescription, nproRate FROM ProductNonStock ORDER BY nproName"
            grdNonStockProduct.DataSource = clsDataStore.Access.FillStatement(strSQL)
            ' Rebinding creates the columns anew, so the styles are applied again after every
            ' fill.
            wp_AddTableStyles()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    Private Sub wp_Retrieve() Implements IMaster.wp_Retrieve

        Dim SQL As String
        Dim dtable1 As New DataTable

        Try
            SQL = "SELECT * FROM ProductNonStock WHERE nproID = ?"
            dtable1 = clsDataStore.Access.FillStatement(SQL, wl_NProID)

            ' If no row comes back, the fields stay as they were, with wl_NProID still set.
            If dtable1.Rows.Count > 0 Then
                ' Null columns show as empty text, and lblDisplay repeats the loaded name.
                txtName.Text = IIf(IsDBNull(dtable1.Rows(0).Item("nproName")), "", dtable1.Rows(0).Item("nproName"))
                lblDisplay.Text = txtName.Text
                txtDescription.Text = IIf(IsDBNull(dtable1.Rows(0).Item("nproDescription")), "", dtable1.Rows(0).Item("nproDescription"))
                txtRate.Text = IIf(IsDBNull(dtable1.Rows(0).Item("nproRate")), "", dtable1.Rows(0).Item("nproRate"))
                ' A null active flag reads as inactive.
                If dtable1.Rows(0).IsNull("nproIsActive") Then
                    chkIsActive.Checked = False
                Else
                    chkIsActive.Checked = CBool(dtable1.Rows(0).Item("nproIsActive"))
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

    Private Sub frmNonStockProduct_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            Icon = My.Resources.GalbetiaLogo

            ' Off a laptop, the rights decide the toolbar. On a laptop, items 2 and 4 are disabled
            ' without a rights check; wp_CheckRightsOnLoad ties those items to wb_Add and
            ' wb_Delete.
            If ModLogin.bg_Laptop = False Then
                wp_CheckRightsOnLoad()
            Else
                tsNonStockProduct.Items(2).Enabled = False
                tsNonStockProduct.Items(4).Enabled = False
            End If

            txtName.Focus()
            wp_Fill()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    Private Sub tsbNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbNew.Click

        ' The cursor is reset after the Try, and the Try catches every exception, so the wait
        ' cursor is always restored.
        Me.Cursor = Cursors.WaitCursor

        Try
            If ModLogin.bg_Laptop = False Then
                ' Order matters: wp_CheckRightsOnLoad runs last and sets item 2 to wb_Add, after
                ' wp_CheckRightsOnNew may have enabled it.
                wp_CheckRightsOnNew()
                wp_CheckRightsOnLoad()
            End If
            wp_Clear()
            grdNonStockProduct.ClearSelection()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub tsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSave.Click

        Try
            ' Invalid input stops here, with the error icons set by wf_Isvalid.
            If wf_Isvalid() Then
                If wl_NProID = 0 Then
                    wp_Add()
                Else
                    wp_Edit()
                End If
                ' Rights are reapplied after saving, so item 2 returns to wb_Add after a grid
                ' click had set it to wb_Edit.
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
    ''' Also handles KeyUp, so moving through the grid with the keyboard loads the current row; the
    ''' plain EventArgs parameter lets one method serve both events.
    ''' </summary>
    Private Sub grdNonStockProduct_CellClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdNonStockProduct.CellClick, grdNonStockProduct.KeyUp

        Me.Cursor = Cursors.WaitCursor

        Try
            If ModLogin.bg_Laptop = False Then
                ' Rights are applied before the empty-grid check, so item 2 follows wb_Edit even
                ' when no row gets loaded.
                wp_CheckRightsOnGridClick()
            End If
            ' Guards against an empty grid or no current row. The cursor is restored before
            ' leaving, since the reset at the end is skipped.
            If grdNonStockProduct.RowCount = 0 OrElse grdNonStockProduct.CurrentRow Is Nothing Then Me.Cursor = Cursors.Arrow : Exit Sub
            ' Column 0 is the hidden nproID.
            wl_NProID = CLng(grdNonStockProduct.Item(0, grdNonStockProduct.CurrentRow.Index).Value)
            wp_Retrieve()

            ' Only the name error is cleared; a rate error icon stays until the next validation or
            ' wp_Clear.
            epNonStockProduct.SetError(txtName, "")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click

        Dim strSQL As String
        Dim vb_class As New ClsConditionBuilder

        Try
            ' Same columns as wp_Fill, so wp_AddTableStyles still fits the result.
            vb_class.BaseQuery = "SELECT nproID, nproName, nproDescription, nproRate FROM ProductNonStock "

            If txtSearchName.Text <> "" Then
                ' Text containing any of the characters in the message is refused before a query
                ' is built, and the grid keeps its current rows.
                If BasCommon.HasSpecialChr(txtSearchName.Text) Then
                    epNonStockProduct.SetError(txtSearchName, "A search string cannot contain any of the following characters:" & vbNewLine & "',*,[,]")
                    Exit Sub
                Else
                    epNonStockProduct.SetError(txtSearchName, "")
                End If

                ' Adds a Contains condition on nproName for the typed text; an empty box adds no
                ' condition.
                vb_class.Add("nproName", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSearchName.Text, Nothing, True)
            Else
                epNonStockProduct.SetError(txtSearchName, "")
            End If

            ' The sort is appended after the conditions, giving the same order as wp_Fill.
            strSQL = vb_class.GetQuery() & " ORDER BY nproName"

            grdNonStockProduct.DataSource = clsDataStore.Access.FillStatement(strSQL)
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
            ' The search box keeps its text; only its error icon is cleared.
            epNonStockProduct.SetError(txtSearchName, "")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    Private Sub frmNonStockProduct_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        Try
            ' Clears the shared reference so it no longer points at this closing form.
            ObjectForm.objfrmNonStockProduct = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

#End Region

    Private Sub wp_AddTableStyles()

        Try
            With grdNonStockProduct
                ' nproID stays in the grid, hidden, because CellClick reads it from column 0.
                .Columns(0).Visible = False
                .Columns(1).HeaderText = "Name"
                .Columns(1).Width = 220
                .Columns(2).HeaderText = "Description"
                .Columns(2).Width = 300
                .Columns(3).HeaderText = "Rate"
                .Columns(3).Width = 119
                ' Rate is right-aligned as a number.
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            End With

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    Private Sub wp_CheckRightsOnLoad()

        Try
            ' With profile -1, no rights are read and the toolbar keeps its current state.
            If log_ProfileID <> -1 Then

                wf_CheckModuleRights(eModules.Master_NonStock, wb_Add, wb_Edit, wb_Delete)

                ' Items 0 and 2 both follow the add right, and item 4 follows the delete right.
                tsNonStockProduct.Items(0).Enabled = wb_Add
                tsNonStockProduct.Items(2).Enabled = wb_Add
                tsNonStockProduct.Items(4).Enabled = wb_Delete

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    Private Sub wp_CheckRightsOnGridClick()

        Try
            ' Picking an existing product makes item 2 follow the edit right, so a user who may
            ' edit but not add can still save changes.
            If log_ProfileID <> -1 Then tsNonStockProduct.Items(2).Enabled = wb_Edit

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    Private Sub wp_CheckRightsOnNew()

        Try
            If log_ProfileID <> -1 Then
                ' Only ever enables item 2, never disables it; in tsbNew_Click,
                ' wp_CheckRightsOnLoad then decides its final state.
                If wb_Edit = True Or wb_Add = True Then tsNonStockProduct.Items(2).Enabled = True
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

End Class
End Namespace
