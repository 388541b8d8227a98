' Stand-in for CrystalDecisions.Windows.Forms.CrystalReportViewer of the Crystal Reports runtime.
' It renders no report: it shows as plain text what the ReportDocument given as ReportSource was
' asked for (report file, database, record selection formula, formula and parameter values). The
' same text is the control's Text.
Imports System.Text
Imports CrystalDecisions.CrystalReports.Engine

Namespace CrystalDecisions.Windows.Forms

    Public Class CrystalReportViewer
        Inherits UserControl

        Private ReadOnly wo_Text As New TextBox
        Private wo_ReportSource As Object

        ' Set by the designer; they change nothing here.
        Public Property ActiveViewIndex As Integer
        Public Property DisplayGroupTree As Boolean
        Public Property SelectionFormula As String = ""
        Public Property ViewTimeSelectionFormula As String = ""

        Public Sub New()
            wo_Text.Multiline = True
            wo_Text.ReadOnly = True
            wo_Text.ScrollBars = ScrollBars.Both
            wo_Text.WordWrap = False
            wo_Text.Dock = DockStyle.Fill
            Controls.Add(wo_Text)
        End Sub

        Public Property ReportSource As Object
            Get
                Return wo_ReportSource
            End Get
            Set(ByVal value As Object)
                wo_ReportSource = value
                ' Only a ReportDocument is described. A report file path given as ReportSource,
                ' which the Crystal Reports viewer would load and display, gives empty text here.
                Text = wf_Describe(TryCast(value, ReportDocument))
                wo_Text.Text = Text
            End Set
        End Property

        Private Shared Function wf_Describe(ByVal report As ReportDocument) As String
            If report Is Nothing Then Return ""
            Dim lo_Out As New StringBuilder
            lo_Out.AppendLine("Report: " & report.FileName)
            For Each lo_Table As Table In report.Database.Tables
                If lo_Table.LogOnInfo IsNot Nothing Then
                    Dim lo_Conn = lo_Table.LogOnInfo.ConnectionInfo
                    If lo_Conn.ServerName = lo_Conn.DatabaseName Then
                        lo_Out.AppendLine("Database: " & lo_Conn.DatabaseName)
                    Else
                        lo_Out.AppendLine("Database: " & lo_Conn.DatabaseName & " on " & lo_Conn.ServerName)
                    End If
                End If
            Next
            lo_Out.AppendLine("Record selection: " & report.RecordSelectionFormula)
            For Each lo_Formula As FormulaFieldDefinition In report.DataDefinition.FormulaFields
                lo_Out.AppendLine("Formula " & lo_Formula.Name & " = " & lo_Formula.Text)
            Next
            For Each lo_Param As ParameterFieldDefinition In report.DataDefinition.ParameterFields
                Dim ls_Values As New List(Of String)
                For Each lo_Value In lo_Param.CurrentValues
                    ls_Values.Add(Convert.ToString(lo_Value.Value))
                Next
                lo_Out.AppendLine("Parameter " & lo_Param.ParameterFieldName & " = " & String.Join(", ", ls_Values))
            Next
            Return lo_Out.ToString()
        End Function
    End Class

End Namespace
