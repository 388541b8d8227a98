' Lets the user choose a department, shown here as a company, and make it the working one. On
' load, the combo box is bound to the ID and name columns of multiDepartment, with nothing
' preselected. Saving checks that a department is chosen and rewrites the Path entry in the
' settings file so that its last segment is the chosen ID. It then sets the shared ObjectForm
' department fields, loads details through wp_GetDepDetails and, for edition 4, retitles frmMain.
' Errors appear in message boxes, except in the settings writer, which rethrows them to the save
' handler.
Namespace Organizer
Public Class frmSwitchCompany
    Implements IMaster


    Private Sub frmSwitchCompany_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load


        Try

            Call wp_FillComboDepartment()

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")

        End Try

    End Sub

    Private Sub wp_FillComboDepartment()

        Dim ls_sql As String

        Try

            ls_sql = "SELECT mdepID, mdepName FROM multiDepartment ORDER BY mdepName"

            cboSwitchCompany.DataSource = clsDataStore.Access.FillStatement_Department(ls_sql)
            cboSwitchCompany.DisplayMember = "mdepName"
            cboSwitchCompany.ValueMember = "mdepID"

            If cboSwitchCompany.Items.Count > 0 Then
                ' Index -1 clears the selection that binding makes, so the user must pick one;
                ' SelectedValue is then Nothing, which the save check rejects.
                cboSwitchCompany.SelectedIndex = -1
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ls_sql = Nothing
        End Try

    End Sub

    Private Sub wp_WriteINI_Department(ByVal DepID As Long)

        Try

            Dim ls_DBPath As String = wf_ReadINI_DBPath()

            Dim ln_Length As Long
            ' For a path of D:\db\3, LastIndexOf gives 5, plus 1 is 6, so Remove keeps D:\db\ and
            ' appending ID 7 yields D:\db\7; with no backslash the result is 0 and the whole path
            ' becomes just the ID.
            ln_Length = ls_DBPath.LastIndexOf("\")
            ln_Length = ln_Length + 1

            'Removing the last characters
            ls_DBPath = ls_DBPath.Remove(ln_Length, ls_DBPath.Length - ln_Length)

            'Adding the department ID
            ls_DBPath &= DepID

            INIReadWrite.INIWrite(sl_INIPath, "App", "Path", ls_DBPath)

            ln_Length = Nothing
            ls_DBPath = Nothing

        Catch ex As Exception
            ' Rethrowing lets the save handler report the error and skip switching the shared
            ' department.
            Throw
        End Try

    End Sub

    Private Sub tsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSave.Click

        Dim ls_edition As String = ""

        Try

            ' Marks the combo through the error provider and stops the save while no value is
            ' chosen; the else branch clears an earlier mark.
            If cboSwitchCompany.SelectedValue = Nothing Then
                epSwitchCompany.SetError(cboSwitchCompany, "Please select the Company")
                Exit Sub
            Else
                epSwitchCompany.SetError(cboSwitchCompany, "")
            End If

            ' The ID is saved to the settings file before the company is taken and its details
            ' load, so a failed write leaves the current company in place.
            wp_WriteINI_Department(CLng(cboSwitchCompany.SelectedValue))
            ObjectForm.comm_sw_depName = Trim(cboSwitchCompany.Text)
            ' The ID is stored before wp_GetDepDetails is called with it, so details load for the
            ' new department.
            ObjectForm.comm_lw_depID = CLng(cboSwitchCompany.SelectedValue)
            wp_GetDepDetails(ObjectForm.comm_lw_depID)

            ' Only edition 4 refreshes the main window title; for other editions the title keeps
            ' the earlier department name.
            Select Case lg_Edition
                Case 4
                    ls_edition = " Premium Edition "
                    ' A profile ID of -1 gets the admin-only suffix instead of the bracketed user
                    ' name.
                    If log_ProfileID = -1 Then
                        frmMain.Text = "ORGANiZER - " & gs_MajorVer & " R " & gs_MinorVer & "." & gs_BuildVer & ls_edition & ObjectForm.comm_sw_depName & "  (" & ObjectForm.comm_sw_YearName & ") ADMIN TASKS ONLY."
                    Else
                        frmMain.Text = "ORGANiZER - " & gs_MajorVer & " R " & gs_MinorVer & "." & gs_BuildVer & ls_edition & ObjectForm.comm_sw_depName & "  (" & ObjectForm.comm_sw_YearName & ") [" & log_usrName & "]"
                    End If
            End Select

            MsgBox("Company changed successfully !", MsgBoxStyle.Information, "Company Changed ")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub tsbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClose.Click

        Try
            Me.Close()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Empty IMaster members; this one returns the default False.
    ''' </summary>
    Private Function wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid

    End Function

    Private Sub wp_Add() Implements IMaster.wp_Add

    End Sub

    Private Sub wp_Clear() Implements IMaster.wp_Clear

    End Sub

    Private Sub wp_Delete() Implements IMaster.wp_Delete

    End Sub

    Private Sub wp_Edit() Implements IMaster.wp_Edit

    End Sub

    Private Sub wp_Fill() Implements IMaster.wp_Fill

    End Sub

    Private Sub wp_Retrieve() Implements IMaster.wp_Retrieve

    End Sub
End Class
End Namespace
