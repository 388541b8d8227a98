Namespace Organizer
Public Class ClsTerminalServices


    Public Shared Function IsTerminalServices() As Boolean
        Try
            ' True when the process runs inside a Remote Desktop client session, as reported by
            ' SystemInformation.TerminalServerSession.
            Return System.Windows.Forms.SystemInformation.TerminalServerSession
        Catch ex As Exception
            Throw ex
        End Try

    End Function

End Class
End Namespace
