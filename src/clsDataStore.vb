' Runs SQL against the program's database through ADO.NET's provider-neutral classes, choosing SQL
' Server or OLE DB at call time from two global settings. The shared methods of the nested Access
' class each open their own connection, bind any ? placeholder values through wp_AddValues, run
' one statement or fill one table, and release the connection before returning. The Transaction
' class keeps one open connection and transaction across calls: call BeginTransaction or
' BeginTransaction_SQL_Temp first, then any statement methods, then CommitTransaction or
' RollbackTransaction. When no connection is held, its statement methods open and close a
' connection for that call alone. Stored procedures run by setting SpName, queuing parameters with
' SpAddParameters, then calling SpFill.
Namespace Organizer
''' <summary>
''' Holds the provider choice and placeholder binding shared by the nested classes; nested types can
''' call these Private Shared members, and code outside this class cannot.
''' </summary>
Public Class clsDataStore
    ''' <summary>
    ''' License type 3 or edition 5 gives the SqlClient factory, and anything else gives the OleDb
    ''' one; each result is the provider's shared Instance. Methods below call this once for each
    ''' object they create. Their connection, command and adapter therefore come from the same
    ''' provider only while lg_LicenseType and lg_Edition stay unchanged during the call.
    ''' </summary>
    Private Shared Function wf_DBProvider() As System.data.Common.DbProviderFactory
        Dim dbfact As System.data.Common.DbProviderFactory = Nothing
        If lg_LicenseType = 3 Or lg_Edition = 5 Then
            dbfact = System.Data.SqlClient.SqlClientFactory.Instance
        Else
            dbfact = System.Data.OleDb.OleDbFactory.Instance
        End If
        Return dbfact
    End Function
    ''' <summary>
    ''' Adds Values to the command as its parameters, in the order of the ? marks in its SQL
    ''' (named @p1, @p2 ... for SQL Server, which takes no ? marks; a ? inside quotes is text).
    ''' </summary>
    Private Shared Sub wp_AddValues(ByVal Command As System.Data.Common.DbCommand, ByVal Values() As Object)
        ' One counter serves both loops below: first it numbers the parameters, then it is reset
        ' and counts the replaced marks, so the nth mark gets the name of the nth value.
        Dim li_Index As Integer = 0
        For Each lo_Value As Object In Values
            Dim lo_Parameter As System.Data.Common.DbParameter = Command.CreateParameter
            ' Nothing becomes DBNull.Value, which providers send as SQL NULL; a parameter left
            ' with a Value of Nothing would count as not supplied instead.
            lo_Parameter.Value = If(lo_Value, DBNull.Value)
            Command.Parameters.Add(lo_Parameter)
        Next
        ' For OLE DB the parameters stay unnamed and are matched to the ? marks by position alone.
        If TypeOf Command Is System.Data.SqlClient.SqlCommand Then
            For Each lo_Parameter As System.Data.Common.DbParameter In Command.Parameters
                li_Index += 1
                lo_Parameter.ParameterName = "@p" & li_Index
            Next
            ' Restarting at zero makes the first replaced mark @p1, matching the first parameter
            ' named above. The number of marks outside quotes must equal the number of Values, or
            ' some name is left unbound or unused.
            li_Index = 0
            ' The lookahead accepts a ? only when an even number of single quotes follows it to
            ' the end of the text, so it is outside any literal. Example: UPDATE t SET a=?, b='x?'
            ' WHERE id=? becomes UPDATE t SET a=@p1, b='x?' WHERE id=@p2, because the quoted mark
            ' is followed by one quote, an odd count. A doubled '' inside a literal adds two
            ' quotes, so the parity still holds.
            Command.CommandText = System.Text.RegularExpressions.Regex.Replace(Command.CommandText, "\?(?=(?:[^']*'[^']*')*[^']*$)", Function(m)
                                                                                                                li_Index += 1
                                                                                                                Return "@p" & li_Index
                                                                                                            End Function)
        End If
    End Sub
    ''Access Data Store
    Public Class Access


        Public Shared Function InsertStatement(ByVal sqlQuery As String, ByVal ParamArray Values() As Object) As Long
            Dim returnValue As Integer

            Dim objConnection As System.data.Common.DbConnection = wf_DBProvider().CreateConnection
            Dim objCommand As System.data.Common.DbCommand = wf_DBProvider.CreateCommand

            Try
                objConnection.ConnectionString = wf_connection()
                objConnection.Open()
                objCommand.CommandText = sqlQuery
                wp_AddValues(objCommand, Values)
                objCommand.Connection = objConnection
                objCommand.ExecuteNonQuery()
                ' Clears the insert's values so the identity query runs with no parameters bound
                ' to it.
                objCommand.Parameters.Clear()
                objCommand.CommandText = "SELECT @@IDENTITY"
                ' ExecuteScalar returns Object, which is converted implicitly to the Integer
                ' returnValue and then widened to Long on return; an identity beyond the Integer
                ' range fails at this conversion.
                returnValue = objCommand.ExecuteScalar
                Return returnValue
            Catch err As Exception
                Throw (err)
            Finally
                objCommand.Dispose()
                objConnection.Close()
                objConnection.Dispose()
                objConnection = Nothing
            End Try
        End Function
        ''' <summary>
        ''' Returns the row count from ExecuteNonQuery for the single statement; Finally still
        ''' releases the connection after Return has produced the value.
        ''' </summary>
        Public Shared Function UpdateStatement(ByVal sqlQuery As String, ByVal ParamArray Values() As Object) As Integer
            Dim objConnection As System.data.Common.DbConnection = wf_DBProvider().CreateConnection
            Dim objCommand As System.data.Common.DbCommand = wf_DBProvider.CreateCommand
            Try
                objConnection.ConnectionString = wf_connection()
                objConnection.Open()
                objCommand.CommandText = sqlQuery
                wp_AddValues(objCommand, Values)
                objCommand.Connection = objConnection
                Return (objCommand.ExecuteNonQuery)
            Catch err As Exception
                Throw (err)
            Finally
                objConnection.Close()
                objCommand.Dispose()
                objConnection.Dispose()
                objConnection = Nothing
            End Try
        End Function

        ''' <summary>
        ''' Follows the UpdateStatement flow; the result is the number of rows the statement
        ''' removed, 0 when no row matched.
        ''' </summary>
        Public Shared Function DeleteStatement(ByVal sqlQuery As String, ByVal ParamArray Values() As Object) As Integer
            Dim returnValue As Integer

            Dim objConnection As System.data.Common.DbConnection = wf_DBProvider().CreateConnection
            Dim objCommand As System.data.Common.DbCommand = wf_DBProvider.CreateCommand
            Try
                objConnection.ConnectionString = wf_connection()
                objConnection.Open()
                objCommand.CommandText = sqlQuery
                wp_AddValues(objCommand, Values)
                objCommand.Connection = objConnection
                returnValue = objCommand.ExecuteNonQuery
                Return returnValue
            Catch err As Exception
                Throw (err)
            Finally
                objConnection.Close()
                objCommand.Dispose()
                objConnection.Dispose()
                objConnection = Nothing
            End Try
        End Function
        ''' <summary>
        ''' Returns a new DataTable with the query's rows. When the query returns no rows, the table
        ''' is empty but still has the result's columns, not Nothing. Disposing the connection also
        ''' closes it, so no separate Close is needed.
        ''' </summary>
        Public Shared Function FillStatement(ByVal sqlQuery As String, ByVal ParamArray Values() As Object) As System.Data.DataTable
            Dim objDatatable As New System.Data.DataTable
            Dim objConnection As System.data.Common.DbConnection = wf_DBProvider().CreateConnection
            Dim objDataAdapter As System.data.Common.DbDataAdapter = wf_DBProvider.CreateDataAdapter
            Dim objCommand As System.data.Common.DbCommand = wf_DBProvider.CreateCommand
            Try
                objConnection.ConnectionString = wf_connection()
                objConnection.Open()
                objCommand.CommandText = sqlQuery
                wp_AddValues(objCommand, Values)
                objCommand.Connection = objConnection
                objDataAdapter.SelectCommand = objCommand
                objDataAdapter.Fill(objDatatable)
                Return objDatatable
            Catch err As Exception
                Throw (err)
            Finally
                objConnection.Dispose()
                objCommand.Dispose()
                objDataAdapter.Dispose()
                objConnection = Nothing
            End Try
        End Function

        ''' <summary>
        ''' Fills the caller's table in place rather than creating one, so rows are added to any it
        ''' already holds and existing columns are matched by name. This overload binds no values,
        ''' so the SQL must be complete; a ? mark in it is sent unchanged.
        ''' </summary>
        Public Shared Sub FillStatement(ByVal sqlQuery As String, ByRef Filltable As System.Data.DataTable)
            Dim objDatatable As New System.Data.DataTable
            Dim objConnection As System.data.Common.DbConnection = wf_DBProvider().CreateConnection
            Dim objDataAdapter As System.data.Common.DbDataAdapter = wf_DBProvider.CreateDataAdapter
            Dim objCommand As System.data.Common.DbCommand = wf_DBProvider.CreateCommand
            Try
                objConnection.ConnectionString = wf_connection()
                objConnection.Open()
                objCommand.CommandText = sqlQuery
                objCommand.Connection = objConnection
                objDataAdapter.SelectCommand = objCommand
                objDataAdapter.Fill(Filltable)
            Catch err As Exception
                Throw (err)
            Finally
                objDataAdapter.Dispose()
                objConnection.Dispose()
                objCommand.Dispose()
                objConnection = Nothing
            End Try
        End Sub

        ''' <summary>
        ''' Same as the FillStatement overload above, except that it connects with the string from
        ''' wf_Connection_Temp.
        ''' </summary>
        Public Shared Sub FillStatement_Temp(ByVal sqlQuery As String, ByRef Filltable As System.Data.DataTable)
            Dim objDatatable As New System.Data.DataTable
            Dim objConnection As System.Data.Common.DbConnection = wf_DBProvider.CreateConnection
            Dim objDataAdapter As System.Data.Common.DbDataAdapter = wf_DBProvider.CreateDataAdapter
            Dim objCommand As System.Data.Common.DbCommand = wf_DBProvider.CreateCommand

            Try
                objConnection.ConnectionString = wf_Connection_Temp()
                objConnection.Open()
                objCommand.CommandText = sqlQuery
                objCommand.Connection = objConnection
                objDataAdapter.SelectCommand = objCommand
                objDataAdapter.Fill(Filltable)
            Catch err As Exception
                Throw (err)
            Finally
                objDataAdapter.Dispose()
                objConnection.Dispose()
                objCommand.Dispose()
                objConnection = Nothing
            End Try
        End Sub
        ''' <summary>
        ''' Runs each query as a scalar on one command, changing only its text. It answers False at
        ''' the first result above zero and skips the remaining queries. An empty collection, or
        ''' results that are all zero, negative or absent (CInt of Nothing is 0), give True. A NULL
        ''' result makes CInt throw, and every item must convert to String for the loop.
        ''' </summary>
        Public Shared Function CanDeleteStatements(ByVal colsqlQueries As Collection) As Boolean
            Dim returnValue As Integer
            Dim singleSqlstatement As String

            Dim objConnection As System.data.Common.DbConnection = wf_DBProvider().CreateConnection
            Dim objCommand As System.data.Common.DbCommand = wf_DBProvider.CreateCommand
            Try
                objConnection.ConnectionString = wf_connection()
                objConnection.Open()
                objCommand.Connection = objConnection
                For Each singleSqlstatement In colsqlQueries
                    objCommand.CommandText = singleSqlstatement
                    returnValue = CInt(objCommand.ExecuteScalar)
                    If returnValue > 0 Then
                        CanDeleteStatements = False
                        Return False
                    End If
                Next
                CanDeleteStatements = True
                Return True
            Catch err As Exception
                Throw (err)
            Finally
                objConnection.Close()
                objCommand.Dispose()
                objConnection.Dispose()
                objConnection = Nothing
            End Try
        End Function
        ''' <summary>
        ''' Returns the first column of the first row. The result is Nothing when the query yields
        ''' no rows and DBNull.Value when that cell is NULL, so callers must handle both before
        ''' converting.
        ''' </summary>
        Public Shared Function GetSingleValue(ByVal sqlQuery As String, ByVal ParamArray Values() As Object) As Object

            Dim objConnection As System.data.Common.DbConnection = wf_DBProvider().CreateConnection
            Dim objCommand As System.data.Common.DbCommand = wf_DBProvider.CreateCommand
            Try
                objConnection.ConnectionString = wf_connection()
                objConnection.Open()
                objCommand.CommandText = sqlQuery
                wp_AddValues(objCommand, Values)
                objCommand.Connection = objConnection
                Return objCommand.ExecuteScalar
            Catch err As Exception
                Throw (err)
            Finally
                objConnection.Close()
                objConnection.Dispose()
                objCommand.Dispose()
                objConnection = Nothing
            End Try
        End Function

        ''' <summary>
        ''' Reads from the database named by wf_ConnectionDepartment instead of the main one; it
        ''' takes no values, so the SQL must be complete.
        ''' </summary>
        Public Shared Function FillStatement_Department(ByVal sqlQuery As String) As System.Data.DataTable
            Dim objDatatable As New System.Data.DataTable
            Dim objConnection As System.data.Common.DbConnection = wf_DBProvider().CreateConnection
            Dim objDataAdapter As System.data.Common.DbDataAdapter = wf_DBProvider.CreateDataAdapter
            Dim objCommand As System.data.Common.DbCommand = wf_DBProvider.CreateCommand
            Try
                objConnection.ConnectionString = wf_ConnectionDepartment()
                objConnection.Open()
                objCommand.CommandText = sqlQuery
                objCommand.Connection = objConnection
                objDataAdapter.SelectCommand = objCommand
                objDataAdapter.Fill(objDatatable)
                Return objDatatable
            Catch err As Exception
                Throw (err)
            Finally
                objConnection.Dispose()
                objCommand.Dispose()
                objDataAdapter.Dispose()
                objConnection = Nothing
            End Try
        End Function
        ''' <summary>
        ''' Update on the wf_ConnectionDepartment database. Assigning to the function name sets the
        ''' return value, which the method returns once the Try block ends normally.
        ''' </summary>
        Public Shared Function UpdateStatement_Department(ByVal sqlQuery As String, ByVal ParamArray Values() As Object) As Integer
            Dim objConnection As System.Data.Common.DbConnection = wf_DBProvider().CreateConnection
            Dim objCommand As System.Data.Common.DbCommand = wf_DBProvider.CreateCommand

            Try
                objConnection.ConnectionString = wf_ConnectionDepartment()
                objConnection.Open()
                objCommand.CommandText = sqlQuery
                wp_AddValues(objCommand, Values)
                objCommand.Connection = objConnection
                UpdateStatement_Department = objCommand.ExecuteNonQuery
            Catch err As Exception
                Throw (err)
            Finally
                objConnection.Close()
                objCommand.Dispose()
                objConnection.Dispose()
                objConnection = Nothing
            End Try
        End Function
        ''' <summary>
        ''' Scalar query on the wf_Connection_Temp database with no bound values. Like
        ''' GetSingleValue, it gives Nothing for no rows and DBNull.Value for a NULL cell.
        ''' </summary>
        Public Shared Function GetSingleValueTemp(ByVal sqlQuery As String) As Object

            Dim objConnection As System.Data.Common.DbConnection = wf_DBProvider().CreateConnection
            Dim objCommand As System.Data.Common.DbCommand = wf_DBProvider.CreateCommand
            Try
                objConnection.ConnectionString = wf_Connection_Temp()
                objConnection.Open()
                objCommand.CommandText = sqlQuery
                objCommand.Connection = objConnection
                Return objCommand.ExecuteScalar
            Catch err As Exception
                Throw (err)
            Finally
                objConnection.Close()
                objCommand.Dispose()
                objConnection.Dispose()
                objConnection = Nothing
            End Try
        End Function

        Public Shared Function DeleteStatement_createcompany(ByVal sqlQuery As String) As Integer
            Dim returnValue As Integer
            Dim ls_BackupPath As String = ""
            Dim ll_count As Long

            ls_BackupPath = wf_ReadINI_DBPath()

            ' Keeps the directory part of the configured path, up to and including its last
            ' backslash. Example: C:\Data\Org\main.mdb has its last backslash at index 11, so
            ' everything from index 12 on is removed, leaving C:\Data\Org\. With no backslash,
            ' LastIndexOf gives -1, the start becomes 0 and the whole string is removed.
            ll_count = ls_BackupPath.LastIndexOf("\")
            ll_count = ll_count + 1
            ls_BackupPath = ls_BackupPath.Remove(ll_count, ls_BackupPath.Length - ll_count)

            Dim objConnection As System.Data.Common.DbConnection = wf_DBProvider().CreateConnection
            Dim objCommand As System.Data.Common.DbCommand = wf_DBProvider.CreateCommand
            Try
                ' The database file is located under DB in the ObjectForm.wl_foldername folder
                ' below the trimmed directory. The string is in OLE DB form, so this method works
                ' only while wf_DBProvider returns the OleDb factory.
                objConnection.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source= " & ls_BackupPath & "\" & ObjectForm.wl_foldername & "\DB\Ixleto.mdb; JET OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER;"
                objConnection.Open()
                objCommand.CommandText = sqlQuery
                objCommand.Connection = objConnection
                returnValue = objCommand.ExecuteNonQuery
                DeleteStatement_createcompany = returnValue
            Catch err As Exception
                Throw (err)
            Finally
                objConnection.Close()
                objCommand.Dispose()
                objConnection.Dispose()
                objConnection = Nothing
            End Try
        End Function
        ''' <summary>
        ''' Builds the same kind of OLE DB path as DeleteStatement_createcompany, but from
        ''' sl_ApplicationPath as given without trimming, and returns the count of affected rows.
        ''' </summary>
        Public Shared Function UpdateStatement_Createcompany(ByVal sqlQuery As String) As Integer
            Dim objConnection As System.Data.Common.DbConnection = wf_DBProvider().CreateConnection
            Dim objCommand As System.Data.Common.DbCommand = wf_DBProvider.CreateCommand
            Try
                objConnection.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source= " & sl_ApplicationPath & "\" & ObjectForm.wl_foldername & "\DB\Ixleto.mdb; JET OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER;"
                objConnection.Open()
                objCommand.CommandText = sqlQuery
                objCommand.Connection = objConnection
                UpdateStatement_Createcompany = objCommand.ExecuteNonQuery()
            Catch err As Exception
                Throw (err)
            Finally
                objConnection.Close()
                objCommand.Dispose()
                objConnection.Dispose()
                objConnection = Nothing
            End Try
        End Function

        ''' <summary>
        ''' An instance holds one connection and transaction that its statement methods share. Each
        ''' statement method first tests oConnection. When it is set, the command joins
        ''' oTransaction; when it is Nothing, the method opens its own connection, runs without a
        ''' transaction and closes it again, tracked by localOpen. SqlClient requires a command on a
        ''' connection with a pending local transaction to carry that transaction, which is why
        ''' every Else branch assigns it.
        ''' </summary>
        Public Class Transaction
            Private oConnection As System.Data.Common.DbConnection
            Private oTransaction As System.Data.Common.DbTransaction
            ''' <summary>
            ''' Stored-procedure parameters queued by SpAddParameters; the table is created on the
            ''' first add and discarded by SpFill, so each SpFill starts from the pairs added since
            ''' the last one.
            ''' </summary>
            Private tblParameters As System.Data.DataTable
            ''' <summary>
            ''' Procedure name read by SpFill; unlike the parameter list, it stays set across SpFill
            ''' calls until it is changed.
            ''' </summary>
            Private ws_spname As String
            Public Property SpName() As String
                Get

                    Return ws_spname
                End Get
                Set(ByVal value As String)
                    ws_spname = value
                End Set
            End Property
            ''' <summary>
            ''' Opens a connection with wf_connection and starts a transaction on it. Later
            ''' statement calls on this instance run inside that transaction until CommitTransaction
            ''' or RollbackTransaction.
            ''' </summary>
            Public Sub BeginTransaction()
                Try
                    oConnection = wf_DBProvider().CreateConnection
                    oConnection.ConnectionString = wf_connection()
                    oConnection.Open()
                    oTransaction = oConnection.BeginTransaction
                Catch err As Exception
                    Throw (err)
                End Try
            End Sub
            ''' <summary>
            ''' Same as BeginTransaction but on the wf_SQL_Connection_Temp string. Every statement
            ''' method, not only UpdateStatement_SQL_Temp, then runs on this held connection.
            ''' </summary>
            Public Sub BeginTransaction_SQL_Temp()
                Try
                    oConnection = wf_DBProvider().CreateConnection
                    oConnection.ConnectionString = wf_SQL_Connection_Temp()
                    oConnection.Open()
                    oTransaction = oConnection.BeginTransaction
                Catch err As Exception
                    Throw (err)
                End Try
            End Sub
            ''' <summary>
            ''' Commits and disposes both objects. The fields are not cleared here, so after a
            ''' commit this instance needs a new BeginTransaction before any further statement
            ''' calls.
            ''' </summary>
            Public Sub CommitTransaction()
                Try
                    oTransaction.Commit()
                    Me.oTransaction.Dispose()
                    oConnection.Dispose()

                Catch err As Exception
                    Throw (err)
                End Try
            End Sub
            ''' <summary>
            ''' Must follow a Begin method: without one, oTransaction is Nothing and the call
            ''' throws. It undoes every statement run since the Begin call, then clears both fields
            ''' so later statement calls open their own connections again.
            ''' </summary>
            Public Sub RollbackTransaction()
                Try
                    oTransaction.Rollback()
                    oTransaction.Dispose()
                    oConnection.Dispose()
                    oConnection = Nothing
                    oTransaction = Nothing
                Catch err As Exception
                    Throw (err)
                End Try
            End Sub
            Public Function InsertStatement(ByVal sqlQuery As String, ByVal ParamArray Values() As Object) As Long
                Dim localOpen As Boolean = False
                Dim returnValue As Integer

                Dim objCommand As System.Data.Common.DbCommand = wf_DBProvider.CreateCommand
                Try
                    ' A held connection means a Begin method has opened a transaction; a missing
                    ' one means this call owns its connection, and localOpen records this so
                    ' Finally closes only what this call opened.
                    If IsNothing(oConnection) Then
                        localOpen = True
                        oConnection = wf_DBProvider().CreateConnection
                        oConnection.ConnectionString = wf_connection()
                        oConnection.Open()
                    Else
                        objCommand.Transaction = oTransaction
                    End If

                    objCommand.CommandText = sqlQuery

                    wp_AddValues(objCommand, Values)
                    objCommand.Connection = oConnection
                    objCommand.ExecuteNonQuery()
                    objCommand.Parameters.Clear()
                    objCommand.CommandText = "SELECT @@IDENTITY"
                    returnValue = objCommand.ExecuteScalar
                    Return returnValue
                Catch err As Exception
                    Throw (err)
                Finally
                    ' A held transactional connection stays open for the next statement; only a
                    ' connection this call opened is closed and cleared.
                    If localOpen = True Then
                        oConnection.Close()
                        oConnection.Dispose()
                        oConnection = Nothing
                    End If
                    objCommand.Dispose()
                End Try
            End Function
            ''' <summary>
            ''' Returns the count of affected rows; inside a transaction the change stays
            ''' uncommitted until CommitTransaction and is undone by RollbackTransaction.
            ''' </summary>
            Public Function UpdateStatement(ByVal sqlQuery As String, ByVal ParamArray Values() As Object) As Integer
                Dim localOpen As Boolean = False
                Dim objCommand As System.Data.Common.DbCommand = wf_DBProvider.CreateCommand
                Try
                    If IsNothing(oConnection) Then
                        localOpen = True
                        oConnection = wf_DBProvider().CreateConnection
                        oConnection.ConnectionString = wf_connection()
                        oConnection.Open()
                    Else
                        objCommand.Transaction = oTransaction
                    End If

                    objCommand.CommandText = sqlQuery

                    wp_AddValues(objCommand, Values)
                    objCommand.Connection = oConnection
                    UpdateStatement = objCommand.ExecuteNonQuery
                Catch err As Exception
                    Throw (err)
                Finally
                    If localOpen = True Then
                        oConnection.Close()
                        oConnection.Dispose()
                        oConnection = Nothing
                    End If
                    objCommand.Dispose()
                End Try
            End Function
            ''' <summary>
            ''' Uses wf_SQL_Connection_Temp only when no connection is held; inside a transaction it
            ''' runs on the held connection, whichever Begin method opened it. It binds no values.
            ''' </summary>
            Public Function UpdateStatement_SQL_Temp(ByVal sqlQuery As String) As Integer
                Dim localOpen As Boolean = False
                Dim objCommand As System.Data.Common.DbCommand = wf_DBProvider.CreateCommand
                Try
                    If IsNothing(oConnection) Then
                        localOpen = True
                        oConnection = wf_DBProvider().CreateConnection
                        oConnection.ConnectionString = wf_SQL_Connection_Temp()
                        oConnection.Open()
                    Else
                        objCommand.Transaction = oTransaction
                    End If

                    objCommand.CommandText = sqlQuery
                    objCommand.Connection = oConnection
                    UpdateStatement_SQL_Temp = objCommand.ExecuteNonQuery
                Catch err As Exception
                    Throw (err)
                Finally
                    If localOpen = True Then
                        oConnection.Close()
                        oConnection.Dispose()
                        oConnection = Nothing
                    End If
                    objCommand.Dispose()
                End Try
            End Function
            ''' <summary>
            ''' Follows the UpdateStatement pattern; when it runs inside a transaction, a rollback
            ''' restores the deleted rows.
            ''' </summary>
            Public Function DeleteStatement(ByVal sqlQuery As String, ByVal ParamArray Values() As Object) As Integer
                Dim localOpen As Boolean = False
                Dim returnValue As Integer

                Dim objCommand As System.Data.Common.DbCommand = wf_DBProvider.CreateCommand
                Try
                    If IsNothing(oConnection) Then
                        localOpen = True
                        oConnection = wf_DBProvider().CreateConnection
                        oConnection.ConnectionString = wf_connection()
                        oConnection.Open()
                    Else
                        objCommand.Transaction = oTransaction
                    End If
                    objCommand.CommandText = sqlQuery
                    wp_AddValues(objCommand, Values)
                    objCommand.Connection = oConnection
                    returnValue = objCommand.ExecuteNonQuery
                    Return returnValue
                Catch err As Exception
                    Throw (err)
                Finally
                    If localOpen = True Then
                        oConnection.Close()
                        oConnection.Dispose()
                        oConnection = Nothing
                    End If
                    objCommand.Dispose()
                End Try
            End Function
            ''' <summary>
            ''' Assigns the command to the adapter first so the later steps can reach it through
            ''' SelectCommand; each call returns a new table.
            ''' </summary>
            Public Function FillStatement(ByVal sqlQuery As String, ByVal ParamArray Values() As Object) As System.Data.DataTable
                Dim localOpen As Boolean = False
                Dim objDataAdapter As System.Data.Common.DbDataAdapter = wf_DBProvider.CreateDataAdapter
                Dim objCommand As System.Data.Common.DbCommand = wf_DBProvider.CreateCommand

                Try
                    Dim objDatatable As New System.Data.DataTable
                    objDataAdapter.SelectCommand = objCommand
                    If IsNothing(oConnection) Then
                        localOpen = True
                        oConnection = wf_DBProvider().CreateConnection
                        oConnection.ConnectionString = wf_connection()
                        oConnection.Open()
                    Else
                        objDataAdapter.SelectCommand.Transaction = oTransaction
                    End If
                    objDataAdapter.SelectCommand.CommandText = sqlQuery
                    wp_AddValues(objDataAdapter.SelectCommand, Values)
                    objDataAdapter.SelectCommand.Connection = oConnection
                    objDataAdapter.Fill(objDatatable)
                    Return objDatatable
                Catch err As Exception
                    Throw (err)
                Finally
                    If localOpen = True Then
                        oConnection.Close()
                        oConnection.Dispose()
                        oConnection = Nothing
                    End If
                    objDataAdapter.Dispose()
                End Try
            End Function
            ''' <summary>
            ''' Fills the caller's table in place, adding to any rows it already holds; no values
            ''' are bound, so the SQL must be complete.
            ''' </summary>
            Public Sub FillStatement(ByVal sqlQuery As String, ByRef FillTable As System.Data.DataTable)
                Dim localOpen As Boolean = False
                Dim objDataAdapter As System.Data.Common.DbDataAdapter = wf_DBProvider.CreateDataAdapter
                Dim objCommand As System.Data.Common.DbCommand = wf_DBProvider.CreateCommand

                Try
                    If IsNothing(oConnection) Then
                        localOpen = True
                        oConnection = wf_DBProvider().CreateConnection
                        oConnection.ConnectionString = wf_connection()
                        oConnection.Open()
                    Else
                        objCommand.Transaction = oTransaction
                    End If
                    objCommand.CommandText = sqlQuery
                    objCommand.Connection = oConnection
                    objDataAdapter.SelectCommand = objCommand
                    objDataAdapter.Fill(FillTable)
                Catch err As Exception
                    Throw (err)
                Finally
                    If localOpen = True Then
                        oConnection.Close()
                        oConnection.Dispose()
                        oConnection = Nothing
                    End If
                    objDataAdapter.Dispose()
                End Try
            End Sub
            ''' <summary>
            ''' Uses the same early-exit rule as the shared CanDeleteStatements: False at the first
            ''' scalar above zero, and True otherwise, including for an empty collection. Inside a
            ''' transaction, the queries see that transaction's uncommitted changes.
            ''' </summary>
            Public Function CanDeleteStatements(ByVal colsqlQueries As Collection) As Boolean
                Dim localOpen As Boolean = False
                Dim returnValue As Integer
                Dim singleSqlstatement As String

                Dim objCommand As System.Data.Common.DbCommand = wf_DBProvider.CreateCommand
                Try
                    If IsNothing(oConnection) Then
                        localOpen = True
                        oConnection = wf_DBProvider().CreateConnection
                        oConnection.ConnectionString = wf_connection()
                        oConnection.Open()
                    Else
                        objCommand.Transaction = oTransaction
                    End If
                    objCommand.Connection = oConnection
                    For Each singleSqlstatement In colsqlQueries
                        objCommand.CommandText = singleSqlstatement
                        returnValue = CInt(objCommand.ExecuteScalar)
                        If returnValue > 0 Then
                            CanDeleteStatements = False
                            Return False
                        End If
                    Next
                    CanDeleteStatements = True
                    Return True
                Catch err As Exception
                    Throw (err)
                Finally
                    If localOpen = True Then
                        oConnection.Close()
                        oConnection.Dispose()
                        oConnection = Nothing
                    End If
                    objCommand.Dispose()
                End Try
            End Function
            ''' <summary>
            ''' Inside a transaction this read sees the transaction's own uncommitted changes. It
            ''' returns Nothing when there are no rows and DBNull.Value when the cell is NULL.
            ''' </summary>
            Public Function GetSingleValue(ByVal sqlQuery As String, ByVal ParamArray Values() As Object) As Object
                Dim localOpen As Boolean = False

                Dim objCommand As System.Data.Common.DbCommand = wf_DBProvider.CreateCommand
                Try
                    If IsNothing(oConnection) Then
                        localOpen = True
                        oConnection = wf_DBProvider().CreateConnection
                        oConnection.ConnectionString = wf_connection()
                        oConnection.Open()
                    Else
                        objCommand.Transaction = oTransaction
                    End If
                    objCommand.CommandText = sqlQuery
                    wp_AddValues(objCommand, Values)
                    objCommand.Connection = oConnection
                    Return objCommand.ExecuteScalar
                Catch err As Exception
                    Throw (err)
                Finally
                    If localOpen = True Then
                        oConnection.Close()
                        oConnection.Dispose()
                        oConnection = Nothing
                    End If
                    objCommand.Dispose()
                End Try
            End Function


            'Stored Procedure Variables


            Public Sub SpAddParameters(ByVal ParameterName As String, ByVal ParameterValue As Object)
                ' Queues one name/value pair for the next SpFill. The table is created on first
                ' use with two columns added by name only, which makes them String columns, so
                ' each value is stored in string form.
                Dim objrow As System.Data.DataRow
                Try
                    If IsNothing(tblParameters) Then
                        tblParameters = New System.Data.DataTable
                        tblParameters.Columns.Add("ParameterName")
                        tblParameters.Columns.Add("ParameterValue")
                    End If
                    objrow = tblParameters.NewRow()
                    ' DataRow lookup by column name ignores case when no two columns differ only
                    ' by case, so Parametername reaches the ParameterName column.
                    objrow("Parametername") = ParameterName
                    objrow("Parametervalue") = ParameterValue
                    tblParameters.Rows.Add(objrow)
                Catch err As Exception
                    Throw (err)
                Finally
                    objrow = Nothing
                End Try
            End Sub
            ''' <summary>
            ''' Runs the procedure named by SpName with the queued parameters, added in the order
            ''' they were queued, and returns its rows in a new table. Unlike the statement methods,
            ''' it names each parameter exactly as given to SpAddParameters and does not use
            ''' wp_AddValues.
            ''' </summary>
            Public Function SpFill() As System.Data.DataTable
                Dim localopen As Boolean = False
                Dim objCommand As System.Data.Common.DbCommand = wf_DBProvider.CreateCommand
                Dim objDataAdapter As System.Data.Common.DbDataAdapter = wf_DBProvider.CreateDataAdapter
                Try
                    Dim Datatable As New System.Data.DataTable
                    Dim objrow As System.Data.DataRow
                    If IsNothing(oConnection) Then
                        localopen = True
                        oConnection = wf_DBProvider().CreateConnection
                        oConnection.ConnectionString = wf_connection()
                        oConnection.Open()
                    Else
                        objCommand.Transaction = oTransaction
                    End If
                    objCommand.CommandText = ws_spname
                    ' With the StoredProcedure type, the provider treats the command text as a
                    ' procedure name rather than as SQL.
                    objCommand.CommandType = CommandType.StoredProcedure
                    objCommand.Connection = oConnection
                    If Not IsNothing(tblParameters) Then
                        For Each objrow In tblParameters.Rows
                            Dim objParameter As System.Data.Common.DbParameter = objCommand.CreateParameter
                            objParameter.ParameterName = objrow("ParameterName")
                            ' Values come back from a String column, so the provider receives text
                            ' and converts it to each parameter's type in the procedure.
                            objParameter.Value = objrow("ParameterValue")
                            objCommand.Parameters.Add(objParameter)
                        Next
                    End If
                    objDataAdapter.SelectCommand = objCommand
                    objDataAdapter.Fill(Datatable)
                    ' Closing here, inside Try, releases the local connection after a successful
                    ' fill; the Finally block releases it when the fill throws.
                    If localopen = True Then
                        oConnection.Close()
                        oConnection.Dispose()
                        oConnection = Nothing
                    End If
                    Return Datatable
                Catch err As Exception
                    Throw (err)
                Finally
                    ' The IsNothing test skips the close when the Try block has already released
                    ' the connection and set the field to Nothing.
                    If localopen = True AndAlso Not IsNothing(oConnection) Then
                        oConnection.Close()
                        oConnection.Dispose()
                        oConnection = Nothing
                    End If
                    objDataAdapter.Dispose()
                    objCommand.Dispose()
                    ' The queued parameters are dropped even when the fill fails, so each SpFill
                    ' needs its parameters added again; SpName is kept.
                    If Not IsNothing(tblParameters) Then
                        tblParameters.Dispose()
                    End If
                    tblParameters = Nothing
                End Try
            End Function
        End Class

    End Class

End Class
End Namespace
