' Stand-in for the Jet (Access) OLE DB provider's System.Data.OleDb.OleDbConnection. The "data source"
' of the Jet connection string names the database file, which is here a SQLite file opened through
' Mono.Data.Sqlite; Provider and the database password are ignored. Backslashes in the path become
' the system's separator, and a missing file fails to open as it does on Jet.
Namespace System.Data.OleDb

    Public Class OleDbConnection
        Inherits System.Data.Common.DbConnection

        Friend ReadOnly Inner As New Mono.Data.Sqlite.SqliteConnection
        Private ws_ConnectionString As String = ""

        Public Sub New()
        End Sub

        Public Sub New(ByVal connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Public Overrides Property ConnectionString() As String
            Get
                Return ws_ConnectionString
            End Get
            Set(ByVal value As String)
                ws_ConnectionString = value
                Dim jet As New System.Data.Common.DbConnectionStringBuilder
                jet.ConnectionString = value
                Dim sqlite As New Mono.Data.Sqlite.SqliteConnectionStringBuilder
                If jet.ContainsKey("data source") Then
                    sqlite.DataSource = CStr(jet("data source")).Trim().Replace("\"c, System.IO.Path.DirectorySeparatorChar)
                End If
                sqlite.FailIfMissing = True
                Inner.ConnectionString = sqlite.ConnectionString
            End Set
        End Property

        Public Overrides ReadOnly Property Database() As String
            Get
                Return Inner.Database
            End Get
        End Property

        Public Overrides ReadOnly Property DataSource() As String
            Get
                Return Inner.DataSource
            End Get
        End Property

        Public Overrides ReadOnly Property ServerVersion() As String
            Get
                Return Inner.ServerVersion
            End Get
        End Property

        Public Overrides ReadOnly Property State() As ConnectionState
            Get
                Return Inner.State
            End Get
        End Property

        Public Overrides Sub ChangeDatabase(ByVal databaseName As String)
            Inner.ChangeDatabase(databaseName)
        End Sub

        Public Overrides Sub Open()
            Inner.Open()
        End Sub

        Public Overrides Sub Close()
            Inner.Close()
        End Sub

        ''' <summary>
        ''' Hands out SQLite's own transaction; the program only commits, rolls back and disposes it,
        ''' and OleDbCommand passes it on to its SQLite command.
        ''' </summary>
        Protected Overrides Function BeginDbTransaction(ByVal isolationLevel As IsolationLevel) As System.Data.Common.DbTransaction
            Return Inner.BeginTransaction(isolationLevel)
        End Function

        Protected Overrides Function CreateDbCommand() As System.Data.Common.DbCommand
            Dim cmd As New OleDbCommand
            cmd.Connection = Me
            Return cmd
        End Function

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then Inner.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace
