' Stand-in for the Jet (Access) OLE DB provider's System.Data.OleDb.OleDbCommand. The command text is
' Jet SQL; JetSql translates it for SQLite when it runs, and a Mono.Data.Sqlite command runs it on the
' connection's SQLite file. Positional ? parameters are passed on; a date among them is passed as the
' yyyy-MM-dd text that the dates of the SQL are kept as.
Namespace System.Data.OleDb

    Public Class OleDbCommand
        Inherits System.Data.Common.DbCommand

        Private ReadOnly Inner As New Mono.Data.Sqlite.SqliteCommand
        Private wo_Connection As OleDbConnection
        Private ws_CommandText As String = ""
        Private we_CommandType As CommandType = CommandType.Text

        Public Sub New()
        End Sub

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            CommandText = cmdText
            Me.Connection = connection
        End Sub

        Public Overrides Property CommandText() As String
            Get
                Return ws_CommandText
            End Get
            Set(ByVal value As String)
                ws_CommandText = value
            End Set
        End Property

        ''' <summary>
        ''' Kept only: a stored procedure (a saved Jet query) has no SQLite counterpart, so its name
        ''' runs as SQL text and fails there.
        ''' </summary>
        Public Overrides Property CommandType() As CommandType
            Get
                Return we_CommandType
            End Get
            Set(ByVal value As CommandType)
                we_CommandType = value
            End Set
        End Property

        Public Overrides Property CommandTimeout() As Integer
            Get
                Return Inner.CommandTimeout
            End Get
            Set(ByVal value As Integer)
                Inner.CommandTimeout = value
            End Set
        End Property

        Protected Overrides Property DbConnection() As System.Data.Common.DbConnection
            Get
                Return wo_Connection
            End Get
            Set(ByVal value As System.Data.Common.DbConnection)
                wo_Connection = CType(value, OleDbConnection)
                Inner.Connection = If(wo_Connection Is Nothing, Nothing, wo_Connection.Inner)
            End Set
        End Property

        Protected Overrides Property DbTransaction() As System.Data.Common.DbTransaction
            Get
                Return Inner.Transaction
            End Get
            Set(ByVal value As System.Data.Common.DbTransaction)
                Inner.Transaction = CType(value, Mono.Data.Sqlite.SqliteTransaction)
            End Set
        End Property

        Protected Overrides ReadOnly Property DbParameterCollection() As System.Data.Common.DbParameterCollection
            Get
                Return Inner.Parameters
            End Get
        End Property

        Public Overrides Property DesignTimeVisible() As Boolean
            Get
                Return Inner.DesignTimeVisible
            End Get
            Set(ByVal value As Boolean)
                Inner.DesignTimeVisible = value
            End Set
        End Property

        Public Overrides Property UpdatedRowSource() As UpdateRowSource
            Get
                Return Inner.UpdatedRowSource
            End Get
            Set(ByVal value As UpdateRowSource)
                Inner.UpdatedRowSource = value
            End Set
        End Property

        Protected Overrides Function CreateDbParameter() As System.Data.Common.DbParameter
            Return Inner.CreateParameter()
        End Function

        Public Overrides Sub Cancel()
            Inner.Cancel()
        End Sub

        Public Overrides Sub Prepare()
            Inner.CommandText = JetSql.Translate(ws_CommandText)
            Inner.Prepare()
        End Sub

        ''' <summary>
        ''' Jet's ALTER TABLE ... ALTER COLUMN has no SQLite statement; JetSql.AlterColumn does it.
        ''' </summary>
        Public Overrides Function ExecuteNonQuery() As Integer
            If JetSql.AlterColumn(ws_CommandText, Inner) Then Return 0
            Inner.CommandText = JetSql.Translate(ws_CommandText)
            wp_DateValues()
            Return Inner.ExecuteNonQuery()
        End Function

        Public Overrides Function ExecuteScalar() As Object
            Inner.CommandText = JetSql.Translate(ws_CommandText)
            wp_DateValues()
            Return Inner.ExecuteScalar()
        End Function

        Protected Overrides Function ExecuteDbDataReader(ByVal behavior As CommandBehavior) As System.Data.Common.DbDataReader
            Inner.CommandText = JetSql.Translate(ws_CommandText)
            wp_DateValues()
            Return Inner.ExecuteReader(behavior)
        End Function

        ''' <summary>
        ''' Each Date parameter is rewritten in place to String text, so after a run its Value is no
        ''' longer a Date. The OleDb class instead sends a date value and leaves the parameter as it
        ''' was set. A time of midnight gives the date only (1 March 2014 0:00 gives 2014-03-01);
        ''' any other time adds HH:mm:ss.
        ''' </summary>
        Private Sub wp_DateValues()
            For Each lo_Parameter As Mono.Data.Sqlite.SqliteParameter In Inner.Parameters
                If TypeOf lo_Parameter.Value Is Date Then
                    Dim ld_Value As Date = CDate(lo_Parameter.Value)
                    lo_Parameter.DbType = DbType.String
                    lo_Parameter.Value = ld_Value.ToString(If(ld_Value.TimeOfDay.Ticks = 0, "yyyy-MM-dd", "yyyy-MM-dd HH:mm:ss"), Globalization.CultureInfo.InvariantCulture)
                End If
            Next
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then Inner.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace
