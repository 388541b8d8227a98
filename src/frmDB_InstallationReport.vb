' Shows an installation report in a Crystal Reports viewer, loading one of two .rpt files and
' pointing every report table at either a SQL Server database or a file database whose location
' comes from INI settings. On load, a nonzero installation ID set by the caller filters the report
' to that one record through ViewReport. The Show and Print buttons instead filter by the range in
' the two date pickers through ViewReportDate, which reloads the form-level objReport. Whenever
' the viewer's source is replaced, and again when the form closes, the old document is detached
' and disposed, while objReport is disposed only on close.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Windows.Forms
Imports CrystalDecisions.Shared
Imports System.ComponentModel


Namespace Organizer
Public Class frmDB_InstallationReport
    Implements IMaster
    ''' <summary>
    ''' Must be set before the form loads; at zero no record filter is applied and the viewer stays
    ''' empty until a date button is clicked.
    ''' </summary>
    Public wl_SrnID_DB_Installation As Long
    Dim ws_SelectionString As String
    ''' <summary>
    ''' Collects conditions in wp_PrintReports; the viewer paths below do not read it.
    ''' </summary>
    Dim lo_DBInstallation As New ClsConditionBuilder
    ''' <summary>
    ''' Reloaded in place on each date-range request rather than recreated, and disposed when the
    ''' form closes.
    ''' </summary>
    Dim objReport As New ReportDocument


    Private Function wf_IsValid() As Boolean Implements IMaster.wf_Isvalid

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

    Private Sub frmDB_InstallationReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Try

            Me.Icon = My.Resources.GalbetiaLogo
            If wl_SrnID_DB_Installation <> 0 Then
                ' For example, ID 42 gives " {DB_InstallationReprt.srnID} = 42", which selects
                ' just that record.
                ws_SelectionString = " {DB_InstallationReprt.srnID} = " & wl_SrnID_DB_Installation
                ViewReport(ws_SelectionString)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsbPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPrint.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Only the field name is passed; ViewReportDate appends both date bounds to it.
            ViewReportDate("{DB_InstallationReprt.srnInstalledDate} ", "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub tsbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClose.Click
        Try
            Me.Close()
            objReport.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub frmDB_InstallationReport_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try
            ' Clears the shared reference held in ObjectForm to this form.
            ObjectForm.objfrmDBInstallationReport = Nothing
            ' The source is read and detached before disposal so the viewer never points at a
            ' disposed document, and objReport is skipped here so it is disposed only once, below.
            Dim lo_Source As ReportDocument = TryCast(crViewer.ReportSource, ReportDocument)
            crViewer.ReportSource = Nothing
            If lo_Source IsNot Nothing AndAlso lo_Source IsNot objReport Then lo_Source.Dispose()
            objReport.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub Btnshow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnshow.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ViewReportDate("{DB_InstallationReprt.srnInstalledDate} ", "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Builds a fresh ReportDocument on each call and applies the selection formula unchanged when
    ''' it is non-empty.
    ''' </summary>
    Private Function ViewReport(Optional ByVal sSelectionFormula As String = "", Optional ByVal param As String = "") As Boolean

        Dim CR As New ReportDocument
        Dim FileName As String
        Dim objTableLogonInfo As New TableLogOnInfo


        ' Licence type 3 or edition 5 selects the SQL Server report and INI credentials; any other
        ' combination loads the file-database report from the INI database path.
        If lg_LicenseType = 3 Or lg_Edition = 5 Then
            objTableLogonInfo.ConnectionInfo.ServerName = wf_ReadINI_SQLServer()
            objTableLogonInfo.ConnectionInfo.DatabaseName = wf_ReadINI_SQLDBName()
            objTableLogonInfo.ConnectionInfo.UserID = wf_ReadINI_SQLUserID()
            objTableLogonInfo.ConnectionInfo.Password = wf_ReadINI_SQLPassword()
            FileName = sl_ApplicationPath & "\RPT\DB-InstallationReport_s.rpt"
            CR.Load(FileName)
        Else
            objTableLogonInfo.ConnectionInfo.Password = "<db-password>"
            objTableLogonInfo.ConnectionInfo.ServerName = wf_ReadINI_DBPath() & "\DB\IxleTo.mdb"
            objTableLogonInfo.ConnectionInfo.DatabaseName = wf_ReadINI_DBPath() & "\DB\IxleTo.mdb"
            FileName = wf_ReadINI_DBPath() & "\RPT\DB-InstallationReport.rpt"
            CR.Load(FileName)
        End If
        ' Every table gets the same connection, so all of them read from the one database chosen
        ' above.
        For i As Integer = 0 To CR.Database.Tables.Count - 1
            CR.Database.Tables(i).ApplyLogOnInfo(objTableLogonInfo)
        Next
        If sSelectionFormula.Length > 0 Then
            CR.RecordSelectionFormula = sSelectionFormula
        End If


        crViewer.ReportSource = Nothing
        crViewer.ReportSource = CR
        crViewer.Show()


    End Function
    ''' <summary>
    ''' Loads the same report as ViewReport, but into objReport, and treats the formula argument as
    ''' a field to be bounded by the date pickers.
    ''' </summary>
    Private Function ViewReportDate(Optional ByVal sSelectionFormula As String = "", Optional ByVal param As String = "") As Boolean

        Dim FileName As String
        Dim objTableLogonInfo As New TableLogOnInfo
        If lg_LicenseType = 3 Or lg_Edition = 5 Then
            objTableLogonInfo.ConnectionInfo.ServerName = wf_ReadINI_SQLServer()
            objTableLogonInfo.ConnectionInfo.DatabaseName = wf_ReadINI_SQLDBName()
            objTableLogonInfo.ConnectionInfo.UserID = wf_ReadINI_SQLUserID()
            objTableLogonInfo.ConnectionInfo.Password = wf_ReadINI_SQLPassword()
            FileName = sl_ApplicationPath & "\RPT\DB-InstallationReport_s.rpt"
            objReport.Load(FileName)
        Else
            objTableLogonInfo.ConnectionInfo.Password = "<db-password>"
            objTableLogonInfo.ConnectionInfo.ServerName = wf_ReadINI_DBPath() & "\DB\IxleTo.mdb"
            objTableLogonInfo.ConnectionInfo.DatabaseName = wf_ReadINI_DBPath() & "\DB\IxleTo.mdb"
            FileName = wf_ReadINI_DBPath() & "\RPT\DB-InstallationReport.rpt"
            objReport.Load(FileName)
        End If
        For i As Integer = 0 To objReport.Database.Tables.Count - 1
            objReport.Database.Tables(i).ApplyLogOnInfo(objTableLogonInfo)
        Next
        If sSelectionFormula.Length > 0 Then

            ' .Date drops the time of day, and the yyyy,MM,dd format produces Date(y,m,d)
            ' literals, so both ends of the range are inclusive whole days.
            objReport.RecordSelectionFormula = sSelectionFormula & " >= Date(" & Format(dtpFromDate.Value.Date, "yyyy,MM,dd") & ")" & " AND {DB_InstallationReprt.srnInstalledDate} <= DATE(" & Format(dtpToDate.Value.Date, "yyyy,MM,dd") & ")"
        End If

        ' A document left by ViewReport is disposed here, but objReport is spared because it is
        ' the document about to be shown.
        Dim lo_Previous As ReportDocument = TryCast(crViewer.ReportSource, ReportDocument)
        crViewer.ReportSource = Nothing
        If lo_Previous IsNot Nothing AndAlso lo_Previous IsNot objReport Then lo_Previous.Dispose()
        crViewer.ReportSource = objReport
        crViewer.Show()

    End Function

#Region "Procedures"
    Private Sub wp_PrintReports(ByVal BaseQuery As String)
        Try
            ' Adds a Between condition on the installed date, using the two picker values as its
            ' bounds.
            lo_DBInstallation.Add("SerialNo.srnInstalledDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, dtpToDate.Value, True)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub
#End Region
End Class
End Namespace
