' Part of the stand-in for the Jet (Access) engine: what the program's Jet SQL needs so that SQLite
' reads it as Jet did. Only the Jet forms that the program sends are translated: SELECT @@IDENTITY,
' True/False, date(), TOP n, + between strings, IsNull(...), dates written as quoted yyyy/MM/dd text,
' and clsDataVer's DDL (IDENTITY, ADD PRIMARY KEY, ALTER COLUMN, a view's ORDER BY before UNION).
' Cstr(...), Format(...) and IsNull(...) run as SQLite functions (the classes at the end of this file;
' Mono.Data.Sqlite finds them by their SqliteFunction attribute and binds them to each connection opened).
' Parenthesised joins, [bracketed] names, LIKE with %, ADD COLUMN and IIf(...) SQLite reads as they are.
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace System.Data.OleDb

    Friend NotInheritable Class JetSql

        Private Const wc_Options As RegexOptions = RegexOptions.IgnoreCase Or RegexOptions.Singleline

        Private Sub New()
        End Sub

        Friend Shared Function Translate(ByVal sql As String) As String
            If sql Is Nothing Then Return sql
            ' Quoted literals are set aside (as ChrW(1) index ChrW(2)) so that the rules below see
            ' only SQL. A literal that is a whole yyyy/MM/dd date is stored as yyyy-MM-dd, the text
            ' that SQLite's date() gives and that Mono.Data.Sqlite reads back as a DateTime; the
            ' dates then also compare in order.
            Dim literals As New List(Of String)
            Dim masked As String = Regex.Replace(sql, "'(?:[^']|'')*'",
                Function(m As Match)
                    literals.Add(Regex.Replace(m.Value, "^'(\d{4})/(\d{2})/(\d{2})'$", "'$1-$2-$3'"))
                    Return ChrW(1) & (literals.Count - 1) & ChrW(2)
                End Function)

            masked = Regex.Replace(masked, "@@IDENTITY", "last_insert_rowid()", wc_Options)
            masked = Regex.Replace(masked, "^\s*DELETE\s+\*\s+FROM\b", "DELETE FROM", wc_Options)
            ' A Yes/No field holds 1 for True here, as Mono.Data.Sqlite reads it back.
            masked = Regex.Replace(masked, "\b(True|False)\b",
                Function(m As Match) If(m.Value.ToLower() = "true", "1", "0"), wc_Options)
            ' Jet's date() is today on the local clock.
            masked = Regex.Replace(masked, "\bdate\(\s*\)", "date('now','localtime')", wc_Options)
            ' SQLite reads ISNULL as an operator, so the function runs under another name.
            masked = Regex.Replace(masked, "\bIsNull\s*\(", "JetIsNull(", wc_Options)
            ' + next to a string literal joins strings.
            masked = Regex.Replace(masked, "(\x02)\s*\+|\+(\s*\x01)", "$1||$2")
            Dim top As Match = Regex.Match(masked, "^\s*SELECT\s+(DISTINCT\s+)?TOP\s+(\d+)\s", wc_Options)
            If top.Success Then
                masked = "SELECT " & top.Groups(1).Value & masked.Substring(top.Length) & " LIMIT " & top.Groups(2).Value
            End If
            ' DDL: an IDENTITY column is SQLite's counting key, which already is the primary key that
            ' clsDataVer adds next; ADD PRIMARY KEY becomes the unique index that a key amounts to.
            masked = Regex.Replace(masked, "\b(int|integer|numeric|long|counter)\s+IDENTITY\b(\s*\(\s*\d+\s*,\s*\d+\s*\))?",
                                   "INTEGER PRIMARY KEY AUTOINCREMENT", wc_Options)
            masked = Regex.Replace(masked, "^\s*ALTER\s+TABLE\s+\[?(\w+)\]?\s+ADD\s+PRIMARY\s+KEY\s*\(([^)]*)\)",
                                   "CREATE UNIQUE INDEX IF NOT EXISTS [PK_$1] ON [$1] ($2)", wc_Options)
            ' Jet lets each SELECT of a UNION have an ORDER BY; SQLite only the last one.
            masked = Regex.Replace(masked, "\s+ORDER\s+BY\s+[^()\x01]+?(?=\s+UNION\b)", "", wc_Options)
            ' SQLite reads a parenthesised join on the right of a JOIN as a subquery and names its
            ' repeated columns "name:1"; Jet names t.name "name", so such columns are named so.
            If Regex.IsMatch(masked, "\bJOIN\s*\(", wc_Options) Then masked = NameColumns(masked)

            Return Regex.Replace(masked, "\x01(\d+)\x02", Function(m As Match) literals(CInt(m.Groups(1).Value)))
        End Function

        ''' <summary>
        ''' Adds "AS name" to each plain t.name in the SELECT lists of sql.
        ''' </summary>
        Private Shared Function NameColumns(ByVal sql As String) As String
            Dim result As New Text.StringBuilder
            Dim pos As Integer = 0
            For Each sel As Match In Regex.Matches(sql, "\bSELECT\s+(DISTINCT\s+)?", wc_Options)
                If sel.Index < pos Then Continue For
                Dim start As Integer = sel.Index + sel.Length
                Dim depth As Integer = 0, items As New List(Of String), itemStart As Integer = start, i As Integer = start
                Do While i < sql.Length
                    Dim c As Char = sql(i)
                    If c = "("c Then depth += 1
                    If c = ")"c Then depth -= 1
                    If depth < 0 Then Exit Do
                    If depth = 0 AndAlso c = ","c Then
                        items.Add(sql.Substring(itemStart, i - itemStart)) : itemStart = i + 1
                    ElseIf depth = 0 AndAlso Regex.IsMatch(sql.Substring(i), "^\sFROM\b", wc_Options) Then
                        Exit Do
                    End If
                    i += 1
                Loop
                items.Add(sql.Substring(itemStart, i - itemStart))
                result.Append(sql, pos, start - pos)
                result.Append(String.Join(",", items.Select(Function(item) Regex.Replace(item, "^(\s*[\w\[\]]+\.\[?(\w+)\]?)(\s*)$", "$1 AS [$2]$3"))))
                pos = i
            Next
            Return result.Append(sql, pos, sql.Length - pos).ToString()
        End Function

        ''' <summary>
        ''' Runs Jet's "ALTER TABLE t ALTER COLUMN c type" on cmd's connection and transaction, and
        ''' returns False for any other statement. SQLite has no such statement: the column's type is
        ''' changed in the table's CREATE text in sqlite_master (the stored rows keep their layout),
        ''' and the rows are written again so that their values take the new type, as Jet converts
        ''' them. A key column would change how SQLite stores the rows, so it is left alone where it
        ''' already counts (INTEGER PRIMARY KEY, asked to be IDENTITY) and refused otherwise, as is
        ''' IDENTITY on a column that is not the key.
        ''' </summary>
        Friend Shared Function AlterColumn(ByVal sql As String, ByVal cmd As SqliteCommand) As Boolean
            Dim m As Match = Regex.Match(If(sql, ""), "^\s*ALTER\s+TABLE\s+\[?(\w+)\]?\s+ALTER\s+COLUMN\s+\[?(\w+)\]?\s+(.+?)\s*$", wc_Options)
            If Not m.Success Then Return False
            Dim table As String = m.Groups(1).Value
            Dim column As String = m.Groups(2).Value
            Dim newType As String = m.Groups(3).Value
            Dim identity As Boolean = Regex.IsMatch(newType, "\bIDENTITY\b", wc_Options)

            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@t", table)
            cmd.Parameters.AddWithValue("@c", column)
            cmd.CommandText = "SELECT type, pk FROM pragma_table_info(@t) WHERE name = @c COLLATE NOCASE"
            Dim oldType As String = Nothing
            Dim isKey As Boolean
            Using reader As System.Data.Common.DbDataReader = cmd.ExecuteReader()
                If reader.Read() Then
                    oldType = reader.GetString(0)
                    isKey = reader.GetInt64(1) > 0
                End If
            End Using
            If oldType Is Nothing Then Throw New InvalidOperationException("ALTER COLUMN: no column " & column & " in table " & table)
            If isKey AndAlso identity AndAlso oldType.ToUpper() = "INTEGER" Then
                cmd.Parameters.Clear()
                Return True
            End If
            If isKey OrElse identity Then
                Throw New NotSupportedException("ALTER COLUMN " & table & "." & column & " " & newType & " needs the table to be made again in SQLite")
            End If

            cmd.CommandText = "SELECT sql FROM sqlite_master WHERE type = 'table' AND name = @t COLLATE NOCASE"
            Dim create As String = CStr(cmd.ExecuteScalar())
            Dim columnDef As New Regex("([(,]\s*[\[""`]?" & column & "[\]""`]?\s+)\w+(\s*\([^)]*\))?", RegexOptions.IgnoreCase)
            create = columnDef.Replace(create, "${1}" & newType, 1)

            cmd.CommandText = "PRAGMA schema_version"
            Dim version As Long = CLng(cmd.ExecuteScalar())
            cmd.Parameters.AddWithValue("@sql", create)
            cmd.CommandText = "PRAGMA writable_schema = ON; " &
                              "UPDATE sqlite_master SET sql = @sql WHERE type = 'table' AND name = @t COLLATE NOCASE; " &
                              "PRAGMA schema_version = " & (version + 1) & "; PRAGMA writable_schema = OFF"
            cmd.ExecuteNonQuery()
            cmd.Parameters.Clear()
            cmd.CommandText = "UPDATE [" & table & "] SET [" & column & "] = [" & column & "]"
            cmd.ExecuteNonQuery()
            Return True
        End Function
    End Class

    ''' <summary>Jet's Cstr(x): x as text, the way VB's CStr writes it (12, not 12.0).</summary>
    <SqliteFunction(Name:="CSTR", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetCStr
        Inherits SqliteFunction

        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If IsDBNull(args(0)) Then Return DBNull.Value
            Return CStr(args(0))
        End Function
    End Class

    ''' <summary>Jet's IsNull(x), run as JetIsNull(x): 1 when x is Null, else 0.</summary>
    <SqliteFunction(Name:="JetIsNull", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetIsNull
        Inherits SqliteFunction

        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Return If(IsDBNull(args(0)), 1L, 0L)
        End Function
    End Class

    ''' <summary>
    ''' Jet's Format(date, 'dd-mm-yy') as ClsFieldParser.FormatDateField sends it: d, m and y stand
    ''' for day, month and year. A value that is not a date comes back as it is.
    ''' </summary>
    <SqliteFunction(Name:="FORMAT", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Friend Class JetFormat
        Inherits SqliteFunction

        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If IsDBNull(args(0)) Then Return DBNull.Value
            Dim d As DateTime
            If TypeOf args(0) Is String AndAlso DateTime.TryParse(CStr(args(0)), Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, d) Then
                Return d.ToString(CStr(args(1)).Replace("m"c, "M"c), Globalization.CultureInfo.InvariantCulture)
            End If
            Return args(0)
        End Function
    End Class

End Namespace
