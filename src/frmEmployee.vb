Option Explicit On

Imports Infragistics.Win.AppearanceBase
Imports Infragistics.Win.UltraWinGrid

Namespace Organizer
''' <summary>
''' Form for keeping Employee records: the grid lists employees, a click loads one into the edit
''' controls, and Save either inserts or updates depending on wl_EmpID. Every database call goes
''' through clsDataStore.Access with SQL strings built here.
''' </summary>
Public Class frmEmployee
    Implements IMaster

#Region "Variables"

    ''' <summary>
    ''' Key of the employee being edited. Zero means a new record, so tsbSave_Click calls wp_Add;
    ''' any other value makes it call wp_Edit. The grid handlers set it, wp_Clear resets it to zero,
    ''' and wp_Add sets it to MAX(empID)+1 just before inserting.
    ''' </summary>
    Private wl_EmpID As Int64
    ''' <summary>
    ''' These three rights flags are the ones passed to wf_CheckModuleRights in
    ''' wp_CheckRightsOnLoad. They are then read there and in wp_CheckRightsOnGridClick and
    ''' wp_CheckRightsOnNew to enable or disable toolbar items.
    ''' </summary>
    Private wb_Add As Boolean
    Private wb_Edit As Boolean
    Private wb_Delete As Boolean
    ''' <summary>
    ''' Gate for wp_Edit. It is set only in wp_Retrieve, and only when the license type is nonzero.
    ''' It is False when the active count already equals the licensed user count and the loaded
    ''' employee is inactive. It starts False until a record has been retrieved.
    ''' </summary>
    Private bw_flag As Boolean


#End Region

#Region "User Defined Function"

    ''' <summary>
    ''' Only the name is required, and a name of spaces alone fails after Trim. On failure it sets
    ''' the error icon, focuses the name box and switches to the first tab so the box is visible.
    ''' Otherwise it returns True.
    ''' </summary>
    Private Function wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid

        Try
            wf_Isvalid = True

            If Trim(txtName.Text) = "" Then
                wf_Isvalid = False
                epEmployee.SetError(txtName, "Please enter an Employee Name")
                txtName.Focus()
                uttcemployee.Tabs(0).Selected = True
            Else
                epEmployee.SetError(txtName, "")
            End If

            ' Further checks belong after this point. The early exit keeps the first failing
            ' field's focus and tab selection from being overwritten.
            If wf_Isvalid = False Then Exit Function

            wf_Isvalid = True

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Function

    ''' <summary>
    ''' Order of work: the license limit check, then building SQL literals from the controls, then
    ''' the login uniqueness check, then computing the next empID, and then the INSERT. Each check
    ''' exits before anything is written. On success the form is cleared and the grid is reloaded.
    ''' </summary>
    Private Sub wp_Add() Implements IMaster.wp_Add

        Dim lgEmpdsgID As Int64
        Dim lgproID As Int64
        Dim itemp As Integer
        Dim itemp_activecount As Integer = 0
        Dim StrSql, StrName, StrAddress, StrDOB, StrDOJ, StrDOL, StrTelePhone, StrEMail As String
        Try
            ' The limit applies only when the license type is nonzero and the new employee is
            ' marked active. For example, with NoOfUsers = 5 and 5 active rows, saving an active
            ' employee is refused. Saving the same employee inactive is allowed.
            If ModLogin.lg_LicenseType <> 0 Then
                StrSql = String.Empty
                StrSql = "SELECT COUNT(empID) FROM Employee WHERE empIsActive = " & ClsValueParser.BooleanValue(True)
                itemp_activecount = CInt(clsDataStore.Access.GetSingleValue(StrSql))
                itemp = CInt(BasCommon.og_License.NoOfUsers)
                ' The comparison parses as (CheckState = Checked) = True, so this is true only
                ' when the box is checked.
                If itemp_activecount >= itemp And chkIsActive.CheckState = System.Windows.Forms.CheckState.Checked = True Then
                    MsgBox("You have reached the maximum limit of " & CStr(itemp) & " user license." & vbNewLine & _
                           "To buy additional user license kindly contact Brightline Softworks.", _
                           MsgBoxStyle.Critical, "ORGANiZER")
                    Exit Sub
                End If
            End If

            ' Text values are trimmed and each single quote is doubled so the value fits inside a
            ' quoted SQL literal; O'Neil becomes O''Neil. Blank fields are stored as an empty
            ' string, not NULL.
            If Trim(txtName.Text) = "" Then
                StrName = ""
            Else
                StrName = Trim(txtName.Text.Replace("'", "''"))
            End If
            If Trim(txtAddress.Text) = "" Then
                StrAddress = ""
            Else
                StrAddress = Trim(txtAddress.Text.Replace("'", "''"))
            End If
            ' An unchecked date picker writes an unquoted NULL. A checked one writes the date
            ' quoted in yyyy/MM/dd form. The same rule holds for DOJ and DOL below.
            If dtpDOB.Checked = False Then
                StrDOB = "NULL"
            Else
                StrDOB = "'" & Format(dtpDOB.Value.Date, "yyyy/MM/dd") & "'"
            End If
            If dtpDOJ.Checked = False Then
                StrDOJ = "NULL"
            Else
                StrDOJ = "'" & Format(dtpDOJ.Value.Date, "yyyy/MM/dd") & "'"
            End If
            If dtpDOL.Checked = False Then
                StrDOL = "NULL"
            Else
                StrDOL = "'" & Format(dtpDOL.Value.Date, "yyyy/MM/dd") & "'"
            End If
            If Trim(txtTelePhone.Text) = "" Then
                StrTelePhone = ""
            Else
                StrTelePhone = Trim(txtTelePhone.Text.Replace("'", "''"))
            End If
            If Trim(txtEmail.Text) = "" Then
                StrEMail = ""
            Else
                StrEMail = Trim(txtEmail.Text.Replace("'", "''"))
            End If

            ' No selection stores 0. Otherwise the combo index is turned into a designation ID by
            ' wf_GetDesignationID's fixed table.
            If cboEmpDesignation.SelectedIndex = -1 Then
                lgEmpdsgID = 0
            Else
                lgEmpdsgID = wf_GetDesignationID()
            End If

            ' SelectedValue is the proID column, because wp_Fill binds ValueMember to proID.
            If cboProfile.SelectedIndex = -1 Then
                lgproID = 0
            Else
                lgproID = CLng(cboProfile.SelectedValue)
            End If

            ' ''Check for user UserID available
            If txtLogin.Text <> "" Then
                ' Any row with the same login blocks the insert, and the error is shown on the
                ' second tab. An empty login skips the check, so many employees may share a blank
                ' login.
                If wf_CheckLoginIdExist("SELECT empID FROM Employee WHERE empLogin ='" & Trim(txtLogin.Text.Replace("'", "''")) & "'") = True Then
                    epEmployee.SetError(txtLogin, "LoginID already exist.")
                    uttcemployee.Tabs(1).Selected = True
                    Exit Sub
                Else
                    epEmployee.SetError(txtLogin, "")
                End If
            End If

            ' The new key is the current maximum plus one; for example, a maximum of 41 gives 42.
            ' On an empty table MAX returns DBNull, so the IIf yields 0 and the first key is 1.
            StrSql = "SELECT MAX(empID) FROM Employee"
            wl_EmpID = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(StrSql)), 0, clsDataStore.Access.GetSingleValue(StrSql)) + 1

            ' The column list and the value list must stay in the same order. Each CheckState is
            ' written as its numeric enum value inside quotes: '1' when checked, '0' when
            ' unchecked.
            StrSql = "INSERT INTO Employee(" & _
                                          "empID," & _
                                          "empName," & _
                                          "empAddress," & _
                                          "empEMail," & _
                                          "empTelePhone," & _
                                          "empDOB," & _
                                          "empDOJ," & _
                                          "dsgID," & _
                                          "empLeavingDate," & _
                                          "empIsActive," & _
                                          "empLogin," & _
                                          "empPassword," & _
                                          "proID," & _
                                          "shwInservice" & _
                                          ") VALUES (" & _
                                          wl_EmpID & ",'" & _
                                          StrName & "','" & _
                                          StrAddress & "','" & _
                                          StrEMail & "','" & _
                                          StrTelePhone & "'," & _
                                          StrDOB & "," & _
                                          StrDOJ & "," & _
                                          lgEmpdsgID & "," & _
                                          StrDOL & ",'" & _
                                          chkIsActive.CheckState & "','" & _
                                          txtLogin.Text.Replace("'", "''") & "','" & _
                                          txtPassword.Text.Replace("'", "''") & "'," & _
                                          lgproID & ",'" & _
                                          chkshwinservice.CheckState & "')"

            ' Clearing after the save sets wl_EmpID back to zero, so the next Save inserts again.
            ' Refilling shows the new row in the grid.
            clsDataStore.Access.UpdateStatement(StrSql)
            MsgBox("Record Saved!", MsgBoxStyle.Information, "ORGANiZER")

            wp_Clear()

            wp_Fill()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            StrSql = Nothing : StrName = Nothing : StrAddress = Nothing
            StrDOB = Nothing : StrDOJ = Nothing : StrDOL = Nothing : StrTelePhone = Nothing
            StrEMail = Nothing : lgEmpdsgID = 0
        End Try

    End Sub

    ''' <summary>
    ''' Returns the form to the new-record state. The key becomes zero, the date pickers become
    ''' today and unchecked so they would save as NULL, and Active is checked. Designation defaults
    ''' to index 2 whenever the combo has items, and every error icon is cleared.
    ''' </summary>
    Private Sub wp_Clear() Implements IMaster.wp_Clear

        Try
            wl_EmpID = 0

            txtName.Clear()
            txtAddress.Clear()
            txtTelePhone.Clear()
            txtEmail.Clear()
            dtpDOB.Value = Today
            dtpDOB.Checked = False
            dtpDOJ.Value = Today
            dtpDOJ.Checked = False
            dtpDOL.Value = Today
            dtpDOL.Checked = False
            lblDisplay.Text = ""

            ' Both branches currently pick the same default designation.
            Select Case ModLogin.lg_Edition
                Case 1
                    If cboEmpDesignation.Items.Count > 0 Then cboEmpDesignation.SelectedIndex = 2
                Case Else
                    If cboEmpDesignation.Items.Count > 0 Then cboEmpDesignation.SelectedIndex = 2
            End Select
            chkIsActive.CheckState = System.Windows.Forms.CheckState.Checked

            txtLogin.Text = ""
            txtPassword.Text = ""
            If cboProfile.Items.Count > 0 Then
                ' Selecting the first profile and then -1 leaves the bound combo with no
                ' selection, so a later save stores proID 0 unless the user picks a profile.
                cboProfile.SelectedIndex = 0 : cboProfile.SelectedIndex = -1
            End If

            epEmployee.SetError(txtName, "")
            epEmployee.SetError(txtLogin, "")
            epEmployee.SetError(txtPassword, "")
            epEmployee.SetError(cboProfile, "")
            epEmployee.SetError(txtName, "")

            txtName.Focus()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    ''' <summary>
    ''' Deletion needs a loaded employee and a Yes answer. CanDeleteStatements is given a count
    ''' query on ServiceHistory rows assigned to this employee, and the DELETE runs only when that
    ''' call returns True.
    ''' </summary>
    Private Sub wp_Delete() Implements IMaster.wp_Delete

        Dim Str_SQL As String
        Dim Collection_Object As New Collection

        Try
            If wl_EmpID = 0 Then
                MsgBox("Please select an Employee to Delete", MsgBoxStyle.Exclamation, "ORGANiZER")
                Exit Sub
            End If

            ' Answering No leaves both the form and the database unchanged.
            If MessageBox.Show("Are you sure you want to Delete this Employee ?", "About to Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                Collection_Object.Add("SELECT COUNT(1) FROM ServiceHistory WHERE svhAssigned_empId = " & CStr(wl_EmpID))
                If clsDataStore.Access.CanDeleteStatements(Collection_Object) Then
                    Str_SQL = "DELETE FROM Employee WHERE empID = " & CStr(wl_EmpID)
                    clsDataStore.Access.DeleteStatement(Str_SQL)
                    wp_Clear()
                    wp_Fill()
                Else
                    MsgBox("Employee cannot be Deleted" & vbNewLine & "Service or Complaint assigned to this Employee.", MsgBoxStyle.Critical, "ORGANiZER")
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
    ''' Mirrors wp_Add but updates the row keyed by wl_EmpID. The license check here does not
    ''' recount; it relies on bw_flag, which wp_Retrieve set when the record was loaded.
    ''' </summary>
    Private Sub wp_Edit() Implements IMaster.wp_Edit

        Dim lgEmpdsgID As Int64
        Dim lgproID As Int64
        Dim itemp As Integer = 0
        Dim StrSql As String
        Dim strSqlLoginId, StrName, StrAddress, StrDOB, StrDOJ, StrDOL, strtelephone, StrEMail As String
        Try
            If ModLogin.lg_LicenseType <> 0 Then
                itemp = CInt(BasCommon.og_License.NoOfUsers)
                ' For example, with a limit of 5, 5 active rows and an inactive employee loaded,
                ' bw_flag is False, so ticking Active and saving is refused. Saving with Active
                ' still unticked goes through.
                If bw_flag = False And chkIsActive.CheckState = System.Windows.Forms.CheckState.Checked = True Then
                    MsgBox("You have reached the maximum limit of " & CStr(itemp) & " user license." & vbNewLine & _
                       "To buy additional user license kindly contact Brightline Softworks.", _
                       MsgBoxStyle.Critical, "ORGANiZER")
                    Exit Sub
                End If
            End If

            If Trim(txtName.Text) = "" Then
                StrName = ""
            Else
                StrName = Trim(txtName.Text.Replace("'", "''"))
            End If
            If Trim(txtAddress.Text) = "" Then
                StrAddress = ""
            Else
                StrAddress = Trim(txtAddress.Text.Replace("'", "''"))
            End If
            If dtpDOB.Checked = False Then
                StrDOB = "NULL"
            Else
                StrDOB = "'" & Format(dtpDOB.Value.Date, "yyyy/MM/dd") & "'"
            End If
            If dtpDOJ.Checked = False Then
                StrDOJ = "NULL"
            Else
                StrDOJ = "'" & Format(dtpDOJ.Value.Date, "yyyy/MM/dd") & "'"
            End If
            If dtpDOL.Checked = False Then
                StrDOL = "NULL"
            Else
                StrDOL = "'" & Format(dtpDOL.Value.Date, "yyyy/MM/dd") & "'"
            End If
            If Trim(txtTelePhone.Text) = "" Then
                strtelephone = ""
            Else
                strtelephone = Trim(txtTelePhone.Text.Replace("'", "''"))
            End If
            If Trim(txtEmail.Text) = "" Then
                StrEMail = ""
            Else
                StrEMail = Trim(txtEmail.Text.Replace("'", "''"))
            End If

            If cboEmpDesignation.SelectedIndex = -1 Then
                lgEmpdsgID = 0
            Else
                lgEmpdsgID = wf_GetDesignationID()
            End If

            If cboProfile.SelectedIndex = -1 Then
                lgproID = 0
            Else
                lgproID = CLng(cboProfile.SelectedValue)
            End If

            ' ''Check for user UserID available
            If txtLogin.Text <> "" Then
                ' The current employee is excluded from the match, so keeping one's own login is
                ' not reported as a duplicate.
                strSqlLoginId = "SELECT empID FROM Employee WHERE empLogin ='" & Trim(txtLogin.Text.Replace("'", "''")) & _
                                                                "' And empID <>" & CStr(wl_EmpID)
                If wf_CheckLoginIdExist(strSqlLoginId) = True Then
                    epEmployee.SetError(txtLogin, "LoginID already exist.")
                    uttcemployee.Tabs(1).Selected = True
                    Exit Sub
                Else
                    epEmployee.SetError(txtLogin, "")
                End If
            End If

            ' Here empIsActive is written as an unquoted number, while shwInservice stays quoted
            ' as in the INSERT.
            StrSql = "UPDATE Employee " & _
                                  "set empName = '" & StrName & _
                                      "', empAddress = '" & StrAddress & _
                                      "', empEMail = '" & StrEMail & _
                                      "', empTelePhone = '" & strtelephone & _
                                      "', empDob = " & StrDOB & _
                                      ", empDoj = " & StrDOJ & _
                                      ", dsgId = " & lgEmpdsgID & _
                                      ", empLeavingDate = " & StrDOL & _
                                      ", empIsActive = " & chkIsActive.CheckState & _
                                      ",  empLogin = '" & txtLogin.Text.Replace("'", "''") & _
                                      "', empPassword = '" & txtPassword.Text.Replace("'", "''") & _
                                      "', proID     = " & lgproID & _
                                      ", shwInservice = '" & chkshwinservice.CheckState & _
                                      "' WHERE empID =  " & wl_EmpID

            ' Clearing afterwards drops the edited record from the form, so the next Save inserts
            ' unless a row is clicked again.
            clsDataStore.Access.UpdateStatement(StrSql)
            MsgBox("Record Saved!", MsgBoxStyle.Information, "ORGANiZER")
            wp_Clear()
            wp_Fill()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            StrSql = Nothing : StrName = Nothing : StrAddress = Nothing
            StrDOB = Nothing : StrDOJ = Nothing : StrDOL = Nothing : strtelephone = Nothing
            StrEMail = Nothing : lgEmpdsgID = 0
        End Try

    End Sub

    ''' <summary>
    ''' Loads every employee by name into the grid, then rebinds the profile combo and clears its
    ''' selection. The column order matters: wp_AddTableStyles hides column 0, and the grid handlers
    ''' read column 0 as empID.
    ''' </summary>
    Private Sub wp_Fill() Implements IMaster.wp_Fill

        Dim strSQL As String

        Try
            strSQL = " SELECT empID, " & _
                            "empName, " & _
                            "empAddress, " & _
                            "empTelePhone " & _
                     "FROM Employee " & _
                     "ORDER BY empName"

            grdEmployee.DataSource = clsDataStore.Access.FillStatement(strSQL)

            strSQL = "SELECT proID,proName FROM Profile"

            cboProfile.DataSource = clsDataStore.Access.FillStatement(strSQL)
            cboProfile.DisplayMember = "proName"
            cboProfile.ValueMember = "proID"

            ' In a single-line If, both statements after Then are conditional, so an empty profile
            ' list skips both.
            If cboProfile.Items.Count > 0 Then cboProfile.SelectedIndex = 0 : cboProfile.SelectedIndex = -1

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    ''' <summary>
    ''' Loads the row for wl_EmpID into the controls. NULL columns become empty text, unchecked
    ''' boxes or an unchecked picker set to today. If no row matches, the controls keep their
    ''' previous values. It also recomputes bw_flag for wp_Edit.
    ''' </summary>
    Private Sub wp_Retrieve() Implements IMaster.wp_Retrieve

        Dim SQL As String
        Dim dtable1 As DataTable
        Dim itemp, itemp_activecount As Integer
        dtable1 = New DataTable
        itemp = 0 : itemp_activecount = 0

        Try
            SQL = "SELECT * " & _
                   "FROM Employee WHERE empID = " & wl_EmpID

            clsDataStore.Access.FillStatement(SQL, dtable1)

            If dtable1.Rows.Count > 0 Then
                ' Employee Name
                If dtable1.Rows(0).IsNull("empName") Then
                    txtName.Text = ""
                Else
                    txtName.Text = CStr(dtable1.Rows(0).Item("empName"))
                    ' The caption label is set only when the name is not NULL, so a NULL name
                    ' leaves the previous caption showing.
                    lblDisplay.Text = CStr(dtable1.Rows(0).Item("empName"))
                End If

                'address
                If dtable1.Rows(0).IsNull("empAddress") Then
                    txtAddress.Text = ""
                Else
                    txtAddress.Text = CStr(dtable1.Rows(0).Item("empAddress"))
                End If

                'date of birth
                If dtable1.Rows(0).IsNull("empDob") Then
                    dtpDOB.Value = Today
                    dtpDOB.Checked = False
                Else
                    dtpDOB.Value = CDate((dtable1.Rows(0).Item("empDob")))
                    dtpDOB.Checked = True
                End If

                'date of joining
                If dtable1.Rows(0).IsNull("empDoj") Then
                    dtpDOJ.Value = Today
                    dtpDOJ.Checked = False
                Else
                    dtpDOJ.Value = CDate((dtable1.Rows(0).Item("empDoj")))
                    dtpDOJ.Checked = True
                End If

                'Date of Leaving
                If dtable1.Rows(0).IsNull("empLeavingDate") Then
                    dtpDOL.Value = Today
                    dtpDOL.Checked = False
                Else
                    dtpDOL.Value = CDate((dtable1.Rows(0).Item("empLeavingDate")))
                    dtpDOL.Checked = True
                End If

                'telephone
                If dtable1.Rows(0).IsNull("empTelePhone") Then
                    txtTelePhone.Text = ""
                Else
                    txtTelePhone.Text = CStr(dtable1.Rows(0).Item("empTelePhone"))
                End If

                'mail id
                If dtable1.Rows(0).IsNull("empEMail") Then
                    txtEmail.Text = ""
                Else
                    txtEmail.Text = CStr(dtable1.Rows(0).Item("empEMail"))
                End If

                'emp designation
                If dtable1.Rows(0).IsNull("dsgId") Then
                    cboEmpDesignation.SelectedIndex = -1
                Else
                    ' Reverse mapping through wp_RetDesignationID. An ID outside its table leaves
                    ' the combo's current selection as it was.
                    wp_RetDesignationID(CLng(dtable1.Rows(0).Item("dsgID")))
                End If

                'Empisactive
                If dtable1.Rows(0).IsNull("empIsActive") Then
                    chkIsActive.Checked = False
                Else
                    chkIsActive.Checked = CBool(dtable1.Rows(0).Item("empIsActive"))
                End If

                ' IIf evaluates both branches, but reading the item is harmless here; DBNull
                ' simply becomes an empty string.
                txtLogin.Text = IIf(IsDBNull(dtable1.Rows(0).Item("empLogin")), "", dtable1.Rows(0).Item("empLogin"))
                txtPassword.Text = IIf(IsDBNull(dtable1.Rows(0).Item("empPassword")), "", dtable1.Rows(0).Item("empPassword"))

                If IsDBNull(dtable1.Rows(0).Item("proID")) Then
                    ' A NULL profile sets the value -1, which matches no proID in the bound list.
                    cboProfile.SelectedValue = -1
                Else
                    cboProfile.SelectedValue = dtable1.Rows(0).Item("proID")
                End If

                'show inservice
                If dtable1.Rows(0).IsNull("shwInservice") Then
                    chkshwinservice.Checked = False
                Else
                    chkshwinservice.Checked = CBool(dtable1.Rows(0).Item("shwInservice"))
                End If
            End If

            ' The flag is False only when the active count exactly equals the limit and the loaded
            ' employee is inactive. For example, limit 5 with 5 active and this one inactive gives
            ' False. With 4 active, or with this employee already active, it gives True.
            If ModLogin.lg_LicenseType <> 0 Then
                SQL = String.Empty
                SQL = "SELECT COUNT(empID) FROM Employee WHERE empIsActive = " & ClsValueParser.BooleanValue(True)
                itemp_activecount = CInt(clsDataStore.Access.GetSingleValue(SQL))
                itemp = CInt(BasCommon.og_License.NoOfUsers)
                If itemp_activecount = itemp And chkIsActive.Checked = False Then
                    bw_flag = False
                Else
                    bw_flag = True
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
    ''' In laptop mode toolbar items 2 and 4 are disabled and rights are not read. Otherwise rights
    ''' come from the profile. Afterwards the grid is filled and styled, and the edition layout is
    ''' applied.
    ''' </summary>
    Private Sub frmEmployee_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            Icon = My.Resources.GalbetiaLogo

            If ModLogin.bg_Laptop = False Then
                wp_CheckRightsOnLoad()
            Else
                If ModLogin.bg_Laptop = True Then
                    tsEmployee.Items(2).Enabled = False
                    tsEmployee.Items(4).Enabled = False
                End If
            End If

            txtName.Focus()

            wp_Fill()

            ' This must follow wp_Fill, because the grid has no columns to index until it is
            ' bound.
            wp_AddTableStyles()

            wp_SetControlEdition()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    ''' <summary>
    ''' Rights are reapplied before clearing so that item 2 becomes usable for a new record whenever
    ''' Add or Edit is allowed. ClearSelection removes the highlight from the previously loaded row.
    ''' </summary>
    Private Sub tsbNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbNew.Click

        Me.Cursor = Cursors.WaitCursor

        Try
            If ModLogin.bg_Laptop = False Then
                wp_CheckRightsOnNew()
                wp_CheckRightsOnLoad()
            End If
            wp_Clear()
            grdEmployee.ClearSelection()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Validation comes first. A zero wl_EmpID means insert, anything else means update. Rights are
    ''' then reapplied because wp_Clear has reset the form to a new record.
    ''' </summary>
    Private Sub tsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSave.Click

        Try
            If wf_Isvalid() Then
                If wl_EmpID = 0 Then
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

    ''' <summary>
    ''' wp_Delete handles the selection check and the confirmation itself. This handler only shows
    ''' the wait cursor around it.
    ''' </summary>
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
    ''' The hidden column 0 of the current row holds empID, and it becomes the record to load. With
    ''' an empty grid the handler resets the cursor and leaves the form as it is.
    ''' </summary>
    Private Sub grdEmployee_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdEmployee.CellClick

        Me.Cursor = Cursors.WaitCursor

        Try
            If ModLogin.bg_Laptop = False Then
                wp_CheckRightsOnGridClick()
            End If
            If grdEmployee.RowCount = 0 Then Me.Cursor = Cursors.Arrow : Exit Sub
            ' CInt narrows the Int64 key, so IDs beyond the Integer range would throw here and be
            ' reported by the Catch.
            wl_EmpID = CInt(grdEmployee.Item(0, grdEmployee.CurrentRow.Index).Value)
            wp_Retrieve()

            epEmployee.SetError(txtName, "")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Same as a cell click, so moving through the grid with the keyboard loads each row the cursor
    ''' lands on.
    ''' </summary>
    Private Sub grdEmployee_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdEmployee.KeyUp

        Me.Cursor = Cursors.WaitCursor

        Try
            If ModLogin.bg_Laptop = False Then
                wp_CheckRightsOnGridClick()
            End If
            If grdEmployee.RowCount = 0 Then Me.Cursor = Cursors.Arrow : Exit Sub

            wl_EmpID = CInt(grdEmployee.Item(0, grdEmployee.CurrentRow.Index).Value)
            wp_Retrieve()

            epEmployee.SetError(txtName, "")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Builds the same column list as wp_Fill and adds one condition for each filled search field.
    ''' Inputs containing the characters named in the message are refused before any query runs. The
    ''' result is ordered by name so it matches wp_Fill's column layout.
    ''' </summary>
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click

        Dim strSQL As String
        Dim vb_class As New ClsConditionBuilder

        Try
            strSQL = " SELECT empID, " & _
                            "empName, " & _
                            "empAddress, " & _
                            "empTelePhone " & _
                     "FROM Employee "

            vb_class.BaseQuery = strSQL

            If txtSearchName.Text <> "" Then
                If BasCommon.HasSpecialChr(txtSearchName.Text) Then
                    epEmployee.SetError(txtSearchName, "A search string cannot contain any of the following characters:" & vbNewLine & "',*,[,]")
                    Exit Sub
                Else
                    epEmployee.SetError(txtSearchName, "")
                End If

                vb_class.Add("empName", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSearchName.Text, Nothing, True)
            Else
                epEmployee.SetError(txtSearchName, "")
            End If

            If txtSearchTNo.Text <> "" Then
                If BasCommon.HasSpecialChr(txtSearchTNo.Text) Then
                    epEmployee.SetError(txtSearchTNo, "A search string cannot contain any of the following characters:" & vbNewLine & "',*,[,]")
                    Exit Sub
                Else
                    epEmployee.SetError(txtSearchTNo, "")
                End If

                vb_class.Add("empTelePhone", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSearchTNo.Text, Nothing, True)
            Else
                epEmployee.SetError(txtSearchTNo, "")
            End If

            If cboSearchDsg.SelectedIndex <> -1 Then
                ' Uses the same index-to-ID table as the edit combo, through wp_GetdsgID_Search.
                vb_class.Add("dsgId", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wp_GetdsgID_Search(), Nothing, True)
            End If

            strSQL = vb_class.GetQuery()

            strSQL = strSQL & " ORDER BY empName"

            grdEmployee.DataSource = clsDataStore.Access.FillStatement(strSQL)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            strSQL = Nothing : vb_class = Nothing
        End Try


    End Sub

    ''' <summary>
    ''' Reloads the full list and clears the search error icons; the search text boxes keep their
    ''' contents.
    ''' </summary>
    Private Sub btnShowAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowAll.Click

        Try
            wp_Fill()
            epEmployee.SetError(txtSearchName, "")
            epEmployee.SetError(txtSearchTNo, "")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    ''' <summary>
    ''' Clears the shared ObjectForm reference so it no longer points at this closing form.
    ''' </summary>
    Private Sub frmEmployee_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        Try
            ObjectForm.objfrmEmployee = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

#End Region

    ''' <summary>
    ''' Assumes the four columns in the order wp_Fill and btnSearch_Click select them, with column 0
    ''' as the key. In edition 1 the telephone column is also hidden and the grid is narrowed.
    ''' </summary>
    Private Sub wp_AddTableStyles()

        Try
            With grdEmployee
                .Columns(0).Visible = False
                .Columns(1).HeaderText = "Name"
                .Columns(1).Width = 220
                .Columns(1).Resizable = DataGridViewTriState.True
                .Columns(1).ReadOnly = True
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(2).HeaderText = "Address"
                .Columns(2).Width = 255
                .Columns(2).Resizable = DataGridViewTriState.True
                .Columns(2).ReadOnly = True
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(3).HeaderText = "Telephone No."
                .Columns(3).Width = 164
                .Columns(3).Resizable = DataGridViewTriState.False
                .Columns(3).ReadOnly = True
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                Select Case ModLogin.lg_Edition
                    Case 1
                        .Columns(3).Visible = False
                        .Size = New System.Drawing.Size(500, 271)
                End Select
            End With

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    ''' <summary>
    ''' Fixed table from combo index to stored dsgID: 0→189, 1→192, 2→193, 3→190, so the default
    ''' index 2 saves 193. Any other index returns 0. It must stay the inverse of
    ''' wp_RetDesignationID and match wp_GetdsgID_Search.
    ''' </summary>
    Private Function wf_GetDesignationID() As Int64

        Try
            Select Case cboEmpDesignation.SelectedIndex
                Case 0
                    wf_GetDesignationID = 189
                Case 1
                    wf_GetDesignationID = 192
                Case 2
                    wf_GetDesignationID = 193
                Case 3
                    wf_GetDesignationID = 190
            End Select

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Function
    ''' <summary>
    ''' Inverse of wf_GetDesignationID. An ID of 0 clears the selection, and any unlisted ID leaves
    ''' it unchanged. Exceptions here are swallowed without a message.
    ''' </summary>
    Private Sub wp_RetDesignationID(ByVal desgID As Int64)

        Try
            Select Case desgID
                Case 189
                    cboEmpDesignation.SelectedIndex = 0
                Case 192
                    cboEmpDesignation.SelectedIndex = 1
                Case 193
                    cboEmpDesignation.SelectedIndex = 2
                Case 190
                    cboEmpDesignation.SelectedIndex = 3
                Case 0
                    cboEmpDesignation.SelectedIndex = -1
            End Select

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Same index-to-ID table as wf_GetDesignationID, applied to the search combo. An index outside
    ''' 0–3 returns 0.
    ''' </summary>
    Private Function wp_GetdsgID_Search() As Int64

        Try
            Select Case cboSearchDsg.SelectedIndex
                Case 0
                    wp_GetdsgID_Search = 189
                Case 1
                    wp_GetdsgID_Search = 192
                Case 2
                    wp_GetdsgID_Search = 193
                Case 3
                    wp_GetdsgID_Search = 190
            End Select

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Function

    ''' <summary>
    ''' A profile ID of -1 skips the whole rights check, leaving the toolbar as it is. Otherwise
    ''' item 0 follows wb_Add and item 4 follows wb_Delete. Item 2 ends up enabled only when Add is
    ''' allowed. For example, Edit allowed but Add denied leaves item 2 disabled from the first
    ''' block, because the second block changes it only when both flags agree.
    ''' </summary>
    Private Sub wp_CheckRightsOnLoad()

        Try
            If log_ProfileID <> -1 Then

                wf_CheckModuleRights(1, wb_Add, wb_Edit, wb_Delete)

                If wb_Add = False Then
                    tsEmployee.Items(0).Enabled = False
                    tsEmployee.Items(2).Enabled = False
                Else
                    If wb_Add = True Then
                        tsEmployee.Items(0).Enabled = True
                        tsEmployee.Items(2).Enabled = True
                    End If
                End If

                If wb_Edit = False And wb_Add = False Then
                    tsEmployee.Items(2).Enabled = False
                Else
                    If wb_Edit = True And wb_Add = True Then
                        tsEmployee.Items(2).Enabled = True
                    End If
                End If

                If wb_Delete = False Then
                    tsEmployee.Items(4).Enabled = False
                Else
                    tsEmployee.Items(4).Enabled = True
                End If

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub
    ''' <summary>
    ''' After a row is loaded, item 2 follows wb_Edit alone, whatever the Add right is.
    ''' </summary>
    Private Sub wp_CheckRightsOnGridClick()

        Try
            If log_ProfileID <> -1 Then

                If wb_Edit = True Then
                    tsEmployee.Items(2).Enabled = True
                Else
                    If wb_Edit = False Then
                        tsEmployee.Items(2).Enabled = False
                    End If
                End If

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    ''' <summary>
    ''' For a new record, item 2 is enabled when either Edit or Add is allowed. This method never
    ''' disables it.
    ''' </summary>
    Private Sub wp_CheckRightsOnNew()

        Try
            If log_ProfileID <> -1 Then

                If wb_Edit = True Then
                    tsEmployee.Items(2).Enabled = True
                Else
                    If wb_Edit = False And wb_Add = True Then
                        tsEmployee.Items(2).Enabled = True
                    End If
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try


    End Sub

    ''' <summary>
    ''' Edition 1 hides the dates, email and designation fields and the extra search filters, and
    ''' moves the remaining controls up. Edition 2 hides only the birth date, join date and email,
    ''' and shifts the leaving date, telephone and designation upward. Other editions show the date
    ''' and designation controls. Every branch defaults the designation to index 2 when items exist.
    ''' </summary>
    Private Sub wp_SetControlEdition()

        Try

            Select Case ModLogin.lg_Edition
                Case 1
                    lblEmpDOB.Visible = False : lblEmpDOJ.Visible = False : lblEmpDOL.Visible = False : lblEmpEmail.Visible = False : lblDesignation.Visible = False
                    txtEmail.Visible = False : dtpDOL.Visible = False : dtpDOB.Visible = False : dtpDOJ.Visible = False : cboEmpDesignation.Visible = False
                    If cboEmpDesignation.Items.Count > 0 Then cboEmpDesignation.SelectedIndex = 2
                    cboSearchDsg.Visible = False : lblSearchDsg.Visible = False : lblSearchTNo.Visible = False : txtSearchTNo.Visible = False
                    btnSearch.Location = New Point(83, 59) : btnShowAll.Location = New Point(183, 59)
                    uegbEmpSearch.ExpandedSize = New System.Drawing.Size(283, 129)
                    uegbEmpSearch.Location = New System.Drawing.Point(523, 120)
                    lblEmpTelNo.Location = New Point(18, 151) : txtTelePhone.Location = New Point(111, 147)
                    chkIsActive.Location = New Point(19, 187) : chkshwinservice.Location = New Point(153, 187)
                    uttcemployee.Size = New System.Drawing.Size(500, 250)
                Case 2
                    lblEmpDOB.Visible = False : lblEmpDOJ.Visible = False : dtpDOB.Visible = False : dtpDOJ.Visible = False : lblEmpEmail.Visible = False : txtEmail.Visible = False
                    lblEmpDOL.Location = New Point(18, 151) : lblEmpTelNo.Location = New Point(18, 187) : lblDesignation.Location = New Point(18, 223)
                    dtpDOL.Location = New Point(111, 147) : txtTelePhone.Location = New Point(111, 183) : cboEmpDesignation.Location = New Point(111, 219)
                    If cboEmpDesignation.Items.Count > 0 Then cboEmpDesignation.SelectedIndex = 2
                Case Else
                    lblEmpDOB.Visible = True : lblEmpDOJ.Visible = True : lblDesignation.Visible = True
                    dtpDOB.Visible = True : dtpDOJ.Visible = True : cboEmpDesignation.Visible = True
                    If cboEmpDesignation.Items.Count > 0 Then cboEmpDesignation.SelectedIndex = 2
                    cboSearchDsg.Visible = True
            End Select

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    ''' <summary>
    ''' Runs the given scalar query and returns True when the value converts to an integer above
    ''' zero. The callers select empID, so any matching row with a positive key counts as a
    ''' duplicate. After an exception it shows the message and returns False, so the save continues.
    ''' </summary>
    Private Function wf_CheckLoginIdExist(ByVal SQL As String) As Boolean

        Try
            Dim lg As Integer
            lg = CInt(clsDataStore.Access.GetSingleValue(SQL))
            If lg > 0 Then
                wf_CheckLoginIdExist = True
                Exit Function
            Else
                wf_CheckLoginIdExist = False
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Function
End Class
End Namespace
