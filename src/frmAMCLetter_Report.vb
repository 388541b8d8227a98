Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Namespace Organizer
''' <summary>
''' The AMC letter (report AMC-Letter.rpt over the view AMC_Letter): for one card when the caller
''' sets wl_SrnID_AMCLetter, else for the cards not cancelled whose AMC expires in the chosen range.
''' </summary>
Public Class frmAMCLetter_Report
    ''' <summary>
    ''' The caller sets this before the form loads; left at 0, the viewer stays empty until a date
    ''' range is shown.
    ''' </summary>
    Public wl_SrnID_AMCLetter As Long
    Private objReport As New ReportDocument

    Private Sub frmAMCLetter_Report_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Me.Icon = My.Resources.GalbetiaLogo
            If Me.wl_SrnID_AMCLetter <> 0 Then
                ViewReport("{AMC_Letter.srnID} = " & Me.wl_SrnID_AMCLetter)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub btnshow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnshow.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Crystal's Date function takes the year, month and day as separate arguments, hence
            ' the comma format. Both ends of the range are inclusive, and any card with a cancel
            ' date is left out.
            ViewReport("ISNULL({AMC_Letter.srnCancelledDate}) AND {AMC_Letter.srnAmcExpireDate} >= Date(" & Format(dtpFromDate.Value.Date, "yyyy,MM,dd") & ") AND {AMC_Letter.srnAmcExpireDate} <= DATE(" & Format(dtpToDate.Value.Date, "yyyy,MM,dd") & ")")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClose.Click
        Try
            Me.Close()
            ' The report is released after the form has been asked to close.
            objReport.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub frmAMCLetter_Report_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Clears the shared reference so that it no longer points at this closed form.
        objfrmAMCLetterReport = Nothing
    End Sub

    ''' <summary>
    ''' Each call loads the report file again into the one ReportDocument, gives every table the
    ''' logon for the database in use, then sets the selection formula and shows the result.
    ''' </summary>
    Private Sub ViewReport(ByVal sSelectionFormula As String)
        Dim myTableLogonInfo As New TableLogOnInfo
        Dim i As Integer

        ' Licence type 3 or edition 5 uses the server report and SQL login, anything else the
        ' report beside the .mdb.
        If lg_LicenseType = 3 Or lg_Edition = 5 Then
            ' The SQL Server logon and the server report both come from the settings read from
            ' Organizer.ini.
            myTableLogonInfo.ConnectionInfo.ServerName = wf_ReadINI_SQLServer()
            myTableLogonInfo.ConnectionInfo.DatabaseName = wf_ReadINI_SQLDBName()
            myTableLogonInfo.ConnectionInfo.UserID = wf_ReadINI_SQLUserID()
            myTableLogonInfo.ConnectionInfo.Password = wf_ReadINI_SQLPassword()
            objReport.Load(sl_ApplicationPath & "\RPT\AMC-Letter_s.rpt")
        Else
            ' For the Access file, only a password is given, and the server and database names are
            ' both the .mdb path.
            myTableLogonInfo.ConnectionInfo.Password = "<ACCESS_DB_PASSWORD>"
            myTableLogonInfo.ConnectionInfo.ServerName = wf_ReadINI_DBPath() & "\DB\AirCare.mdb"
            myTableLogonInfo.ConnectionInfo.DatabaseName = wf_ReadINI_DBPath() & "\DB\AirCare.mdb"
            ' Unlike the server report, the Access report is loaded from the database folder and
            ' not from the application folder.
            objReport.Load(wf_ReadINI_DBPath() & "\RPT\AMC-Letter.rpt")
        End If
        For i = 0 To objReport.Database.Tables.Count - 1
            objReport.Database.Tables(i).ApplyLogOnInfo(myTableLogonInfo)
        Next
        objReport.RecordSelectionFormula = sSelectionFormula

        ' The source is cleared before the report is assigned, so the viewer binds it again and
        ' does not keep showing the earlier selection.
        crViewer.ReportSource = Nothing
        crViewer.ReportSource = objReport
        crViewer.Show()
    End Sub

End Class
End Namespace
