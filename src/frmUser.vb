Imports System.ComponentModel


Namespace Organizer
''' <summary>
''' Maintains rows of the LoginUser table. The grid lists users, and clicking a row loads that user
''' into the edit fields. Save inserts a new user when wl_UsrID is 0 and updates the loaded user
''' otherwise.
''' </summary>
Public Class frmUser
    Implements ITransaction

    'To hold the user id selected
    Dim wl_UsrID As Long
    ''' <summary>
    ''' wb_Add, wb_Edit and wb_Delete are filled by wf_CheckModuleRights inside
    ''' wp_CheckRightsOnLoad. They stay False until that routine runs, and the other rights routines
    ''' read them to enable toolbar items.
    ''' </summary>
    Private wb_Add As Boolean
    Private wb_Edit As Boolean
    Private wb_Delete As Boolean
    ''' <summary>
    ''' Set only by wp_Retrieve when a license type is in force, and read by wp_Edit. False means
    ''' the active-user count equals the license limit and the loaded user is inactive. wp_Clear
    ''' does not reset it, so it keeps the value from the last retrieve.
    ''' </summary>
    Private wb_Flag As Boolean

    ''' <summary>
    ''' Runs every check instead of stopping at the first failure, so each bad field gets its own
    ''' error icon. Focus ends on the last failing control in check order.
    ''' </summary>
    Private Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
        Try

            wf_Isvalid = True

            ' Trim makes a name made only of spaces count as empty.
            If Trim(txtName.Text) = "" Then
                wf_Isvalid = False
                epUser.SetError(txtName, "Please enter the Name")
                txtName.Focus()

            Else
                epUser.SetError(txtName, "")
            End If

            ' wf_CheckUserID returns the usrID that already owns the typed login. The duplicate
            ' rule applies only to a new user (wl_UsrID = 0). Example: adding a login already held
            ' by usrID 7 gives 7 > 0 with wl_UsrID 0, so the form is invalid. VB's And does not
            ' short-circuit, so the lookup query runs even when editing.
            If wf_CheckUserID() > 0 And wl_UsrID = 0 Then
                wf_Isvalid = False
                epUser.SetError(txtLoginID, "Login ID already exists, Please enter a different Login ID")
                txtLoginID.Focus()
            Else
                epUser.SetError(txtLoginID, "")
            End If

            If Trim(txtLoginID.Text) = "" Then
                wf_Isvalid = False
                epUser.SetError(txtLoginID, "Please enter the Login ID")
                txtLoginID.Focus()

            End If

            If Trim(txtPassword.Text) = "" Then
                wf_Isvalid = False
                epUser.SetError(txtPassword, "Please enter a Password")
                txtPassword.Focus()
            Else
                epUser.SetError(txtPassword, "")
            End If

            ' SelectedValue is Nothing while SelectedIndex is -1. Both wp_Clear and
            ' wp_FillComboProfile set that, so a profile must be picked explicitly.
            If IsNothing(cboProfile.SelectedValue) Then
                wf_Isvalid = False
                epUser.SetError(cboProfile, "Please select a Profile")
                cboProfile.Focus()

            Else
                epUser.SetError(cboProfile, "")
            End If

            ' On failure it returns False with the error icons left showing. On success it returns
            ' True.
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
    ''' Builds the INSERT by string concatenation. It is only reached from tsbSave_Click after
    ''' wf_Isvalid passed and while wl_UsrID is 0.
    ''' </summary>
    Private Sub wp_Add() Implements ITransaction.wp_Add

        Dim ll_NoofUsrs As Long
        Dim ll_UserCnt As Long
        Dim ll_ProID As Long
        Dim ls_Expiry As String
        Dim ls_ULogin As String
        Dim ls_Name As String
        Dim ls_UPassword As String
        Dim ls_Sql As String

        Try

            'Get no of users
            If lg_LicenseType <> 0 Then
                ls_Sql = String.Empty
                ' ClsValueParser.BooleanValue(True) supplies the literal this database stores for
                ' an active flag. The count is checked before chkIsActive is read, so with 5
                ' active users and a limit of 5 the insert is refused whether or not the new user
                ' is marked active.
                ls_Sql = "SELECT COUNT(1) FROM LoginUser WHERE usrIsActive = " & ClsValueParser.BooleanValue(True)
                ll_UserCnt = CType(clsDataStore.Access.GetSingleValue(ls_Sql), Long)
                ll_NoofUsrs = og_License.NoOfUsers
                If ll_UserCnt >= ll_NoofUsrs Then
                    MsgBox("You have reached the maximum limit of " & CStr(ll_NoofUsrs) & " user license." & vbCrLf & "To buy additional user license kindly contact DraraVio.", MsgBoxStyle.Critical, "ORGANiZER")
                    ' Leaves before the insert; the Finally block still runs. The caller still
                    ' reloads the grid and clears the form afterwards.
                    Exit Sub
                End If
            End If

            ' An unchecked picker writes the bare SQL keyword NULL. A checked one writes the date
            ' quoted in yyyy/MM/dd form, with the time part dropped by .Date.
            If dtpExpiryDate.Checked = False Then
                ls_Expiry = "NULL"
            Else
                ls_Expiry = "'" & Format(dtpExpiryDate.Value.Date, "yyyy/MM/dd") & "'"
            End If

            If Trim(txtName.Text) = "" Then
                ls_Name = ""
            Else
                ' Doubling each single quote keeps the text inside its quoted SQL literal, e.g. a
                ' ' typed by the user becomes ''.
                ls_Name = Trim(txtName.Text.Replace("'", "''"))
            End If


            If Trim(txtLoginID.Text) = "" Then
                ls_ULogin = ""
            Else
                ls_ULogin = Trim(txtLoginID.Text.Replace("'", "''"))
            End If


            If Trim(txtPassword.Text) = "" Then
                ls_UPassword = ""
            Else
                ls_UPassword = Trim(txtPassword.Text.Replace("'", "''"))
            End If

            ' ValueMember is proID, so SelectedValue is the profile key. Validation has already
            ' ensured it is not Nothing.
            ll_ProID = CType(cboProfile.SelectedValue, Long)

            ' usrIsActive receives the CheckState enum as a quoted number: Unchecked 0, Checked 1.
            ls_Sql = "INSERT INTO LoginUser(usrName,usrLogin,usrPassword,usrExpiryDate,proID,usrIsActive)" & _
                " VALUES('" & ls_Name & "','" & ls_ULogin & "','" & ls_UPassword & "'," & ls_Expiry & "," & ll_ProID & ",'" & chkIsActive.CheckState & "')"

            clsDataStore.Access.InsertStatement(ls_Sql)

            MsgBox("Record Save Sucessfully", MsgBoxStyle.Information, "ORGANiZER")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally

            ' Resets the locals once the insert or an early exit is done.
            ll_ProID = Nothing
            ls_Expiry = Nothing
            ls_ULogin = Nothing
            ls_Name = Nothing
            ls_UPassword = Nothing
            ls_Sql = Nothing

        End Try
    End Sub

    ''' <summary>
    ''' Setting wl_UsrID back to 0 is what turns the next Save into an insert. chkIsActive and
    ''' wb_Flag are left as they were.
    ''' </summary>
    Private Sub wp_Clear() Implements ITransaction.wp_Clear
        Try


            wl_UsrID = 0
            txtName.Clear()
            txtLoginID.Clear()
            txtPassword.Clear()
            ' Value is set before Checked is cleared, so re-ticking the picker starts at today.
            dtpExpiryDate.Value = Today
            dtpExpiryDate.Checked = False
            ' The guard skips the reset when the bound list has no items.
            If cboProfile.Items.Count > 0 Then cboProfile.SelectedIndex = -1


            epUser.SetError(txtName, "")
            epUser.SetError(txtPassword, "")
            epUser.SetError(txtLoginID, "")
            epUser.SetError(cboProfile, "")

            'Clear Label
            lblDisplay.Text = ""

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Exit Try jumps to Finally, skipping the delete.
    ''' </summary>
    Private Sub wp_Delete() Implements ITransaction.wp_Delete
        Dim ls_sql As String

        Try

            If wl_UsrID = 0 Then
                MsgBox("Please select an User to Delete !", MsgBoxStyle.Exclamation, "ORGANiZER")
                Exit Try

            End If

            ' usrID 1 is refused with its own message, whatever rights the profile holds.
            If wl_UsrID = 1 Then
                MsgBox("Admin User cannot be deleted", MsgBoxStyle.Information, "ORGANiZER")
                Exit Try
            End If


            ' The row is removed only on Yes. Then the grid is reloaded and the form cleared so
            ' the deleted id cannot be saved again.
            If MessageBox.Show("Are you sure you want to Delete this User ?", "About to Delete", _
                 MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then


                ls_sql = "DELETE FROM LoginUser WHERE usrID = " & wl_UsrID
                clsDataStore.Access.DeleteStatement(ls_sql)

                wp_FillGridUser()
                wp_Clear()
                txtName.Focus()

            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")

        Finally
            ls_sql = Nothing

        End Try
    End Sub

    ''' <summary>
    ''' Updates the row whose usrID is wl_UsrID, which wp_Retrieve loaded from the grid.
    ''' </summary>
    Private Sub wp_Edit() Implements ITransaction.wp_Edit

        Dim ls_Expiry As String
        Dim ls_Name As String
        Dim ls_ULogin As String
        Dim ls_UPassword As String
        Dim ls_Sql As String
        Dim ll_ProID As Long

        Try

            'Get no of users
            Dim ll_NoofUsrs As Long
            If lg_LicenseType <> 0 Then
                ll_NoofUsrs = CType(og_License.NoOfUsers, Long)
                ' Uses wb_Flag from the last retrieve rather than a fresh count. Example: limit 5,
                ' 5 active, loaded user inactive gives wb_Flag False, so ticking Active and saving
                ' is refused. An already active user has wb_Flag True and saves normally.
                If wb_Flag = False And chkIsActive.CheckState = CheckState.Checked Then
                    MsgBox("You have reached the maximum limit of " & CStr(ll_NoofUsrs) & " user license." & vbCrLf & "To buy additional user license kindly contact DraraVio.", MsgBoxStyle.Critical, "ORGANiZER")
                    Exit Sub
                End If
            End If

            If dtpExpiryDate.Checked = False Then
                ls_Expiry = "NULL"
            Else
                ls_Expiry = "'" & Format(dtpExpiryDate.Value.Date, "yyyy/MM/dd") & "'"
            End If

            If Trim(txtName.Text) = "" Then
                ls_Name = ""
            Else
                ls_Name = Trim(txtName.Text.Replace("'", "''"))
            End If


            If Trim(txtLoginID.Text) = "" Then
                ls_ULogin = ""
            Else
                ls_ULogin = Trim(txtLoginID.Text.Replace("'", "''"))
            End If


            If Trim(txtPassword.Text) = "" Then
                ls_UPassword = ""
            Else
                ls_UPassword = Trim(txtPassword.Text.Replace("'", "''"))
            End If


            ll_ProID = CType(cboProfile.SelectedValue, Long)

            ' Every column is rewritten from the form, including the password text, so a field
            ' left blank is stored as an empty string.
            ls_Sql = "UPDATE LoginUser SET usrName = '" & ls_Name & "',usrLogin = '" & ls_ULogin & _
                "',usrPassword = '" & ls_UPassword & "',usrExpiryDate =  " & ls_Expiry & _
                ",proID = " & ll_ProID & ",usrIsActive = '" & chkIsActive.CheckState & "' WHERE usrID = " & wl_UsrID

            clsDataStore.Access.UpdateStatement(ls_Sql)

            MsgBox("Record Save Sucessfully", MsgBoxStyle.Information, "ORGANiZER")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally

            ll_ProID = Nothing
            ls_Expiry = Nothing
            ls_ULogin = Nothing
            ls_Name = Nothing
            ls_UPassword = Nothing
            ls_Sql = Nothing

        End Try
    End Sub

    ''' <summary>
    ''' The grid must be filled before wp_AddTblStyles, which indexes grdUser columns 0 to 3 that
    ''' exist only once DataSource is set.
    ''' </summary>
    Private Sub wp_Fill() Implements ITransaction.wp_Fill
        Try

            wp_FillGridUser()
            wp_FillComboProfile()
            wp_AddTblStyles()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Loads the single row for wl_UsrID into the controls. Null columns map to empty text or
    ''' unchecked state, and no row leaves the fields as wp_Clear left them.
    ''' </summary>
    Private Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
        Dim ls_SQL As String
        Dim ldt_Details As New DataTable
        Dim ll_cnt As Integer = 0
        Dim ll_UserCnt As Integer = 0

        Try

            ls_SQL = "SELECT * FROM LoginUser where usrID = " & wl_UsrID
            clsDataStore.Access.FillStatement(ls_SQL, ldt_Details)

            If ldt_Details.Rows.Count > 0 Then
                'Name
                If ldt_Details.Rows(0).IsNull("usrName") = True Then
                    txtName.Text = ""
                Else
                    txtName.Text = CType(ldt_Details.Rows(0)("usrName"), String)
                    ' lblDisplay is only set for a non-null name; the caller's wp_Clear has
                    ' already emptied it.
                    lblDisplay.Text = CType(ldt_Details.Rows(0)("usrName"), String)
                End If

                'Login ID
                If ldt_Details.Rows(0).IsNull("usrLogin") = True Then
                    txtLoginID.Text = ""
                Else
                    txtLoginID.Text = CType(ldt_Details.Rows(0)("usrLogin"), String)
                End If

                'UserPassword
                If ldt_Details.Rows(0).IsNull("usrPassword") = True Then
                    txtPassword.Text = ""
                Else
                    txtPassword.Text = CType(ldt_Details.Rows(0)("usrPassword"), String)
                End If

                If ldt_Details.Rows(0).IsNull("usrExpiryDate") = True Then
                    dtpExpiryDate.Checked = False
                Else
                    ' Checked is set before Value so the picker shows the stored date as an active
                    ' value.
                    dtpExpiryDate.Checked = True
                    dtpExpiryDate.Value = CDate(ldt_Details.Rows(0)("usrExpiryDate"))
                End If

                If ldt_Details.Rows(0).IsNull("proID") = True Then
                    ' A null profile sets SelectedValue to 0, which selects a profile only if one
                    ' has proID 0.
                    cboProfile.SelectedValue = 0
                Else
                    cboProfile.SelectedValue = ldt_Details.Rows(0)("proID")
                End If

                'Is Active
                If ldt_Details.Rows(0).IsNull("usrIsActive") = True Then
                    chkIsActive.CheckState = CheckState.Unchecked
                Else
                    ' CBool turns the stored flag into the checkbox state.
                    chkIsActive.Checked = CBool(ldt_Details.Rows(0)("usrIsActive"))
                End If
            End If

            'Get no of users
            If lg_LicenseType <> 0 Then
                ls_SQL = String.Empty
                ' Recounts active users after loading so wb_Flag reflects the current table.
                ls_SQL = "SELECT COUNT(1) FROM LoginUser WHERE usrIsActive = " & ClsValueParser.BooleanValue(True)
                ll_UserCnt = CType(clsDataStore.Access.GetSingleValue(ls_SQL), Integer)
                ll_cnt = CType(og_License.NoOfUsers, Integer)
                ' Example: limit 3 with 3 active and this user inactive gives False. With only 2
                ' active, or with this user active, it gives True.
                If ll_UserCnt = ll_cnt And chkIsActive.Checked = False Then
                    wb_Flag = False
                Else
                    wb_Flag = True
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ls_SQL = Nothing
            ldt_Details = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' When bg_Laptop is True, the profile rights are not read. Toolbar items 2 and 4 are disabled
    ''' outright. wp_CheckRightsView and wp_Fill run in both cases.
    ''' </summary>
    Private Sub frmUser_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Try
            Me.Icon = My.Resources.GalbetiaLogo

            If bg_Laptop = False Then
                wp_CheckRightsOnLoad()
            Else
                tsUser.Items.Item(2).Enabled = False
                tsUser.Items.Item(4).Enabled = False
            End If

            wp_CheckRightsView()
            wp_Fill()


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Re-evaluates toolbar rights, then clears the form so the next Save inserts.
    ''' </summary>
    Private Sub tsbNew_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsbNew.Click
        Try

            If bg_Laptop = False Then
                wp_CheckRightsOnNew()
                wp_CheckRightsOnLoad()
            End If

            wp_Clear()
            grdUser.ClearSelection()

            txtName.Focus()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' The insert-or-update choice rests only on wl_UsrID. wp_Add and wp_Edit show their own errors
    ''' and refusals, so the grid reload and clear below run even when nothing was saved.
    ''' </summary>
    Private Sub tsbSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsbSave.Click
        Try

            If wf_Isvalid() Then

                If wl_UsrID = 0 Then
                    wp_Add()
                Else
                    wp_Edit()
                End If
                wp_FillGridUser()
                wp_Clear()
                wp_CheckRightsOnLoad()
                txtName.Focus()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Refusals and confirmation are handled inside wp_Delete.
    ''' </summary>
    Private Sub tsbDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsbDelete.Click
        Try

            wp_Delete()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub tsbClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsbClose.Click
        Try

            Me.Close()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Clears first so nothing from the previous user survives null columns. The id is then read
    ''' from the hidden usrID column of the current row before retrieving. The cursor reset sits
    ''' after Try so it runs even after an error.
    ''' </summary>
    Private Sub grdUser_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles grdUser.CellClick
        Me.Cursor = Cursors.WaitCursor
        Try

            If bg_Laptop = False Then
                wp_CheckRightsOnGridClick()
            End If

            If grdUser.RowCount > 0 Then
                wp_Clear()
                'Call the retrieve event on clicking on the data grid
                wl_UsrID = CType(grdUser.Item("usrID", grdUser.CurrentRow.Index).Value, Long)
                wp_Retrieve()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Same load as a cell click, so moving through the grid with the keyboard keeps the fields in
    ''' step. Any key release reloads the current row.
    ''' </summary>
    Private Sub grdUser_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles grdUser.KeyUp
        Me.Cursor = Cursors.WaitCursor
        Try

            If bg_Laptop = False Then
                wp_CheckRightsOnGridClick()
            End If

            If grdUser.RowCount > 0 Then
                wp_Clear()
                wl_UsrID = CType(grdUser.Item("usrID", grdUser.CurrentRow.Index).Value, Long)
                'Call the retrieve event on clicking on the data grid
                wp_Retrieve()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Drops the shared objfrmUser reference so it no longer points at the closing form.
    ''' </summary>
    Private Sub frmUser_Closing(ByVal sender As Object, ByVal e As CancelEventArgs) Handles Me.Closing
        Try
            objfrmUser = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Keeps a single frmProfile, opened as an MDI child of ow_Main. An already open one is only
    ''' focused.
    ''' </summary>
    Private Sub btnAddProfile_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAddProfile.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If IsNothing(objfrmProfile) Then
                objfrmProfile = New frmProfile
                objfrmProfile.MdiParent = ow_Main
                objfrmProfile.Show()
            Else
                objfrmProfile.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Rebinding picks up profiles added elsewhere. wp_FillComboProfile resets the selection to -1,
    ''' so a loaded user's profile must be chosen again.
    ''' </summary>
    Private Sub btnRefProfile_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRefProfile.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_FillComboProfile()
            cboProfile.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

#Region "Functions"

    ''' <summary>
    ''' The RIGHT JOIN keeps users whose proID has no Profile row; their proName is null. The column
    ''' order here fixes the positions that wp_AddTblStyles styles.
    ''' </summary>
    Private Sub wp_FillGridUser()
        Dim ls_SQL As String

        Try

            ls_SQL = "SELECT LoginUser.usrID, LoginUser.usrName, LoginUser.usrExpiryDate, Profile.proName FROM Profile RIGHT JOIN LoginUser ON Profile.proID = LoginUser.proID "
            grdUser.DataSource = clsDataStore.Access.FillStatement(ls_SQL)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ls_SQL = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' DisplayMember and ValueMember are set after binding. The selection is then reset to none.
    ''' </summary>
    Private Sub wp_FillComboProfile()
        Dim ls_SQL As String

        Try

            ls_SQL = "SELECT proID,proName FROM Profile ORDER BY ProName"
            cboProfile.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
            cboProfile.DisplayMember = "proName"
            cboProfile.ValueMember = "proID"
            If cboProfile.Items.Count > 0 Then cboProfile.SelectedIndex = -1

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ls_SQL = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Styles columns by position, so the order of the SELECT in wp_FillGridUser must stay usrID,
    ''' name, expiry, profile.
    ''' </summary>
    Private Sub wp_AddTblStyles()

        Try
            With grdUser
                'Hide the usrID column
                .Columns(0).Visible = False

                .Columns(1).HeaderText = "User Name"
                .Columns(1).Width = 175
                .Columns(1).Resizable = DataGridViewTriState.True
                .Columns(1).ReadOnly = True
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(2).HeaderText = "Expiry Date"
                .Columns(2).Width = 160
                .Columns(2).Resizable = DataGridViewTriState.True
                .Columns(2).ReadOnly = True
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(3).HeaderText = "Profile"
                .Columns(3).Width = 170
                .Columns(3).Resizable = DataGridViewTriState.True
                .Columns(3).ReadOnly = True
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            End With

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Returns the usrID that GetSingleValue yields for the trimmed, quote-doubled login text. If
    ''' several rows share the login, only that single value is used.
    ''' </summary>
    Private Function wf_CheckUserID() As Long
        Dim ls_sqlQuery As String

        Try

            ls_sqlQuery = "SELECT usrID FROM LoginUser  WHERE usrLogin = '" & Trim(txtLoginID.Text.Replace("'", "''")) & "'"
            wf_CheckUserID = CType(clsDataStore.Access.GetSingleValue(ls_sqlQuery), Long)

            wf_CheckUserID = wf_CheckUserID

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ls_sqlQuery = Nothing
        End Try
    End Function

    ''' <summary>
    ''' A log_ProfileID of -1 skips the rights lookup, leaving the toolbar as it stands. For module
    ''' 44, item 2 ends up following wb_Add alone. Example: add False with edit True disables items
    ''' 0 and 2, and the edit branch matches neither condition.
    ''' </summary>
    Private Sub wp_CheckRightsOnLoad()
        Try
            If log_ProfileID <> -1 Then
                'Check Rights for User
                wf_CheckModuleRights(44, wb_Add, wb_Edit, wb_Delete)

                'Add User
                If wb_Add = False Then
                    tsUser.Items.Item(0).Enabled = False
                    tsUser.Items.Item(2).Enabled = False
                ElseIf wb_Add = True Then
                    tsUser.Items.Item(0).Enabled = True
                    tsUser.Items.Item(2).Enabled = True
                End If

                'Edit User
                If wb_Edit = False And wb_Add = False Then
                    tsUser.Items.Item(2).Enabled = False
                ElseIf wb_Edit = True And wb_Add = True Then
                    tsUser.Items.Item(2).Enabled = True
                End If

                'Delete User
                If wb_Delete = False Then
                    tsUser.Items.Item(4).Enabled = False
                Else
                    tsUser.Items.Item(4).Enabled = True
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Selecting a row makes item 2 follow the edit right only. Add rights no longer matter once an
    ''' existing user is loaded.
    ''' </summary>
    Private Sub wp_CheckRightsOnGridClick()
        Try
            If log_ProfileID <> -1 Then

                'Edit User
                If wb_Edit = True Then
                    tsUser.Items.Item(2).Enabled = True
                ElseIf wb_Edit = False Then
                    tsUser.Items.Item(2).Enabled = False
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Item 2 is enabled when either edit or add is allowed. With neither, it is left as the
    ''' previous routine set it.
    ''' </summary>
    Private Sub wp_CheckRightsOnNew()
        Try
            If log_ProfileID <> -1 Then
                If wb_Edit = True Then
                    tsUser.Items.Item(2).Enabled = True

                ElseIf wb_Edit = False And wb_Add = True Then
                    tsUser.Items.Item(2).Enabled = True
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' The view right on module 43 for the current profile decides whether btnAddProfile can open
    ''' the profile form. This runs whether or not bg_Laptop is set.
    ''' </summary>
    Private Sub wp_CheckRightsView()
        Dim lb_CanView As Boolean = False
        Dim ls_sql As String
        Try

            ls_sql = "SELECT prigCanView FROM ProfileRights WHERE modID =  " & 43 & " AND proID = " & log_ProfileID
            lb_CanView = CType(clsDataStore.Access.GetSingleValue(ls_sql), Boolean)

            If lb_CanView = True Then
                btnAddProfile.Enabled = True
            Else
                btnAddProfile.Enabled = False
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ls_sql = Nothing
            lb_CanView = Nothing
        End Try
    End Sub

#End Region


End Class
End Namespace
