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
