' Lets the user switch the working company (department) and financial year. On load, the company
' combo is filled from multiDepartment and the year combo from FinYear, and each preselects the
' current shared ID (comm_lw_depID, comm_lw_YearID). Committing a new company reloads the year
' list. Save runs validation first, then writes the chosen department into the INI file, updates
' the shared company and year globals, and rebuilds the main window title.
Namespace Organizer
Public Class frmSwitch
    Implements IMaster

    ''' <summary>
    ''' Both combos are checked before returning, so each can show its own error icon at once;
    ''' because the year check runs last, the year box gets focus when both are empty.
    ''' </summary>
    Private Function wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid
        Try
            wf_Isvalid = True

            ' With late binding, comparing to Nothing also matches a zero value, so an ID of 0
            ' counts as no selection.
            If cboSwitchCompany.SelectedValue = Nothing Then
                wf_Isvalid = False
                epSwitch.SetError(cboSwitchCompany, "Please select the Company")
                cboSwitchCompany.Focus()
            Else
                ' Clearing the text removes an icon left by an earlier failed attempt.
                epSwitch.SetError(cboSwitchCompany, "")
            End If

            If cboSwitchYear.SelectedValue = Nothing Then
                wf_Isvalid = False
                epSwitch.SetError(cboSwitchYear, "Please select the Year")
                cboSwitchYear.Focus()
            Else
                epSwitch.SetError(cboSwitchYear, "")
            End If

            ' Leaves early so the reset to True below is skipped.
            If wf_Isvalid = False Then
                wf_Isvalid = False
                Exit Function
            End If

            wf_Isvalid = True

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Function

    Private Sub wp_Add() Implements IMaster.wp_Add

    End Sub

    Private Sub wp_Clear() Implements IMaster.wp_Clear

    End Sub

    Private Sub wp_Delete() Implements IMaster.wp_Delete

    End Sub

    Private Sub wp_Edit() Implements IMaster.wp_Edit

    End Sub

    ''' <summary>
    ''' Companies load before years.
    ''' </summary>
    Private Sub wp_Fill() Implements IMaster.wp_Fill
        wp_FillComboDepartment()
        wp_FillComboYear()
    End Sub

    Private Sub wp_Retrieve() Implements IMaster.wp_Retrieve

    End Sub

    Private Sub frmSwitch_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        wp_Fill()
    End Sub

    Private Sub tsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSave.Click
        Try
            If (wf_Isvalid()) Then
                wp_Save()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")

        End Try
    End Sub


    Private Sub tsbClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbClose.Click
        Me.Close()
    End Sub

    Private Sub cboSwitchCompany_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSwitchCompany.SelectionChangeCommitted
        Dim sl_DepPath As String

        sl_DepPath = wf_ReadINI_DepartmentPath()
        sl_DepPath = (sl_DepPath & "\" & cboSwitchCompany.SelectedValue & "\DB\IxleTo.mdb" & ";JET OLEDB:Database Password=YOUR_DB_PASSWORD;")

        ' The year list is re-queried each time a company is committed.
        wp_FillComboYear()

    End Sub
    Private Sub wp_FillComboYear()
        Dim sl_SQL As String


        Try
            sl_SQL = "SELECT yearID, yearName " & _
                     "FROM FinYear " & _
                     "WHERE yearName <> '<Reserved>' " & _
                     "ORDER BY yearName DESC"

            cboSwitchYear.DataSource = clsDataStore.Access.FillStatement(sl_SQL)

            cboSwitchYear.DisplayMember = "YearName"
            cboSwitchYear.ValueMember = "YearID"
            ' Preselects the current year only when rows came back.
            If cboSwitchYear.Items.Count > 0 Then cboSwitchYear.SelectedValue = comm_lw_YearID

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            sl_SQL = Nothing
        End Try
    End Sub

    Private Sub wp_FillComboDepartment()
        Dim sl_sql As String

        Try

            sl_sql = "SELECT mdepID, mdepName FROM multiDepartment ORDER BY mdepName"

            ' Companies use a different fill call from the year list.
            cboSwitchCompany.DataSource = clsDataStore.Access.FillStatement_Department(sl_sql)

            cboSwitchCompany.DisplayMember = "mdepName"
            cboSwitchCompany.ValueMember = "mdepID"
            If cboSwitchCompany.Items.Count > 0 Then cboSwitchCompany.SelectedValue = comm_lw_depID

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            sl_sql = Nothing
        End Try
    End Sub
    Private Sub wp_Save()
        Dim sl_Edition As String = ""

        Try

            ' The INI write comes first; if it throws, the globals and title stay unchanged and
            ' the catch below shows the message.
            wp_WriteINI_Department(cboSwitchCompany.SelectedValue)
            comm_sw_depName = Trim(cboSwitchCompany.Text)
            comm_lw_depID = cboSwitchCompany.SelectedValue
            ' Department details are loaded for the new ID before the year globals change.
            wp_GetDepDetails(comm_lw_depID)
            comm_sw_YearName = Trim(cboSwitchYear.Text)
            comm_lw_YearID = cboSwitchYear.SelectedValue

            ' Only edition 4 updates the title; any other value leaves it as it was. A profile ID
            ' of -1 gets the admin suffix, and any other ID gets the user name in brackets.
            Select Case lg_Edition
                Case 4
                    sl_Edition = " Premium Edition "
                    If log_ProfileID = -1 Then
                        frmMain.Text = "ORGANiZER - " _
                        & gs_MajorVer & " R " _
                        & gs_MinorVer & "." _
                        & gs_BuildVer & sl_Edition _
                        & comm_sw_depName & "  (" & comm_sw_YearName & ") ADMIN TASKS ONLY."
                    Else
                        frmMain.Text = "ORGANiZER - " _
                        & gs_MajorVer & " R " _
                        & gs_MinorVer & "." _
                        & gs_BuildVer & sl_Edition _
                        & comm_sw_depName & "  (" & comm_sw_YearName & ")" _
                        & " [" & log_usrName & "]"
                    End If
            End Select

            MsgBox("Company changed successfully !", MsgBoxStyle.Information, "Company Changed ")


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")

        End Try
    End Sub
    ''' <summary>
    ''' Replaces the last segment of the stored DB path with the department ID, e.g. "C:\Data\5":
    ''' LastIndexOf gives 7, plus one is 8, Remove keeps "C:\Data\", and ID 12 makes "C:\Data\12".
    ''' With no backslash, the index becomes 0 and the whole path is replaced by the ID.
    ''' </summary>
    Private Sub wp_WriteINI_Department(ByVal DepID As Long)
        Dim sl_DBPath As String
        Dim intpos As Long

        Try

            sl_DBPath = wf_ReadINI_DBPath()
            intpos = sl_DBPath.LastIndexOf("\")
            intpos = intpos + 1
            sl_DBPath = sl_DBPath.Remove(intpos, sl_DBPath.Length - intpos)

            sl_DBPath = sl_DBPath & DepID

            INIWrite(sl_INIPath, "App", "Path", sl_DBPath)

            intpos = Nothing
            sl_DBPath = Nothing

        Catch ex As Exception
            ' Rethrows with the original stack so wp_Save reports the error and skips its global
            ' updates.
            Throw
        End Try

    End Sub

End Class
End Namespace
