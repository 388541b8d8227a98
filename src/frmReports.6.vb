' Holds the data and setup code for the reports form. wp_Fill starts a fresh condition builder,
' lets wp_SetFilterQuery build the query, and binds the grid itself only when that call left the
' grid unbound. wp_CheckRightsOnLoad gates Excel export on the print right for non-administrators.
' wp_SetControlEdition picks the report tree filler and visible buttons by edition.
#Region " Imports "
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient
#End Region

Namespace Organizer
Partial Public Class frmReports
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    ''' <summary>
    ''' Passed to wf_CheckModuleRights; only wb_Print is read in this file.
    ''' </summary>
    Private wb_Add As Boolean
    Private wb_Edit As Boolean
    Private wb_Print As Boolean

    Friend WithEvents btnGetReport As System.Windows.Forms.Button
    Friend WithEvents tsbexporttoexcel As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsmiOptions As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents tsbFieldChooser As System.Windows.Forms.ToolStripButton

#Region " Interface Functions "

    ''' <summary>
    ''' Shows the rows of the report picked in the tree, within the chosen range.
    ''' wp_SetFilterQuery binds most reports itself; the rest only leave their text in ws_Query,
    ''' and are bound here.
    ''' </summary>
    Private Sub wp_Fill() Implements ITransaction.wp_Fill
        Dim lo_Shown As Object
        Try
            ' A fresh builder for each run, so no condition of an earlier run is kept.
            wo_Reports = New ClsConditionBuilder
            ' Keeps the current source so a later check can see whether wp_SetFilterQuery rebound
            ' the grid.
            lo_Shown = ugrdReports.DataSource
            wp_SetFilterQuery()
            ' Is compares references, so any new source set by wp_SetFilterQuery counts as bound,
            ' even if it holds the same rows.
            If ugrdReports.DataSource Is lo_Shown And ws_Query <> "" Then
                ugrdReports.DataSource = clsDataStore.Access.FillStatement(ws_Query)
            End If
        Catch ex As Exception
            ' Any error ends the fill with a message, and the grid keeps whatever source it had
            ' when the error occurred.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ' Reports are read only: nothing is added, edited or deleted here.
    Private Sub wp_Add() Implements ITransaction.wp_Add
    End Sub
    Private Sub wp_Edit() Implements ITransaction.wp_Edit
    End Sub
    Private Sub wp_Delete() Implements ITransaction.wp_Delete
    End Sub
    Private Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
    End Sub
    Private Sub wp_Clear() Implements ITransaction.wp_Clear
    End Sub
    Private Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
    End Function

#End Region

#Region " Privilege Functions "
    Private Sub wp_CheckRightsOnLoad()
        Try
            ' Administrators skip the check, so the export button keeps whatever state the
            ' designer gave it.
            If log_ProfileID <> -1 Then ' If Not an administrator
                wf_CheckModuleRights(35, wb_Add, wb_Edit, wb_Print, False)
                ' Export to Excel follows the print right alone; the add and edit rights have no
                ' effect here.
                If wb_Print = True Then
                    tsbexporttoexcel.Enabled = True
                Else
                    tsbexporttoexcel.Enabled = False
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub
#End Region

#Region " PopulateReportFilter "
    Private Sub wp_SetControlEdition()
        Try
            ' The edition picks one of four tree fillers; each branch also adjusts which buttons
            ' show.
            Select Case lg_Edition
                Case App_EditionEnum.Basic
                    wp_FillTRBasic()
                    tsmiOptions.Visible = False
                    btnDates.Visible = False
                    ' With the dates button hidden, the Get Report button is moved to a fixed
                    ' spot.
                    btnGetReport.Location = New Point(723, 120)

                Case App_EditionEnum.Standard
                    wp_FillTRStandard()
                    btnDates.Visible = False
                    btnGetReport.Location = New Point(723, 120)

                Case App_EditionEnum.Professional
                    wp_FillTRProfessional()
                ' Any edition value not listed gets the full tree. This is the only branch that
                ' shows the field chooser.
                Case Else
                    wp_FillTreeReports()
                    tsbFieldChooser.Visible = True

            End Select

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub
#End Region

End Class
End Namespace
