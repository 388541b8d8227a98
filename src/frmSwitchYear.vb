' Lets the user pick a financial year from the FinYear table and make it the current year for the
' session. On load, wp_FillComboYear binds the year list to the combo box and leaves nothing
' selected. Save checks that a year was chosen, then copies its ID and name into the shared
' ObjectForm fields. In the Premium edition it also rewrites the main window title to show the new
' year.
Imports Microsoft.VisualBasic
Imports System
Imports System.Object
Imports System.Math
Imports System.Array
Imports System.DBNull
Imports System.Data.OleDb
Imports System.Drawing
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Threading
Imports appReg = GalbetiaKey.appReg
Imports biz = GalbetiaKey.BusinessRule
Imports ParamM = GalbetiaKey.BusinessRule.ParamMgrC
Imports Microsoft.Win32
Imports Excel = Microsoft.Office.Interop.excel

namespace Organizer
Public Class frmSwitchYear
    Implements IMaster

#Region " Private Declaration "

#End Region

#Region " Events "

    Private Sub frmSwitchYear_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Try
            wp_FillComboYear()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    Private Sub tsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSave.Click
        Dim msg As String = ""
        Try
            ' The combo starts with no selection, so this blocks saving until the user picks a
            ' year; the error provider marks the combo and the save stops there.
            If cboSwitchYear.SelectedValue = Nothing Then
                epSwitchYear.SetError(cboSwitchYear, "Please select the Year")
                Exit Sub
            Else
                ' Clears any error message left over from an earlier failed attempt.
                epSwitchYear.SetError(cboSwitchYear, "")
            End If
            ' The ID comes from the bound yearID column (ValueMember); the name is the displayed
            ' yearName.
            ObjectForm.comm_lw_YearID = cboSwitchYear.SelectedValue
            ObjectForm.comm_sw_YearName = cboSwitchYear.Text

            ' Only Premium has a case here, so other editions keep their title but still get the
            ' success message.
            Select Case lg_Edition
                Case ModLogin.eEdition.Premium
                    msg = " Premium Edition "
                    ' A profile ID of -1 gets the ADMIN TASKS ONLY suffix instead of the user
                    ' name.
                    If log_ProfileID = -1 Then
                        frmMain.Text = "ORGANiZER - " & gs_MajorVer & " R " & gs_MinorVer & "." & gs_BuildVer & msg & ObjectForm.comm_sw_depName & "  (" & ObjectForm.comm_sw_YearName & ") ADMIN TASKS ONLY."
                    Else
                        frmMain.Text = "ORGANiZER - " & gs_MajorVer & " R " & gs_MinorVer & "." & gs_BuildVer & msg & ObjectForm.comm_sw_depName & "  (" & ObjectForm.comm_sw_YearName & ") [" & log_usrName & "]"
                    End If
            End Select

            MsgBox("Year changed successfully !", MsgBoxStyle.Information, "Year Changed ")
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

#End Region

#Region " Methods "

    Private Sub wp_FillComboYear()
        Dim strSelect As String
        Try
            ' Rows named '<Reserved>' are left out. The descending sort is on the text, so
            ' "2024-25" lists before "2023-24".
            strSelect = "SELECT yearID, yearName FROM FinYear " & "WHERE yearName <> '<Reserved>' ORDER BY yearName DESC"
            cboSwitchYear.DataSource = clsDataStore.Access.FillStatement(strSelect)
            cboSwitchYear.DisplayMember = "YearName"
            cboSwitchYear.ValueMember = "YearID"
            If cboSwitchYear.Items.Count > 0 Then
                ' Binding selects the first row on its own; setting -1 removes that selection so
                ' the user must choose a year.
                cboSwitchYear.SelectedIndex = -1
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            strSelect = Nothing
        End Try
    End Sub


#End Region

#Region " ComboBox Events "

#End Region

#Region " Methods "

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

#End Region

   
End Class
End Namespace
