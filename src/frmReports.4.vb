' Builds report SQL and exports report grids to Excel from the reports form. wp_SetSerialQuery
' fills the placeholders in ws_Query, either with the form's configured field captions or with
' fixed column names. wp_ExportToExcel writes ugrdReports to a timestamped .xls file in a temp
' subfolder, then passes the path to wp_OpenExcelDoc, which opens it with the shell.
Imports System.IO
Imports Infragistics.Win.UltraWinGrid

Namespace Organizer
Partial Public Class frmReports
    Inherits Form
    Implements ITransaction

#Region "Declarations"

    ''' <summary>
    ''' Holds the query template; wp_SetSerialQuery rewrites its placeholders in place, so it must
    ''' be loaded before that call.
    ''' </summary>
    Dim ws_Query As String

    Friend WithEvents ugrdReports As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents ExcelReports As Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter

#End Region

#Region "Methods"

    Private Sub wp_SetSerialQuery()
        Try

            Dim ws_CheckText As Boolean

            ' A value counts only when it is neither the "<<Not Defined>>" marker nor blank.
            ' Otherwise the placeholder falls back to a fixed column name. For example, "Unit
            ' Serial" replaces "@SrNo1" as "Unit_Serial".
            ws_CheckText = Not (ws_SerialNo1 = "<<Not Defined>>") And Not (Trim(ws_SerialNo1) = "")
            If ws_CheckText Then
                ' Spaces become underscores so the caption forms a single identifier in the SQL
                ' text.
                ws_Query = ws_Query.Replace("@SrNo1", ws_SerialNo1.Replace(" ", "_"))
            Else
                ws_Query = ws_Query.Replace("@SrNo1", "SerialNo")
            End If

            ws_CheckText = Not (ws_SerialNo2 = "<<Not Defined>>") And Not (Trim(ws_SerialNo2) = "")
            If ws_CheckText Then
                ws_Query = ws_Query.Replace("@SrNo2", ws_SerialNo2.Replace(" ", "_"))
            Else
                ws_Query = ws_Query.Replace("@SrNo2", "CompressorNo")
            End If

            ws_CheckText = Not (ws_SerialNo3 = "<<Not Defined>>") And Not (Trim(ws_SerialNo3) = "")
            If ws_CheckText Then
                ws_Query = ws_Query.Replace("@SrNo3", ws_SerialNo3.Replace(" ", "_"))
            Else
                ws_Query = ws_Query.Replace("@SrNo3", "FanMotorNo")
            End If

            ' The same rule applies to each of the four placeholders. Once a placeholder is
            ' replaced, a later call finds nothing left to replace.
            ws_CheckText = Not (ws_RecordNo = "<<Not Defined>>") And Not (Trim(ws_RecordNo) = "")
            If ws_CheckText Then
                ws_Query = ws_Query.Replace("@RecordNo", ws_RecordNo.Replace(" ", "_"))
            Else
                ws_Query = ws_Query.Replace("@RecordNo", "RecordNo")
            End If

        Catch ex As Exception
            ' Any failure is only shown to the user, so ws_Query may be left partly substituted.
            Dim _objex As Exception = ex
            MsgBox(_objex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Export data from an UltraGrid to Excel
    ''' </summary>
    Private Sub wp_ExportToExcel()

        ' The wait cursor is set before the Try block and restored after it, so the cursor resets
        ' on the early return, on success and on any caught error.
        Me.Cursor = Cursors.WaitCursor

        Dim ls_DateTime As String
        Dim ls_FullFilename As String
        Dim ls_ReportName As String
        Dim ls_Time As String
        Dim ls_Folder As String

        Try

            ' Nothing is exported when the selected node's Tag is 0 or the grid has no rows.
            If tvtreeReport.SelectedNode.Tag = 0 Or ugrdReports.Rows.Count = 0 Then
                Me.Cursor = Cursors.Arrow
                Return
            End If

            ls_DateTime = Date.Now.ToShortDateString
            ls_Time = Date.Now.ToLongTimeString
            ls_ReportName = tvtreeReport.SelectedNode.Text
            For Each lc_Invalid As Char In Path.GetInvalidFileNameChars()
                ls_ReportName = ls_ReportName.Replace(lc_Invalid, "_"c)
            Next
            ' Separators in the culture-formatted date and time are replaced so they cannot split
            ' the path. For example, a time of 14:05:09 becomes 14_05_09.
            ls_DateTime = ls_DateTime.Replace("/", "_")
            ls_Time = ls_Time.Replace(":", "_")

            ' The Organizer folder of the user's temp folder (C:\Temp does not exist everywhere).
            ls_Folder = IO.Path.Combine(IO.Path.GetTempPath(), "Organizer")
            If Not IO.Directory.Exists(ls_Folder) Then
                IO.Directory.CreateDirectory(ls_Folder)
            End If

            ' The node text goes into the file name with characters invalid in file names replaced by underscores.
            ls_FullFilename = IO.Path.Combine(ls_Folder, "ORG_" & ls_ReportName & "_" & ls_DateTime & "_" & ls_Time & ".xls")

            ' Export overwrites nothing in practice only while the name differs, and names collide
            ' only within the same second for the same report.
            ExcelReports.Export(ugrdReports, ls_FullFilename)

            MsgBox("Data exported to Excel ! Filename: " & ls_FullFilename, MsgBoxStyle.Information, "Export Report")

            ' The modal message box returns first, so the file opens only after the user dismisses
            ' it.
            wp_OpenExcelDoc(ls_FullFilename)

            ls_DateTime = Nothing
            ls_Time = Nothing
            ls_FullFilename = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")

        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub wp_OpenExcelDoc(ByVal File As String)
        Try
            Dim myprocess As New System.Diagnostics.Process
            Dim myProcessInfo As New System.Diagnostics.ProcessStartInfo
            With myProcessInfo
                .FileName = File
                ' Shell execute makes the .xls open in its associated program instead of being
                ' started as an executable.
                .UseShellExecute = True
                .WindowStyle = ProcessWindowStyle.Maximized

            End With
            myprocess.StartInfo = myProcessInfo

            myprocess.Start()

            ' Disposing frees only this Process object, and the launched program keeps running.
            myprocess.Dispose()
            myProcessInfo = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

#End Region

End Class

End Namespace
