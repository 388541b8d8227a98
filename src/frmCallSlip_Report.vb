' Shows service call slips in a Crystal Reports viewer: either one slip picked by its svhID, or
' every uncompleted slip assigned within a date range, optionally for one employee. On load the
' form fills the employee list and, if wl_Svh_CallSlip was set beforehand, shows that slip at
' once. The Show and Print buttons build a date-range filter from the pickers and the employee
' list. Both report routines reload an .rpt file into the single objReport field, point its tables
' at the SQL Server or Access database chosen by the license flags, and hand it to crViewer, and
' closing the form disposes objReport.
#Region " Imports "

Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource

#End Region
Namespace Organizer
Public Class frmCallSlip_Report

#Region "   Variable Declaration    "

    ''' <summary>
    ''' Holds the selection formula built during Load; no other routine reads it.
    ''' </summary>
    Dim ws_SelectionString As String
    ''' <summary>
    ''' Set by the caller before the form is shown; zero means no single slip, so the form waits for
    ''' the user to choose a date range.
    ''' </summary>
    Public wl_Svh_CallSlip As Long
    ''' <summary>
    ''' One ReportDocument is reused by every view: each view loads a file into it again, and
    ''' Closing disposes it.
    ''' </summary>
    Private objReport As CrystalDecisions.CrystalReports.Engine.ReportDocument = New CrystalDecisions.CrystalReports.Engine.ReportDocument

#End Region

#Region "   Events Procedure    "

#Region "   Form Events "

    Private Sub frmCallSlip_Report_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            '----------------- For Paint Icon on Main tool Bar Form -----'
            Me.Icon = My.Resources.GalbetiaLogo
            wp_FillCombo()
            '-----------------------End-------------------------------'

            'open frmCall_Slip with record
            If Me.wl_Svh_CallSlip <> 0 Then
                ' The id is numeric, so it goes in without quotes; for example, an id of 42 gives
                ' {CALL_SLIP.svhID} = 42.
                ws_SelectionString = "{CALL_SLIP.svhID} = " & wl_Svh_CallSlip
                ViewReport(ws_SelectionString)
            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub
    Private Sub tsbPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPrint.Click
        Try
            ' The fragment ends on the field name, because ViewReportDate appends ">= Date(...)"
            ' and the upper bound to finish the comparison.
            ViewReportDate("ISNULL({CALL_SLIP.svhCompletedDate}) AND {CALL_SLIP.svhAssignedDate} ", "")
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
    Private Sub frmCallSlip_Report_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            ' Clears the shared objfrmCallSlip reference before the report document is released.
            objfrmCallSlip = Nothing
            objReport.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

#End Region

#End Region

    Private Function ViewReport(Optional ByVal sSelectionFormula As String = "", Optional ByVal param As String = "") As Boolean
        '******************************************************************************
        'Name       :   ViewReport
        'Module     :   Call Slip
        'Date       :   23-Aug-07
        'Purpose    :   To view the invoice in print view mode
        '******************************************************************************
        Dim oReport As ReportDocument = objReport
        Dim oTableLogOnInfo As New TableLogOnInfo
        Dim i As Integer
        Dim ws_Path As String
        Dim CnnString As String
        ' If either flag value matches, the SQL Server report and credentials come from the INI
        ' settings; otherwise the Access database under the DB folder and the other .rpt file are
        ' used.
        If lg_LicenseType = 3 Or lg_Edition = 5 Then
            oTableLogOnInfo.ConnectionInfo.ServerName = wf_ReadINI_SQLServer()
            oTableLogOnInfo.ConnectionInfo.DatabaseName = wf_ReadINI_SQLDBName()
            oTableLogOnInfo.ConnectionInfo.UserID = wf_ReadINI_SQLUserID()
            oTableLogOnInfo.ConnectionInfo.Password = wf_ReadINI_SQLPassword()

            ws_Path = sl_ApplicationPath & "\RPT\Service-Call Slip_s.rpt"
            oReport.Load(ws_Path)
        Else
            oTableLogOnInfo.ConnectionInfo.Password = "<DB_PASSWORD>"
            oTableLogOnInfo.ConnectionInfo.ServerName = wf_ReadINI_DBPath() & "\DB\" & "IxleTo.mdb"
            oTableLogOnInfo.ConnectionInfo.DatabaseName = wf_ReadINI_DBPath() & "\DB\" & "IxleTo.mdb"

            CnnString = wf_ReadINI_DBPath() & "\RPT\Service-Call Slip.rpt"
            oReport.Load(CnnString)
        End If
        ' Wraps the department name in single quotes as a Crystal string literal and doubles any
        ' embedded quotes, so A'B becomes 'A''B'.
        oReport.DataDefinition.FormulaFields("@DepartmentName").Text = "'" & Replace(comm_sw_depName, "'", "''") & "'"
        ' Logon is applied after Load, so every table in the freshly loaded report reads from the
        ' database chosen above.
        For i = 0 To oReport.Database.Tables.Count - 1
            oReport.Database.Tables(i).ApplyLogOnInfo(oTableLogOnInfo) 'Assign logon information to each table object that is used in the report.
        Next i
        ' An empty formula keeps whatever selection is saved in the .rpt file.
        If sSelectionFormula.Length > 0 Then oReport.RecordSelectionFormula = sSelectionFormula
        ' Clearing the source first makes the viewer rebind, even though the same document object
        ' is assigned again.
        Me.crViewer.ReportSource = Nothing
        Me.crViewer.ReportSource = oReport
        Me.crViewer.Show()
    End Function

    Private Function ViewReportDate(Optional ByVal sSelectionFormula As String = "", Optional ByVal param As String = "") As Boolean
        '*********************************************************************************
        ' Description   : To view the Report in print view mode
        '*********************************************************************************
        Dim oTableLogOnInfo As New CrystalDecisions.Shared.TableLogOnInfo
        Dim i As Integer
        Dim ws_Path As String
        Dim CnnString As String
        If lg_LicenseType = 3 Or lg_Edition = 5 Then
            oTableLogOnInfo.ConnectionInfo.ServerName = wf_ReadINI_SQLServer()
            oTableLogOnInfo.ConnectionInfo.DatabaseName = wf_ReadINI_SQLDBName()
            oTableLogOnInfo.ConnectionInfo.UserID = wf_ReadINI_SQLUserID()
            oTableLogOnInfo.ConnectionInfo.Password = wf_ReadINI_SQLPassword()

            ws_Path = sl_ApplicationPath & "\RPT\Service-Call Slip_s.rpt"
            objReport.Load(ws_Path)
        Else
            oTableLogOnInfo.ConnectionInfo.Password = "<DB_PASSWORD>"
            oTableLogOnInfo.ConnectionInfo.ServerName = wf_ReadINI_DBPath() & "\DB\" & "IxleTo.mdb"
            oTableLogOnInfo.ConnectionInfo.DatabaseName = wf_ReadINI_DBPath() & "\DB\" & "IxleTo.mdb"

            CnnString = wf_ReadINI_DBPath() & "\RPT\Service-Call Slip.rpt"
            objReport.Load(CnnString)
        End If
        ' Same per-table logon as in ViewReport, done after the file has been loaded.
        For i = 0 To objReport.Database.Tables.Count - 1
            objReport.Database.Tables(i).ApplyLogOnInfo(oTableLogOnInfo) 'Assign logon information to each table object that is used in the report.
        Next i
        ' The date filter is added only when the caller passes a fragment; otherwise the report's
        ' saved selection stays.
        If sSelectionFormula.Length > 0 Then
            If cboEmployee.Text = "" Then
                ' Formatting as yyyy,MM,dd gives year, month and day separated by commas, which is
                ' the argument list Crystal's Date() takes. Only the date part of each picker is
                ' used, so both end days are included in full.
                objReport.RecordSelectionFormula = sSelectionFormula & " >= Date(" & Format(Me.dtpFromDate.Value.Date, "yyyy,MM,dd") & ") AND {CALL_SLIP.svhAssignedDate} <= DATE(" & Format(Me.dtpToDate.Value.Date, "yyyy,MM,dd") & ")"
            Else
                ' Adds an exact match on the employee's name text, not on empID, with quotes
                ' doubled as in ViewReport.
                objReport.RecordSelectionFormula = sSelectionFormula & " >= Date(" & Format(Me.dtpFromDate.Value.Date, "yyyy,MM,dd") & ") AND {CALL_SLIP.svhAssignedDate} <= DATE(" & Format(Me.dtpToDate.Value.Date, "yyyy,MM,dd") & ") AND {CALL_SLIP.empName} = cstr('" & Replace(cboEmployee.Text, "'", "''") & "')"
            End If
        End If
        Me.crViewer.ReportSource = Nothing
        Me.crViewer.ReportSource = objReport
        Me.crViewer.Show()
    End Function

    Private Sub wp_FillCombo()
        Dim sSql As String
        Try
            ' Lists only active, in-service employees with dsgID 193, sorted by name; BooleanValue
            ' supplies the True literal the database expects.
            sSql = "SELECT empID, empName from Employee WHERE dsgID = 193 And empIsActive = " & ClsValueParser.BooleanValue(True) & " " & " AND shwInservice = " & ClsValueParser.BooleanValue(True) & " ORDER BY empName"
            cboEmployee.DataSource = clsDataStore.Access.FillStatement(sSql)
            cboEmployee.DisplayMember = "empName"
            cboEmployee.ValueMember = "empID"
            If cboEmployee.Items.Count > 0 Then
                ' Leaves nothing selected so cboEmployee.Text starts empty, and a report run
                ' before a choice covers all employees.
                cboEmployee.SelectedIndex = -1
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            sSql = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Runs the same filter as the Print button, using the current pickers and employee choice.
    ''' </summary>
    Private Sub btnshow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnshow.Click
        Try
            ViewReportDate("ISNULL({CALL_SLIP.svhCompletedDate}) AND {CALL_SLIP.svhAssignedDate} ", "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

End Class
End Namespace
