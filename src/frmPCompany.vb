Option Explicit On

Namespace Organizer
''' <summary>
''' Keeps parent company records: the grid lists them, a click loads one into the boxes by wl_PcoID,
''' and Save inserts or updates depending on whether wl_PcoID is 0.
''' </summary>
Public Class frmPCompany
    Implements IMaster

#Region "Variables"

    ''' <summary>
    ''' Id of the loaded parent company. 0 means none is loaded, so Save inserts and Delete refuses.
    ''' </summary>
    Private wl_PcoID As Int64
    ''' <summary>
    ''' Rights for this module, set in wp_CheckRightsOnLoad and used to enable toolbar items.
    ''' </summary>
    Private wb_Add As Boolean
    Private wb_Edit As Boolean
    Private wb_Delete As Boolean

#End Region

#Region "User Defined Function"

    Private Function wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid

        Try
            ' Starts valid; only an empty name turns the result False.
            wf_Isvalid = True

            ' The name is the only required field. Its error is shown on the box and focus moves
            ' there.
            If Trim(txtName.Text) = "" Then
                wf_Isvalid = False
                epPCompany.SetError(txtName, "Please enter a Parent Company Name")
                txtName.Focus()
            Else
                epPCompany.SetError(txtName, "")
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Function

    ''' <summary>
    ''' A text box's trimmed text.
    ''' </summary>
    Private Function wf_Text(ByVal Box As TextBox) As String
        Return Trim(Box.Text)
    End Function

    Private Sub wp_Add() Implements IMaster.wp_Add

        Dim StrSql As String
        Try
            ' Placeholders take the seven trimmed text boxes in order, then the active flag. Both
            ' billed amounts start at 0.
            StrSql = "INSERT INTO ParentCompany(" & _
                                          "pcoName," & _
                                          "pcoAddress," & _
                                          "pcoContactPerson," & _
                                          "pcoTelephone," & _
                                          "pcoFax," & _
                                          "pcoEmail," & _
                                          "pcoNotes," & _
                                          "pcoBilledAmount," & _
                                          "pcoBilledAmountPaid," & _
                                          "pcoIsActive" & _
                                          ") VALUES (?, ?, ?, ?, ?, ?, ?, 0, 0, ?)"

            clsDataStore.Access.InsertStatement(StrSql, wf_Text(txtName), wf_Text(txtAddress), wf_Text(txtContactPerson), _
                                                wf_Text(txtTelephone), wf_Text(txtFax), wf_Text(txtEmail), wf_Text(txtNotes), _
                                                chkIsActive.Checked)
            MsgBox("Record Saved!", MsgBoxStyle.Information, "ORGANiZER")

            ' Clearing before the refill sets wl_PcoID back to 0, so the next Save adds a new
            ' record.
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
            ' Billed amounts are left unchanged on edit, and wl_PcoID fills the last placeholder.
            StrSql = "UPDATE ParentCompany " & _
                                  "set pcoName = ?" & _
                                      ", pcoAddress = ?" & _
                                      ", pcoContactPerson = ?" & _
                                      ", pcoTelephone = ?" & _
                                      ", pcoFax = ?" & _
                                      ", pcoEmail = ?" & _
                                      ", pcoNotes = ?" & _
                                      ", pcoIsActive = ?" & _
                                      " WHERE pcoID = ?"

            clsDataStore.Access.UpdateStatement(StrSql, wf_Text(txtName), wf_Text(txtAddress), wf_Text(txtContactPerson), _
                                                wf_Text(txtTelephone), wf_Text(txtFax), wf_Text(txtEmail), wf_Text(txtNotes), _
                                                chkIsActive.Checked, wl_PcoID)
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
            ' Setting the id back to 0 makes the next Save insert.
            wl_PcoID = 0

            txtName.Clear()
            txtAddress.Clear()
            txtContactPerson.Clear()
            txtTelephone.Clear()
            txtFax.Clear()
            txtEmail.Clear()
            txtNotes.Clear()
            ' New records start as active.
            chkIsActive.CheckState = System.Windows.Forms.CheckState.Checked
            lblDisplay.Text = ""

            epPCompany.SetError(txtName, "")

            txtName.Focus()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    Private Sub wp_Delete() Implements IMaster.wp_Delete

        Dim Str_SQL As String
        Dim Collection_Object As New Collection

        Try
            ' Deleting needs a loaded company.
            If wl_PcoID = 0 Then
                MsgBox("Please select a Parent Company to Delete", MsgBoxStyle.Exclamation, "ORGANiZER")
                Exit Sub
            End If

            If MessageBox.Show("Are you sure you want to Delete this Parent Company ?", "About to Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                ' Each count query checks one dependent table. When CanDeleteStatements returns
                ' False, the delete is skipped and the message below says products, orders or
                ' payments exist.
                Collection_Object.Add("SELECT COUNT(1) FROM Product WHERE pcoID = " & CStr(wl_PcoID))
                Collection_Object.Add("SELECT COUNT(1) FROM OrderHeader WHERE pcoID = " & CStr(wl_PcoID))
                Collection_Object.Add("SELECT COUNT(1) FROM ParentPayment WHERE pcoID = " & CStr(wl_PcoID))
                If clsDataStore.Access.CanDeleteStatements(Collection_Object) Then
                    Str_SQL = "DELETE FROM ParentCompany WHERE pcoID = ?"
                    clsDataStore.Access.DeleteStatement(Str_SQL, wl_PcoID)
                    wp_Clear()
                    wp_Fill()
                Else
                    MsgBox("Parent Company cannot be Deleted" & vbNewLine & "Products, Orders or Payments exist for this Parent Company.", MsgBoxStyle.Critical, "ORGANiZER")
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            Str_SQL = Nothing
            Collection_Object = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Columns come in this order: id, name, contact person, telephone. wp_AddTableStyles styles
    ''' them by index, and the grid click reads the id from column 0.
    ''' </summary>
    Private Sub wp_Fill() Implements IMaster.wp_Fill

        Dim strSQL As String

        Try
            strSQL = " SELECT pcoID, " & _
                            "pcoName, " & _
                            "pcoContactPerson, " & _
                            "pcoTelephone " & _
                     "FROM ParentCompany " & _
                     "ORDER BY pcoName"

            grdPCompany.DataSource = clsDataStore.Access.FillStatement(strSQL)
            ' The styles are applied again after each new data source.
            wp_AddTableStyles()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    Private Sub wp_Retrieve() Implements IMaster.wp_Retrieve

        Dim SQL As String
        Dim dtable1 As New DataTable

        Try
            ' Reads every column for the one id. DBNull text becomes an empty box and a null
            ' active flag shows as unchecked. If no row comes back, the boxes keep their contents.
            SQL = "SELECT * FROM ParentCompany WHERE pcoID = ?"
            dtable1 = clsDataStore.Access.FillStatement(SQL, wl_PcoID)

            If dtable1.Rows.Count > 0 Then
                With dtable1.Rows(0)
                    txtName.Text = IIf(IsDBNull(.Item("pcoName")), "", .Item("pcoName"))
                    ' lblDisplay repeats the loaded name.
                    lblDisplay.Text = txtName.Text
                    txtAddress.Text = IIf(IsDBNull(.Item("pcoAddress")), "", .Item("pcoAddress"))
                    txtContactPerson.Text = IIf(IsDBNull(.Item("pcoContactPerson")), "", .Item("pcoContactPerson"))
                    txtTelephone.Text = IIf(IsDBNull(.Item("pcoTelephone")), "", .Item("pcoTelephone"))
                    txtFax.Text = IIf(IsDBNull(.Item("pcoFax")), "", .Item("pcoFax"))
                    txtEmail.Text = IIf(IsDBNull(.Item("pcoEmail")), "", .Item("pcoEmail"))
                    txtNotes.Text = IIf(IsDBNull(.Item("pcoNotes")), "", .Item("pcoNotes"))
                    If .IsNull("pcoIsActive") Then
                        chkIsActive.Checked = False
                    Else
                        chkIsActive.Checked = CBool(.Item("pcoIsActive"))
                    End If
                End With
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            SQL = Nothing : dtable1 = Nothing
        End Try

    End Sub

#End Region

#Region "Form Events"

    Private Sub frmPCompany_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            Icon = My.Resources.GalbetiaLogo

            ' Laptop mode skips the rights check and disables toolbar items 2 and 4, the ones
            ' wp_CheckRightsOnLoad ties to the add and delete rights.
            If ModLogin.bg_Laptop = False Then
                wp_CheckRightsOnLoad()
            Else
                tsPCompany.Items(2).Enabled = False
                tsPCompany.Items(4).Enabled = False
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
                ' OnNew can enable item 2, but OnLoad then sets it to wb_Add. Example: a profile
                ' with the edit right and no add right ends with item 2 disabled.
                wp_CheckRightsOnNew()
                wp_CheckRightsOnLoad()
            End If
            wp_Clear()
            grdPCompany.ClearSelection()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub tsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSave.Click

        Try
            ' Inserts when wl_PcoID is 0 and updates otherwise; the rights are then set on the
            ' toolbar again.
            If wf_Isvalid() Then
                If wl_PcoID = 0 Then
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

    Private Sub grdPCompany_CellClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdPCompany.CellClick, grdPCompany.KeyUp

        Me.Cursor = Cursors.WaitCursor

        Try
            If ModLogin.bg_Laptop = False Then
                wp_CheckRightsOnGridClick()
            End If
            ' Nothing is loaded without a current row. The cursor is restored before this exit
            ' because the reset after the Try is skipped.
            If grdPCompany.RowCount = 0 OrElse grdPCompany.CurrentRow Is Nothing Then Me.Cursor = Cursors.Arrow : Exit Sub
            ' Column 0 holds the hidden pcoID.
            wl_PcoID = CLng(grdPCompany.Item(0, grdPCompany.CurrentRow.Index).Value)
            wp_Retrieve()

            ' Removes any name error left from an earlier save attempt.
            epPCompany.SetError(txtName, "")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click

        Dim strSQL As String
        Dim vb_class As New ClsConditionBuilder

        Try
            ' Uses the same columns as wp_Fill, so the index-based styling in wp_AddTableStyles
            ' still fits.
            vb_class.BaseQuery = " SELECT pcoID, " & _
                                        "pcoName, " & _
                                        "pcoContactPerson, " & _
                                        "pcoTelephone " & _
                                 "FROM ParentCompany "

            ' Each search box either adds a Contains condition or clears its error. A disallowed
            ' character stops the search and leaves the grid unchanged.
            If txtSearchName.Text <> "" Then
                If BasCommon.HasSpecialChr(txtSearchName.Text) Then
                    epPCompany.SetError(txtSearchName, "A search string cannot contain any of the following characters:" & vbNewLine & "',*,[,]")
                    Exit Sub
                Else
                    epPCompany.SetError(txtSearchName, "")
                End If

                vb_class.Add("pcoName", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSearchName.Text, Nothing, True)
            Else
                epPCompany.SetError(txtSearchName, "")
            End If

            If txtSearchTNo.Text <> "" Then
                If BasCommon.HasSpecialChr(txtSearchTNo.Text) Then
                    epPCompany.SetError(txtSearchTNo, "A search string cannot contain any of the following characters:" & vbNewLine & "',*,[,]")
                    Exit Sub
                Else
                    epPCompany.SetError(txtSearchTNo, "")
                End If

                vb_class.Add("pcoTelephone", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSearchTNo.Text, Nothing, True)
            Else
                epPCompany.SetError(txtSearchTNo, "")
            End If

            ' The ordering is added after GetQuery has added the conditions.
            strSQL = vb_class.GetQuery() & " ORDER BY pcoName"

            grdPCompany.DataSource = clsDataStore.Access.FillStatement(strSQL)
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
            epPCompany.SetError(txtSearchName, "")
            epPCompany.SetError(txtSearchTNo, "")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    Private Sub frmPCompany_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        Try
            ' Clears the shared ObjectForm reference to this form.
            ObjectForm.objfrmPCompany = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

#End Region

    ''' <summary>
    ''' Indexes follow the four query columns; column 0 holds the id and is hidden.
    ''' </summary>
    Private Sub wp_AddTableStyles()

        Try
            With grdPCompany
                .Columns(0).Visible = False
                .Columns(1).HeaderText = "Name"
                .Columns(1).Width = 255
                .Columns(2).HeaderText = "Contact Person"
                .Columns(2).Width = 220
                .Columns(3).HeaderText = "Telephone No."
                .Columns(3).Width = 164
            End With

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    Private Sub wp_CheckRightsOnLoad()

        Try
            ' Profile -1 skips the rights check and leaves the toolbar items as they are.
            If log_ProfileID <> -1 Then

                ' Uses wb_Add and wb_Delete after wf_CheckModuleRights for this module: wb_Add
                ' enables items 0 and 2, wb_Delete enables item 4.
                wf_CheckModuleRights(eModules.Master_ParentCompany, wb_Add, wb_Edit, wb_Delete)

                tsPCompany.Items(0).Enabled = wb_Add
                tsPCompany.Items(2).Enabled = wb_Add
                tsPCompany.Items(4).Enabled = wb_Delete

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    Private Sub wp_CheckRightsOnGridClick()

        Try
            ' Once a record is picked, item 2 follows the edit right instead of the add right.
            If log_ProfileID <> -1 Then tsPCompany.Items(2).Enabled = wb_Edit

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    Private Sub wp_CheckRightsOnNew()

        Try
            If log_ProfileID <> -1 Then
                ' Item 2 is enabled when either right is held. This method never disables it.
                If wb_Edit = True Or wb_Add = True Then tsPCompany.Items(2).Enabled = True
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

End Class
End Namespace
