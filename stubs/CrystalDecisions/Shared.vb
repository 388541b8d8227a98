' Stand-in for CrystalDecisions.Shared of the Crystal Reports runtime: the logon, parameter value and
' report object kind types that the program hands to a ReportDocument. They only hold the values.
Namespace CrystalDecisions.[Shared]

    Public Class ConnectionInfo
        Public Property ServerName As String = ""
        Public Property DatabaseName As String = ""
        Public Property UserID As String = ""
        Public Property Password As String = ""
    End Class

    Public Class TableLogOnInfo
        Public Property ConnectionInfo As New ConnectionInfo
    End Class

    Public Class ParameterDiscreteValue
        Public Property Value As Object
    End Class

    Public Class ParameterValues
        Inherits List(Of ParameterDiscreteValue)
    End Class

    Public Enum ReportObjectKind
        SubreportObject
    End Enum

End Namespace
