Option Explicit On

Namespace Organizer
Public Class frmParameter
    Implements IMaster

#Region "Variables"

    ''' <summary>
    ''' Key (sysChild lstID) of the entry loaded into the editor. 0 means none is loaded:
    ''' tsbSave_Click then inserts instead of updating, and wp_Delete refuses. A grid click sets it,
    ''' and wp_Clear and a type change reset it.
    ''' </summary>
    Private wl_LstID As Int64
    ''' <summary>
    ''' The three rights flags are filled only by wf_CheckModuleRights in wp_CheckRightsOnLoad. In
    ''' laptop mode, or when log_ProfileID is -1, they stay False.
    ''' </summary>
    Private wb_Add As Boolean
    Private wb_Edit As Boolean
    Private wb_Delete As Boolean
    ''' <summary>
    ''' True only while wp_FillType binds cboType. Binding raises SelectedIndexChanged, and this
    ''' flag stops that handler from clearing the editor and refilling the grid halfway through.
    ''' </summary>
    Private bw_Loading As Boolean

#End Region

#Region "User Defined Function"

    ''' <summary>
    ''' Checks the type first and the name second. A missing type ends the check at once, so only
    ''' its error icon shows and focus stays on the combo. A missing name still lets the name's
    ''' error be set after the type passed.
    ''' </summary>
    Private Function wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid

        Try
            wf_Isvalid = True

            ' The type is required because wp_Add writes cboType.SelectedValue as the new row's
            ' pstID.
            If cboType.SelectedIndex = -1 Then
                wf_Isvalid = False
                epParameter.SetError(cboType, "Please select a Parameter Type")
                cboType.Focus()
                Exit Function
            Else
                ' Setting an empty message removes an error icon left by an earlier failed Save.
                epParameter.SetError(cboType, "")
            End If

            ' Trim makes a name of only spaces count as empty, so "   " is rejected.
            If Trim(txtName.Text) = "" Then
                wf_Isvalid = False
                epParameter.SetError(txtName, "Please enter a Parameter Name")
                txtName.Focus()
            Else
                epParameter.SetError(txtName, "")
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Function

    Private Sub wp_Add() Implements IMaster.wp_Add

        Dim StrSql As String
        Try
            ' The values are bound in placeholder order: the selected type as pstID, the trimmed
            ' name, then the active flag.
            StrSql = "INSERT INTO sysChild(pstID, lstName, lstIsActive) VALUES (?, ?, ?)"

            clsDataStore.Access.InsertStatement(StrSql, CLng(cboType.SelectedValue), Trim(txtName.Text), chkIsActive.Checked)
            MsgBox("Record Saved!", MsgBoxStyle.Information, "ORGANiZER")

            ' wp_Clear sets wl_LstID back to 0, so a second Save inserts another row rather than
            ' updating this one. wp_Fill then reloads the grid for the current type, so the new
            ' entry is listed.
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
            ' pstID is not updated. Because changing cboType resets wl_LstID, an edit always
            ' targets an entry of the type currently listed.
            StrSql = "UPDATE sysChild " & _
                     "set lstName = ?, lstIsActive = ?" & _
                     " WHERE lstID = ?"

            ' The key comes last to match the WHERE placeholder after the two SET values.
            clsDataStore.Access.UpdateStatement(StrSql, Trim(txtName.Text), chkIsActive.Checked, wl_LstID)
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
            ' Resetting the key to 0 is what turns the next Save into an insert. New entries start
            ' active, and only txtName's error is cleared; cboType keeps any error it has.
            wl_LstID = 0
            txtName.Clear()
            chkIsActive.CheckState = System.Windows.Forms.CheckState.Checked
            lblDisplay.Text = ""
            epParameter.SetError(txtName, "")
            txtName.Focus()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    Private Sub wp_Delete() Implements IMaster.wp_Delete

        Dim Str_SQL As String
        Dim Collection_Object As New Collection

        Try
            ' 0 means no grid row has been picked since the last clear.
            If wl_LstID = 0 Then
                MsgBox("Please select a Parameter to Delete", MsgBoxStyle.Exclamation, "ORGANiZER")
                Exit Sub
            End If

            If MessageBox.Show("Are you sure you want to Delete this Parameter ?", "About to Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                For Each ls_Column As String In New String() {"Product.proCapacity_lstID", "Product.proType_lstID", _
                                                              "Customer.cusPriority_LstID", "Customer.cusType_LstID", _
                                                              "SerialNo.srnWarrantyType_lstID", "OrderHeader.orhPaymentType_lstID", _
                                                              "poHeader.pohPaymentType_lstID", "poHeaderNonStock.npohPaymentType_lstID", _
                                                              "ParentPayment.ppaPaymentType_lstID", "Payment.payPaymentType_lstID"}
                    ' Each entry is Table.Column, and the part before the dot names the table. For
                    ' "Customer.cusType_LstID" with wl_LstID 7 this gives "SELECT COUNT(1) FROM
                    ' Customer WHERE Customer.cusType_LstID = 7".
                    Collection_Object.Add("SELECT COUNT(1) FROM " & ls_Column.Split("."c)(0) & " WHERE " & ls_Column & " = " & CStr(wl_LstID))
                Next
                ' The sysChild row is deleted only when CanDeleteStatements accepts the collected
                ' count queries; otherwise nothing is removed and the message is shown.
                If clsDataStore.Access.CanDeleteStatements(Collection_Object) Then
                    Str_SQL = "DELETE FROM sysChild WHERE lstID = ?"
                    clsDataStore.Access.DeleteStatement(Str_SQL, wl_LstID)
                    ' Same follow-up as after a save: the editor is emptied and the grid relisted
                    ' without the deleted entry.
                    wp_Clear()
                    wp_Fill()
                Else
                    MsgBox("Parameter cannot be Deleted" & vbNewLine & "Products, Customers, Cards or Payments use this Parameter.", MsgBoxStyle.Critical, "ORGANiZER")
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
            ' The type key comes from wf_TypeID, which gives 0 when no type is selected.
            strSQL = "SELECT lstID, lstName FROM sysChild WHERE pstID = ? ORDER BY lstName"
            grdParameter.DataSource = clsDataStore.Access.FillStatement(strSQL, wf_TypeID())
            ' The column settings are reapplied after every rebinding. They rely on the SELECT
            ' order, lstID then lstName.
            wp_AddTableStyles()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    Private Sub wp_Retrieve() Implements IMaster.wp_Retrieve

        Dim SQL As String
        Dim dtable1 As New DataTable

        Try
            SQL = "SELECT * FROM sysChild WHERE lstID = ?"
            ' If no row matches, for example after another user deleted it, the editor keeps
            ' whatever it showed before.
            dtable1 = clsDataStore.Access.FillStatement(SQL, wl_LstID)

            If dtable1.Rows.Count > 0 Then
                ' A null name shows as empty and a null active flag as unchecked, so a loaded
                ' entry never carries the Clear default of Checked by accident.
                txtName.Text = IIf(IsDBNull(dtable1.Rows(0).Item("lstName")), "", dtable1.Rows(0).Item("lstName"))
                lblDisplay.Text = txtName.Text
                If dtable1.Rows(0).IsNull("lstIsActive") Then
                    chkIsActive.Checked = False
                Else
                    chkIsActive.Checked = CBool(dtable1.Rows(0).Item("lstIsActive"))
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

    ''' <summary>
    ''' wp_FillType must run before wp_Fill, because wp_Fill reads the type through wf_TypeID. In
    ''' laptop mode, rights are never checked and toolstrip items 2 and 4 are simply disabled.
    ''' </summary>
    Private Sub frmParameter_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            Icon = My.Resources.GalbetiaLogo

            If ModLogin.bg_Laptop = False Then
                wp_CheckRightsOnLoad()
            Else
                tsParameter.Items(2).Enabled = False
                tsParameter.Items(4).Enabled = False
            End If

            wp_FillType()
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
                wp_CheckRightsOnNew()
                ' wp_CheckRightsOnLoad runs second, so its settings are the ones left on items 0,
                ' 2 and 4.
                wp_CheckRightsOnLoad()
            End If
            wp_Clear()
            ' Clearing the selection keeps the grid from showing a row as picked while wl_LstID is
            ' 0.
            grdParameter.ClearSelection()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub tsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSave.Click

        Try
            If wf_Isvalid() Then
                ' The loaded key alone decides the path: 0 inserts, any other value updates that
                ' row.
                If wl_LstID = 0 Then
                    wp_Add()
                Else
                    wp_Edit()
                End If
                ' Rights are reapplied after saving, so item 2 again follows wb_Add rather than
                ' the wb_Edit set by a grid click.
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
    ''' Also handles KeyUp, so moving the current row with the keyboard loads it too. That is why
    ''' the parameter is the base EventArgs. Rights are applied before the empty check, so item 2
    ''' follows wb_Edit even when no row is loaded.
    ''' </summary>
    Private Sub grdParameter_CellClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdParameter.CellClick, grdParameter.KeyUp

        Me.Cursor = Cursors.WaitCursor

        Try
            If ModLogin.bg_Laptop = False Then
                wp_CheckRightsOnGridClick()
            End If
            ' The cursor is restored here because Exit Sub skips the reset at the end of the
            ' method.
            If grdParameter.RowCount = 0 OrElse grdParameter.CurrentRow Is Nothing Then Me.Cursor = Cursors.Arrow : Exit Sub
            ' Column 0 is the hidden lstID column set up by wp_AddTableStyles.
            wl_LstID = CLng(grdParameter.Item(0, grdParameter.CurrentRow.Index).Value)
            wp_Retrieve()

            epParameter.SetError(txtName, "")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click

        Dim strSQL As String
        Dim vb_class As New ClsConditionBuilder

        Try
            ' The type filter is fixed in the base query, so a search never leaves the selected
            ' type. The trailing space lets the builder's conditions be appended.
            vb_class.BaseQuery = "SELECT lstID, lstName FROM sysChild WHERE pstID = " & wf_TypeID() & " "

            If txtSearchName.Text <> "" Then
                ' Text containing a rejected character stops the search with an error icon, and
                ' the grid keeps its current contents.
                If BasCommon.HasSpecialChr(txtSearchName.Text) Then
                    epParameter.SetError(txtSearchName, "A search string cannot contain any of the following characters:" & vbNewLine & "',*,[,]")
                    Exit Sub
                Else
                    epParameter.SetError(txtSearchName, "")
                End If

                vb_class.Add("lstName", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSearchName.Text, Nothing, True)
            Else
                epParameter.SetError(txtSearchName, "")
            End If

            ' ORDER BY goes after the builder output so it follows any added condition. With an
            ' empty search box this lists the same rows as wp_Fill.
            strSQL = vb_class.GetQuery() & " ORDER BY lstName"

            grdParameter.DataSource = clsDataStore.Access.FillStatement(strSQL)
            wp_AddTableStyles()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            strSQL = Nothing : vb_class = Nothing
        End Try

    End Sub

    Private Sub btnShowAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowAll.Click

        Try
            ' wp_Fill ignores txtSearchName, so the search text stays in the box but no longer
            ' filters.
            wp_Fill()
            epParameter.SetError(txtSearchName, "")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    ''' <summary>
    ''' Lists the entries of the chosen type; callers choose the type after Show.
    ''' </summary>
    Private Sub cboType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboType.SelectedIndexChanged

        Try
            ' Skipped while wp_FillType binds the list; Load then calls wp_Fill itself.
            If bw_Loading Then Exit Sub
            ' Dropping the loaded key makes a following Save insert under the new type instead of
            ' updating an entry of the old one. The resets match wp_Clear, apart from focus and
            ' error icons.
            wl_LstID = 0
            txtName.Clear()
            chkIsActive.CheckState = System.Windows.Forms.CheckState.Checked
            lblDisplay.Text = ""
            wp_Fill()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    Private Sub frmParameter_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        Try
            ' Releases the reference kept in ObjectForm so it no longer points at this closed
            ' form.
            ObjectForm.objfrmParameter = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

#End Region

    ''' <summary>
    ''' Fills the list of parameter types that the edition offers (the Parameter report's list).
    ''' Its values are esysParent members, as the callers that open the form on a type give them.
    ''' </summary>
    Private Sub wp_FillType()

        Dim strSQL As String
        Dim lo_Types As New List(Of KeyValuePair(Of esysParent, String))

        Try
            ' lg_Edition chooses which sysParent ids are offered: edition 1 offers one type, 2
            ' offers five, 3 offers six and any other value seven. The string holds the id list
            ' first and the full query after.
            Select Case lg_Edition
                Case 1
                    strSQL = "20"
                Case 2
                    strSQL = "3,20,22,26,28"
                Case 3
                    strSQL = "3,20,22,23,26,28"
                Case Else
                    strSQL = "3,20,22,23,26,27,28"
            End Select
            strSQL = "SELECT pstID, pstName FROM sysParent WHERE pstID IN (" & strSQL & ") ORDER BY pstName"

            For Each ldr_Type As DataRow In clsDataStore.Access.FillStatement(strSQL).Rows
                lo_Types.Add(New KeyValuePair(Of esysParent, String)(CType(CInt(ldr_Type("pstID")), esysParent), CStr(ldr_Type("pstName"))))
            Next

            bw_Loading = True
            ' DisplayMember and ValueMember are set after DataSource while bw_Loading is still
            ' True, so none of the change events reach the handler. Binding a non-empty list
            ' normally selects its first entry, which is the type Load's wp_Fill then lists.
            cboType.DataSource = lo_Types
            cboType.DisplayMember = "Value"
            cboType.ValueMember = "Key"
            bw_Loading = False

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ' Resetting in Finally keeps an exception during binding from leaving the type handler
            ' muted for the rest of the form's life.
            bw_Loading = False
            strSQL = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Returns 0 when nothing is selected. Otherwise the selected KeyValuePair key (an esysParent
    ''' value) is converted to its number for the query.
    ''' </summary>
    Private Function wf_TypeID() As Int64
        If cboType.SelectedIndex = -1 Then Return 0
        Return CLng(cboType.SelectedValue)
    End Function

    ''' <summary>
    ''' Both grid fillers select lstID then lstName, so column 0 is the key hidden here and column 1
    ''' the name shown.
    ''' </summary>
    Private Sub wp_AddTableStyles()

        Try
            With grdParameter
                .Columns(0).Visible = False
                .Columns(1).HeaderText = "Name"
                .Columns(1).Width = 400
                .Columns(1).ReadOnly = True
            End With

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    ''' <summary>
    ''' When log_ProfileID is -1, nothing is checked, so the toolstrip stays as it is and the flags
    ''' stay False. Otherwise items 0 and 2 follow the add right and item 4 the delete right.
    ''' </summary>
    Private Sub wp_CheckRightsOnLoad()

        Try
            If log_ProfileID <> -1 Then

                wf_CheckModuleRights(eModules.Master_Parameter, wb_Add, wb_Edit, wb_Delete)

                tsParameter.Items(0).Enabled = wb_Add
                tsParameter.Items(2).Enabled = wb_Add
                tsParameter.Items(4).Enabled = wb_Delete

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    Private Sub wp_CheckRightsOnGridClick()

        Try
            ' Once an existing row is picked, item 2 depends on the edit right instead of the add
            ' right.
            If log_ProfileID <> -1 Then tsParameter.Items(2).Enabled = wb_Edit

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    Private Sub wp_CheckRightsOnNew()

        Try
            If log_ProfileID <> -1 Then
                ' Only ever enables item 2, and only when the user holds either right; it never
                ' disables it.
                If wb_Edit = True Or wb_Add = True Then tsParameter.Items(2).Enabled = True
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

End Class
End Namespace
