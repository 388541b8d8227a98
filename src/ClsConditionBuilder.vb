Namespace Organizer
''' <summary>
''' Adds search and report filter conditions (text, number and date comparisons) to the WHERE
''' clause of a base query.
''' </summary>
Public Class ClsConditionBuilder

    Public Enum ComparisionOperator
        Equals = 1
        Contains = 2
        Between = 3
        LesserThanEquals = 4
    End Enum

    Public Enum DataType
        StringType = 1
        NumericType = 2
        DateType = 3
    End Enum

    Private ws_Conditions As String = ""

    Public BaseQuery As String = ""

    ''' <summary>
    ''' Adds "FieldName Operator Value" (Between takes Value and Value2), joined to the conditions
    ''' before it with AND when IsAnd is True, else with OR.
    ''' </summary>
    Public Sub Add(ByVal FieldName As String, ByVal CompOperator As ComparisionOperator, ByVal ValueType As DataType, ByVal Value As Object, Optional ByVal Value2 As Object = Nothing, Optional ByVal IsAnd As Boolean = True)
        Dim ls_Condition As String
        Select Case CompOperator
            Case ComparisionOperator.Contains
                ls_Condition = FieldName & " LIKE '%" & CStr(Value).Replace("'", "''") & "%'"
            Case ComparisionOperator.Between
                ls_Condition = FieldName & " BETWEEN " & wf_Value(ValueType, Value) & " AND " & wf_Value(ValueType, Value2)
            Case ComparisionOperator.LesserThanEquals
                ls_Condition = FieldName & " <= " & wf_Value(ValueType, Value)
            Case Else
                ls_Condition = FieldName & " = " & wf_Value(ValueType, Value)
        End Select
        If ws_Conditions = "" Then
            ws_Conditions = ls_Condition
        Else
            ws_Conditions = ws_Conditions & IIf(IsAnd, " AND ", " OR ") & ls_Condition
        End If
    End Sub

    Private Function wf_Value(ByVal ValueType As DataType, ByVal Value As Object) As String
        Select Case ValueType
            Case DataType.DateType
                Return "'" & Format(CDate(Value), "yyyy/MM/dd") & "'"
            Case DataType.NumericType
                Return CStr(Val(Value))
            Case Else
                Return "'" & CStr(Value).Replace("'", "''") & "'"
        End Select
    End Function

    ''' <summary>
    ''' The base query with the conditions added to its WHERE clause (before a GROUP BY).
    ''' </summary>
    Public Function GetQuery() As String
        If ws_Conditions = "" Then Return BaseQuery
        Dim ls_Query As String = BaseQuery
        Dim ls_Tail As String = ""
        Dim ll_Group As Integer = ls_Query.ToUpper().LastIndexOf(" GROUP BY ")
        If ll_Group >= 0 Then
            ls_Tail = ls_Query.Substring(ll_Group)
            ls_Query = ls_Query.Substring(0, ll_Group)
        End If
        If System.Text.RegularExpressions.Regex.IsMatch(ls_Query, "\bWHERE\b", System.Text.RegularExpressions.RegexOptions.IgnoreCase) Then
            ls_Query = ls_Query & " AND (" & ws_Conditions & ")"
        Else
            ls_Query = ls_Query & " WHERE (" & ws_Conditions & ")"
        End If
        Return ls_Query & ls_Tail
    End Function
End Class
End Namespace
