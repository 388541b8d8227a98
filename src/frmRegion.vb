Option Explicit On

Namespace Organizer
Public Class frmRegion
    Implements IMaster

#Region "Variables"

    ''' <summary>
    ''' The id of the region loaded into the editor. It is 0 when no region is selected: Save then
    ''' inserts and Delete refuses. It is set from grid column 0 on a row click and put back to 0 by
    ''' wp_Clear.
    ''' </summary>
    Private wl_RegID As Int64
    ''' <summary>
    ''' The rights fields are filled only by wp_CheckRightsOnLoad when log_ProfileID is not -1;
    ''' until then they stay False.
    ''' </summary>
    Private wb_Add As Boolean
    Private wb_Edit As Boolean
    Private wb_Delete As Boolean

#End Region

#Region "User Defined Function"

    ''' <summary>
    ''' The result starts True and turns False only when the trimmed name is empty, so a name of
    ''' spaces alone fails. On success the error mark is cleared, so a mark left by an earlier
    ''' failed save goes away.
    ''' </summary>
    Private Function wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid

        Try
            wf_Isvalid = True

            If Trim(txtName.Text) = "" Then
                wf_Isvalid = False
                epRegion.SetError(txtName, "Please enter a Region Name")
                txtName.Focus()
            Else
                epRegion.SetError(txtName, "")
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Function

    Private Sub wp_Add() Implements IMaster.wp_Add

        Dim StrSql As String
        Try
            ' The ? placeholders are positional, so the arguments must follow the column order:
            ' the trimmed name, then the checkbox state.
            StrSql = "INSERT INTO Region(regName, regIsActive) VALUES (?, ?)"

            clsDataStore.Access.InsertStatement(StrSql, Trim(txtName.Text), chkIsActive.Checked)
            MsgBox("Record Saved!", MsgBoxStyle.Information, "ORGANiZER")

            ' wp_Clear puts wl_RegID back to 0, so the next Save inserts again instead of updating
            ' this row. wp_Fill reloads the grid so the new region appears in name order.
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
            ' wl_RegID is passed last to match the WHERE placeholder. tsbSave_Click only routes
            ' here when wl_RegID is not 0.
            StrSql = "UPDATE Region " & _
                     "set regName = ?, regIsActive = ?" & _
                     " WHERE regID = ?"

            clsDataStore.Access.UpdateStatement(StrSql, Trim(txtName.Text), chkIsActive.Checked, wl_RegID)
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
            ' Setting wl_RegID to 0 is what switches Save back to insert mode. New regions default
            ' to active.
            wl_RegID = 0
            txtName.Clear()
            chkIsActive.CheckState = System.Windows.Forms.CheckState.Checked
            lblDisplay.Text = ""
            epRegion.SetError(txtName, "")
            txtName.Focus()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    Private Sub wp_Delete() Implements IMaster.wp_Delete

        Dim Str_SQL As String
        ' This holds count queries that CanDeleteStatements checks before the delete. Here it has
        ' one query, which looks for SerialNo rows that use this region.
        Dim Collection_Object As New Collection

        Try
            If wl_RegID = 0 Then
                MsgBox("Please select a Region to Delete", MsgBoxStyle.Exclamation, "ORGANiZER")
                Exit Sub
            End If

            If MessageBox.Show("Are you sure you want to Delete this Region ?", "About to Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                ' The id is joined in as text. Because wl_RegID is Int64, the text holds only
                ' digits and an optional sign.
                Collection_Object.Add("SELECT COUNT(1) FROM SerialNo WHERE RegID = " & CStr(wl_RegID))
                ' A False result leads to the "Card No. exists" message, so a region still used by
                ' SerialNo rows is kept.
                If clsDataStore.Access.CanDeleteStatements(Collection_Object) Then
                    Str_SQL = "DELETE FROM Region WHERE regID = ?"
                    clsDataStore.Access.DeleteStatement(Str_SQL, wl_RegID)
                    wp_Clear()
                    wp_Fill()
                Else
                    MsgBox("Region cannot be Deleted" & vbNewLine & "Card No. exists for this Region.", MsgBoxStyle.Critical, "ORGANiZER")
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
            ' Column 0 is regID and column 1 is regName. wp_AddTableStyles and grdRegion_CellClick
            ' both read the columns by these positions.
            strSQL = "SELECT regID, regName FROM Region ORDER BY regName"
            grdRegion.DataSource = clsDataStore.Access.FillStatement(strSQL)
            ' Column settings are reapplied after every rebind in this form: here, in
            ' btnSearch_Click and through btnShowAll_Click.
            wp_AddTableStyles()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    Private Sub wp_Retrieve() Implements IMaster.wp_Retrieve

        Dim SQL As String
        Dim dtable1 As New DataTable

        Try
            ' If no row comes back, for example because the region was deleted meanwhile, the text
            ' box, label and checkbox keep what they showed before.
            SQL = "SELECT * FROM Region WHERE regID = ?"
            dtable1 = clsDataStore.Access.FillStatement(SQL, wl_RegID)

            If dtable1.Rows.Count > 0 Then
                ' A DBNull name becomes an empty string. The label repeats the loaded name as a
                ' heading.
                txtName.Text = IIf(IsDBNull(dtable1.Rows(0).Item("regName")), "", dtable1.Rows(0).Item("regName"))
                lblDisplay.Text = txtName.Text
                ' A null active flag is shown as unchecked instead of raising a conversion error
                ' in CBool.
                If dtable1.Rows(0).IsNull("regIsActive") Then
                    chkIsActive.Checked = False
                Else
                    chkIsActive.Checked = CBool(dtable1.Rows(0).Item("regIsActive"))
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

    Private Sub frmRegion_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            Icon = My.Resources.GalbetiaLogo

            ' On a laptop (bg_Laptop True) no rights are read. Toolbar items 2 and 4 are disabled
            ' instead; wp_CheckRightsOnLoad ties these to the add and delete rights.
            If ModLogin.bg_Laptop = False Then
                wp_CheckRightsOnLoad()
            Else
                tsRegion.Items(2).Enabled = False
                tsRegion.Items(4).Enabled = False
            End If

            txtName.Focus()
            wp_Fill()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    Private Sub tsbNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbNew.Click

        Me.Cursor = Cursors.WaitCursor

        Try
            If ModLogin.bg_Laptop = False Then
                ' wp_CheckRightsOnLoad runs second, so for item 2 its setting (wb_Add) is the one
                ' that holds.
                wp_CheckRightsOnNew()
                wp_CheckRightsOnLoad()
            End If
            wp_Clear()
            grdRegion.ClearSelection()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub tsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSave.Click

        Try
            If wf_Isvalid() Then
                ' A wl_RegID of 0 means a new region, so it inserts; otherwise it updates the
                ' loaded row. Both paths clear the form afterwards, so rights are reapplied for
                ' new-record mode.
                If wl_RegID = 0 Then
                    wp_Add()
                Else
                    wp_Edit()
                End If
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
    ''' The handler covers both CellClick and KeyUp, so moving through the grid with the arrow keys
    ''' also loads the row. The EventArgs parameter type fits both events.
    ''' </summary>
    Private Sub grdRegion_CellClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdRegion.CellClick, grdRegion.KeyUp

        Me.Cursor = Cursors.WaitCursor

        Try
            If ModLogin.bg_Laptop = False Then
                wp_CheckRightsOnGridClick()
            End If
            ' The cursor is reset here because the early exit skips the reset at the end.
            If grdRegion.RowCount = 0 OrElse grdRegion.CurrentRow Is Nothing Then Me.Cursor = Cursors.Arrow : Exit Sub
            ' Column 0 is the hidden regID from the fill query.
            wl_RegID = CLng(grdRegion.Item(0, grdRegion.CurrentRow.Index).Value)
            wp_Retrieve()

            ' This drops a validation mark left from an earlier failed save, since a stored region
            ' is being shown.
            epRegion.SetError(txtName, "")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click

        Dim strSQL As String
        Dim vb_class As New ClsConditionBuilder

        Try
            vb_class.BaseQuery = "SELECT regID, regName FROM Region "

            If txtSearchName.Text <> "" Then
                ' A name containing any of ' * [ ] is refused before the query is built. The grid
                ' keeps its current contents.
                If BasCommon.HasSpecialChr(txtSearchName.Text) Then
                    epRegion.SetError(txtSearchName, "A search string cannot contain any of the following characters:" & vbNewLine & "',*,[,]")
                    Exit Sub
                Else
                    epRegion.SetError(txtSearchName, "")
                End If

                ' When the search box is empty, no condition is added and every region is listed,
                ' as in wp_Fill.
                vb_class.Add("regName", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSearchName.Text, Nothing, True)
            Else
                epRegion.SetError(txtSearchName, "")
            End If

            ' ORDER BY is appended after GetQuery so it follows whatever WHERE clause the builder
            ' produced.
            strSQL = vb_class.GetQuery() & " ORDER BY regName"

            grdRegion.DataSource = clsDataStore.Access.FillStatement(strSQL)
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
            epRegion.SetError(txtSearchName, "")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    Private Sub frmRegion_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        Try
            ' This drops the shared reference to this form kept in ObjectForm once the form
            ' closes.
            ObjectForm.objfrmRegion = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

#End Region

    Private Sub wp_AddTableStyles()

        Try
            With grdRegion
                ' The columns are set by position, so this depends on regID being first and
                ' regName second in both fill queries.
                .Columns(0).Visible = False
                .Columns(1).HeaderText = "Region"
                .Columns(1).Width = 400
                .Columns(1).ReadOnly = True
            End With

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    ''' <summary>
    ''' Regions come under the Parameters menu, so the Parameter module's rights govern them.
    ''' </summary>
    Private Sub wp_CheckRightsOnLoad()

        Try
            ' A log_ProfileID of -1 skips every rights check and leaves the toolbar as it was.
            If log_ProfileID <> -1 Then

                ' Items 0 and 2 follow the add right and item 4 the delete right. The region form
                ' reads the rights of eModules.Master_Parameter.
                wf_CheckModuleRights(eModules.Master_Parameter, wb_Add, wb_Edit, wb_Delete)

                tsRegion.Items(0).Enabled = wb_Add
                tsRegion.Items(2).Enabled = wb_Add
                tsRegion.Items(4).Enabled = wb_Delete

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    Private Sub wp_CheckRightsOnGridClick()

        Try
            ' Once an existing row is picked, item 2 follows the edit right instead of the add
            ' right.
            If log_ProfileID <> -1 Then tsRegion.Items(2).Enabled = wb_Edit

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    Private Sub wp_CheckRightsOnNew()

        Try
            If log_ProfileID <> -1 Then
                ' Item 2 is enabled when either the add or the edit right is held.
                If wb_Edit = True Or wb_Add = True Then tsRegion.Items(2).Enabled = True
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

End Class
End Namespace
