Namespace Organizer
''' <summary>
''' Builds the SQL of a field expression in the dialect of the database in use: Access (Jet) or,
''' under licence type 3 or edition 5, SQL Server.
''' </summary>
Public Class ClsFieldParser

    Public Enum dateformat
        ddMMyy = 1
        yyyyMMdd = 2
    End Enum

    Private Shared Function wf_IsSqlServer() As Boolean
        Return lg_LicenseType = 3 Or lg_Edition = 5
    End Function

    Public Shared Function ConvertToString(ByVal FieldName As String) As String
        If wf_IsSqlServer() Then Return "CONVERT(varchar(50), " & FieldName & ")"
        Return "Cstr(" & FieldName & ")"
    End Function

    ''' <summary>
    ''' The field, or ReplaceWith where it is Null.
    ''' </summary>
    Public Shared Function FieldIsNull(ByVal FieldName As String, ByVal ReplaceWith As String) As String
        If wf_IsSqlServer() Then Return "ISNULL(" & FieldName & ", " & ReplaceWith & ")"
        Return "IIf(IsNull(" & FieldName & "), " & ReplaceWith & ", " & FieldName & ")"
    End Function

    ''' <summary>
    ''' The date field as text, e.g. dd-MM-yy or yyyy/MM/dd with the given separator.
    ''' </summary>
    Public Shared Function FormatDateField(ByVal FieldName As String, ByVal DateFormatType As dateformat, ByVal Separator As String) As String
        If wf_IsSqlServer() Then
            If DateFormatType = dateformat.ddMMyy Then Return "REPLACE(CONVERT(varchar(8), " & FieldName & ", 5), '-', '" & Separator & "')"
            Return "REPLACE(CONVERT(varchar(10), " & FieldName & ", 111), '/', '" & Separator & "')"
        End If
        If DateFormatType = dateformat.ddMMyy Then Return "Format(" & FieldName & ", 'dd" & Separator & "mm" & Separator & "yy')"
        Return "Format(" & FieldName & ", 'yyyy" & Separator & "mm" & Separator & "dd')"
    End Function
End Class
End Namespace
