' Shows an installation report in a Crystal Reports viewer, always limited to billing type list ID
' 2. On load, if the caller set a record ID, ViewReport builds a new ReportDocument filtered to
' that single srnID and makes it the shared objReport. The print and show buttons call
' ViewReportDate instead, which reloads objReport and adds an installed-date range taken from the
' two date pickers. Both methods pick the report file and database logon from the license type and
' edition. The close handlers release objReport, the document the viewer currently shows.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Namespace Organizer
Public Class frmLB_InstallationReport
    ''' <summary>
    ''' Set by the caller before the form loads; zero means no single record was requested, so the
    ''' form opens without a report.
    ''' </summary>
    Public wl_SrnID_LB_Installation As Long
    Dim ws_SelectionString As String
    Private objReport As New ReportDocument

    Private Sub frmLB_InstallationReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Me.Icon = My.Resources.GalbetiaLogo
            If Me.wl_SrnID_LB_Installation = 0 Then Exit Sub
            ' For ID 42 this gives the billing type test followed by "AND
            ' {LB_RB_InstallationReport.srnID} = 42".
            ws_SelectionString = "{LB_RB_InstallationReport.pohBillingType_lstID} = 2 AND {LB_RB_InstallationReport.srnID} = " & Me.wl_SrnID_LB_Installation
            Call ViewReport(ws_SelectionString)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub tsbPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPrint.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Call ViewReportDate("{LB_RB_InstallationReport.pohBillingType_lstID} = 2 AND {LB_RB_InstallationReport.srnInstalledDate}")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        ' The cursor is restored after the Try block, so it resets even when loading fails, since
        ' the Catch only shows the message.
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

    Private Sub frmLB_InstallationReport_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            ' Clears the form reference held outside this class, so a later request has to create
            ' a new instance of the form.
            objfrmLBInstallationReport = Nothing
            ' The viewer is detached before the document it shows is disposed.
            crViewer.ReportSource = Nothing
            objReport.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub btnshow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnshow.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Call ViewReportDate("{LB_RB_InstallationReport.pohBillingType_lstID} = 2 AND {LB_RB_InstallationReport.srnInstalledDate}")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Function ViewReport(Optional ByVal sSelectionFormula As String = "", Optional ByVal param As String = "") As Boolean
        Dim CR As New ReportDocument
        Dim myTableLogonInfo As New TableLogOnInfo
        Dim i As Integer

        ' License type 3 or edition 5 selects the SQL Server report, with server, database and
        ' credentials read from INI. Any other combination uses the Access database file, whose
        ' path serves as both server name and database name.
        If lg_LicenseType = 3 Or lg_Edition = 5 Then
            myTableLogonInfo.ConnectionInfo.ServerName = wf_ReadINI_SQLServer()
            myTableLogonInfo.ConnectionInfo.DatabaseName = wf_ReadINI_SQLDBName()
            myTableLogonInfo.ConnectionInfo.UserID = wf_ReadINI_SQLUserID()
            myTableLogonInfo.ConnectionInfo.Password = wf_ReadINI_SQLPassword()
            Dim ws_RptName As String = sl_ApplicationPath & "\RPT\LB-InstallationReport_s.rpt"
            CR.Load(ws_RptName)
        Else
            myTableLogonInfo.ConnectionInfo.Password = "<ACCESS_DB_PASSWORD>"
            myTableLogonInfo.ConnectionInfo.ServerName = wf_ReadINI_DBPath() & "\DB\AirCare.mdb"
            myTableLogonInfo.ConnectionInfo.DatabaseName = wf_ReadINI_DBPath() & "\DB\AirCare.mdb"
            Dim ws_RptName As String = wf_ReadINI_DBPath() & "\RPT\LB-InstallationReport.rpt"
            CR.Load(ws_RptName)
        End If
        ' The same logon info is applied to every table in the loaded report, so each table
        ' connects to the database chosen above.
        Dim count As Integer = CR.Database.Tables.Count
        For i = 0 To count - 1
            CR.Database.Tables(i).ApplyLogOnInfo(myTableLogonInfo)
        Next
        ' An empty formula leaves the report's own record selection unchanged.
        If sSelectionFormula.Length > 0 Then
            CR.RecordSelectionFormula = sSelectionFormula
        End If

        ' Detaches the viewer and disposes the old document before keeping CR in objReport, so the
        ' close handlers dispose whatever is currently shown.
        crViewer.ReportSource = Nothing
        objReport.Dispose()
        objReport = CR
        crViewer.ReportSource = CR
        crViewer.Show()
    End Function

    Private Function ViewReportDate(Optional ByVal sSelectionFormula As String = "", Optional ByVal param As String = "") As Boolean
        Dim myTableLogonInfo As New TableLogOnInfo
        Dim i As Integer

        If lg_LicenseType = 3 Or lg_Edition = 5 Then
            myTableLogonInfo.ConnectionInfo.ServerName = wf_ReadINI_SQLServer()
            myTableLogonInfo.ConnectionInfo.DatabaseName = wf_ReadINI_SQLDBName()
            myTableLogonInfo.ConnectionInfo.UserID = wf_ReadINI_SQLUserID()
            myTableLogonInfo.ConnectionInfo.Password = wf_ReadINI_SQLPassword()
            Dim ws_RptName As String = sl_ApplicationPath & "\RPT\LB-InstallationReport_s.rpt"
            objReport.Load(ws_RptName)
        Else
            myTableLogonInfo.ConnectionInfo.Password = "<ACCESS_DB_PASSWORD>"
            myTableLogonInfo.ConnectionInfo.ServerName = wf_ReadINI_DBPath() & "\DB\AirCare.mdb"
            myTableLogonInfo.ConnectionInfo.DatabaseName = wf_ReadINI_DBPath() & "\DB\AirCare.mdb"
            Dim ws_RptName As String = wf_ReadINI_DBPath() & "\RPT\LB-InstallationReport.rpt"
            objReport.Load(ws_RptName)
        End If
        Dim count As Integer = objReport.Database.Tables.Count
        For i = 0 To count - 1
            objReport.Database.Tables(i).ApplyLogOnInfo(myTableLogonInfo)
        Next
        ' The passed text ends with a field name, so this appends ">= Date(...)" for the From
        ' picker and a second "<=" test on the installed date for the To picker. Both bounds are
        ' inclusive. Only the date part is used, formatted as year, zero-padded month and
        ' zero-padded day, for example Date(Y,03,05).
        If sSelectionFormula.Length > 0 Then
            objReport.RecordSelectionFormula = sSelectionFormula & " >= Date(" & Format(dtpFromDate.Value.Date, "yyyy,MM,dd") & ") AND {LB_RB_InstallationReport.srnInstalledDate} <= DATE(" & Format(dtpToDate.Value.Date, "yyyy,MM,dd") & ")"
        End If

        ' The source is cleared first because the same objReport instance is assigned to the
        ' viewer again.
        crViewer.ReportSource = Nothing
        crViewer.ReportSource = objReport
        crViewer.Show()
    End Function

End Class
End Namespace
