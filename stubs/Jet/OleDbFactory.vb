' Stand-in for the Jet (Access) OLE DB provider's factory, System.Data.OleDb.OleDbFactory. Mono has
' no OLE DB provider; this factory hands out the connection, command and data adapter of this folder,
' which pass the work on to SQLite through Mono.Data.Sqlite.
Namespace System.Data.OleDb

    Public NotInheritable Class OleDbFactory
        Inherits System.Data.Common.DbProviderFactory

        Public Shared ReadOnly Instance As New OleDbFactory

        Private Sub New()
        End Sub

        Public Overrides Function CreateConnection() As System.Data.Common.DbConnection
            Return New OleDbConnection
        End Function

        Public Overrides Function CreateCommand() As System.Data.Common.DbCommand
            Return New OleDbCommand
        End Function

        Public Overrides Function CreateDataAdapter() As System.Data.Common.DbDataAdapter
            Return New OleDbDataAdapter
        End Function
    End Class

    ''' <summary>
    ''' DbDataAdapter fills through its SelectCommand (an OleDbCommand); nothing else is needed.
    ''' </summary>
    Public Class OleDbDataAdapter
        Inherits System.Data.Common.DbDataAdapter
    End Class

End Namespace
