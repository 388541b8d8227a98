' Stand-in for CrystalDecisions.CrystalReports.Engine of the Crystal Reports runtime. There is no
' renderer and no .rpt layout: ReportDocument keeps what the program hands it (the report file
' loaded, the logon applied to its tables, the record selection formula, formula texts and
' parameter values) so that CrystalReportViewer can show that as text.
Imports CrystalDecisions.[Shared]

Namespace CrystalDecisions.CrystalReports.Engine

    Public Class ReportDocument
        Inherits System.ComponentModel.Component

        Public ReadOnly Property FileName As String = ""
        Public Property RecordSelectionFormula As String = ""
        Public ReadOnly Property Database As New Database
        Public ReadOnly Property DataDefinition As New DataDefinition
        Public ReadOnly Property ReportDefinition As New ReportDefinition

        ''' <summary>
        ''' Loading starts the document afresh, as a reload of the file does. Without the layout the
        ''' report's tables are unknown, so the document gets one table, its data source, which
        ''' takes the logon the program applies.
        ''' </summary>
        Public Sub Load(ByVal filename As String)
            _FileName = filename
            RecordSelectionFormula = ""
            _Database = New Database
            _Database.Tables.Add(New Table)
            _DataDefinition = New DataDefinition
            _ReportDefinition = New ReportDefinition
        End Sub
    End Class

    Public Class Database
        Public ReadOnly Property Tables As New List(Of Table)
    End Class

    Public Class Table
        Public ReadOnly Property LogOnInfo As TableLogOnInfo

        Public Sub ApplyLogOnInfo(ByVal logOnInfo As TableLogOnInfo)
            _LogOnInfo = logOnInfo
        End Sub
    End Class

    Public Class DataDefinition
        Public ReadOnly Property FormulaFields As New FormulaFieldDefinitions
        Public ReadOnly Property ParameterFields As New ParameterFieldDefinitions
    End Class

    Public Class FormulaFieldDefinition
        Public ReadOnly Property Name As String
        Public Property Text As String = ""

        Public Sub New(ByVal name As String)
            _Name = name
        End Sub
    End Class

    ''' <summary>Formula fields by name; a name not seen before is added, since no layout lists them.</summary>
    Public Class FormulaFieldDefinitions
        Inherits List(Of FormulaFieldDefinition)

        Default Public Overloads ReadOnly Property Item(ByVal name As String) As FormulaFieldDefinition
            Get
                Dim lo_Field As FormulaFieldDefinition = Find(Function(f) String.Equals(f.Name, name, StringComparison.OrdinalIgnoreCase))
                If lo_Field Is Nothing Then
                    lo_Field = New FormulaFieldDefinition(name)
                    Add(lo_Field)
                End If
                Return lo_Field
            End Get
        End Property
    End Class

    Public Class ParameterFieldDefinition
        Public ReadOnly Property ParameterFieldName As String
        Public ReadOnly Property CurrentValues As New ParameterValues

        Public Sub New(ByVal name As String)
            _ParameterFieldName = name
        End Sub

        Public Sub ApplyCurrentValues(ByVal values As ParameterValues)
            _CurrentValues = values
        End Sub
    End Class

    ''' <summary>Parameter fields by position or by name; a name not seen before is added.</summary>
    Public Class ParameterFieldDefinitions
        Inherits List(Of ParameterFieldDefinition)

        Default Public Overloads ReadOnly Property Item(ByVal name As String) As ParameterFieldDefinition
            Get
                Dim lo_Field As ParameterFieldDefinition = Find(Function(f) String.Equals(f.ParameterFieldName, name, StringComparison.OrdinalIgnoreCase))
                If lo_Field Is Nothing Then
                    lo_Field = New ParameterFieldDefinition(name)
                    Add(lo_Field)
                End If
                Return lo_Field
            End Get
        End Property
    End Class

    ''' <summary>The layout's sections; empty, as no layout is read.</summary>
    Public Class ReportDefinition
        Public ReadOnly Property Sections As New List(Of Section)
    End Class

    Public Class Section
        Public ReadOnly Property ReportObjects As New List(Of ReportObject)
    End Class

    Public MustInherit Class ReportObject
        Public MustOverride ReadOnly Property Kind As ReportObjectKind
    End Class

    Public Class SubreportObject
        Inherits ReportObject

        Private ReadOnly wo_Subreport As ReportDocument
        Public ReadOnly Property SubreportName As String

        Public Sub New(ByVal name As String, ByVal subreport As ReportDocument)
            _SubreportName = name
            wo_Subreport = subreport
        End Sub

        Public Overrides ReadOnly Property Kind As ReportObjectKind
            Get
                Return ReportObjectKind.SubreportObject
            End Get
        End Property

        Public Function OpenSubreport(ByVal name As String) As ReportDocument
            Return wo_Subreport
        End Function
    End Class

End Namespace
