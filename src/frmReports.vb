Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Excel = Microsoft.Office.Interop.Excel
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinChart
Imports Infragistics.Win.UltraWinGrid
Imports System.Drawing.Printing
Imports System.Data.DataTableExtensions


Namespace Organizer
Partial Public Class frmReports
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region "Variable Declaration"
    Private ws_SerialNo1 As String
    Private ws_SerialNo2 As String
    Private ws_SerialNo3 As String
    Private ws_RecordNo As String

    ''' <summary>
    ''' Builds the WHERE of the date range; wp_Fill makes a fresh one for each run.
    ''' </summary>
    Private wo_Reports As ClsConditionBuilder
    ''' <summary>
    ''' The range and ORDER BY appended to ws_Query, and the parts of the union reports.
    ''' </summary>
    Private ws_Selection As String
    Private ws_Query1 As String
    Private ws_Query2 As String
    Private ws_Query3 As String
    Private ws_Query4 As String
    ''' <summary>
    ''' Number ranges for each part of the union reports (Local, Retail, Non-Stock, Service bills,
    ''' stock and direct billing); each continues a WHERE clause or is empty.
    ''' </summary>
    Private ws_LBSelection As String
    Private ws_RBSelection As String
    Private ws_NSSelection As String
    Private ws_ServiceSelection As String
    Private ws_StockSelection As String
    Private ws_DBSelection As String
#End Region

#Region "Form Events"

    Public Sub New()
        ' The designer part carries no DesignerGenerated mark, so no constructor is made for it.
        InitializeComponent()
    End Sub

    Private Sub frmReports_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim FromDate, ToDate As Date
        Try
            Me.Icon = My.Resources.GalbetiaLogo
            wp_GetSerialNo()
            wp_CheckRightsOnLoad()
            ' Fills the report tree of the edition.
            wp_SetControlEdition()
            tvtreeReport.ExpandAll()
            ' A date range starts on the current month.
            wp_GetThisMonthDate(FromDate, ToDate)
            dtpFromDate.CustomFormat = "dd/MM/yyyy"
            dtpToDate.CustomFormat = "dd/MM/yyyy"
            dtpFromDate.Value = FromDate
            dtpToDate.Value = ToDate
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub frmReports_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            ObjectForm.objfrmReports = Nothing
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
    ''' Picking a report sets its filters and shows its rows; a group node does nothing.
    ''' </summary>
    Private Sub tvtreeReport_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvtreeReport.AfterSelect
        Try
            If e.Node.Nodes.Count = 0 Then
                wp_SetFilter()
                wp_Fill()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub btnGetReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetReport.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If Not IsNothing(tvtreeReport.SelectedNode) Then
                wp_Fill()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsbexporttoexcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbexporttoexcel.Click, btnEtExcel.Click
        If Not IsNothing(tvtreeReport.SelectedNode) Then
            wp_ExportToExcel()
        End If
    End Sub

    Private Sub tsmiOptions_ButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiOptions.ButtonClick
        tsmiOptions.ShowDropDown()
    End Sub

#End Region

#Region "Functions"

    Private Function wf_ReadINI_CompanyType(ByVal SerialNo As String) As String
        Dim ws_CompanyType As String = ""

        Try
            ' Reads key SerialNo from section CompanyType of CompanyType.ini in the database
            ' folder.
            ws_CompanyType = INIReadWrite.INIRead(modConnection.wf_ReadINI_DBPath & "\CompanyType.ini", "CompanyType", SerialNo, "<<Not Defined>>")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        ' Returns "" when the read throws; "<<Not Defined>>" is only the fallback passed for the
        ' key.
        Return ws_CompanyType
    End Function


    Private Sub wp_GetSerialNo()
        Try
            ' Each read traps its own error, so a failed key stays empty while the others still
            ' load. An unreadable file can show four messages.
            ws_SerialNo1 = wf_ReadINI_CompanyType("SrNo1")
            ws_SerialNo2 = wf_ReadINI_CompanyType("SrNo2")
            ws_SerialNo3 = wf_ReadINI_CompanyType("SrNo3")
            ws_RecordNo = wf_ReadINI_CompanyType("RecordNo")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub
#End Region

End Class
End Namespace
