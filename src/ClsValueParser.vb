Namespace Organizer
Public Class ClsValueParser

    ''' <summary>
    ''' Value is untyped, so its comparisons are late-bound. Under the first branch's condition the
    ''' result is 1 or 0, otherwise it is True or False. DBNull counts as false in both branches.
    ''' </summary>
    Public Shared Function BooleanValue(ByVal Value) As Object
        Try
            Dim blnBooleanValue As Object = Nothing
            If lg_LicenseType = 3 Or lg_Edition = clsLkey.eEdition.Professional Then
                If IsDBNull(Value) Then Value = 0
                ' Either a True input or the number 1 yields 1; anything else yields 0.
                If Value = True Or Value = 1 Then
                    Value = 1
                Else
                    Value = 0
                End If
            Else
                If IsDBNull(Value) Then Value = False
                If Value = 1 Or Value = True Then
                    Value = True
                Else
                    Value = False
                End If
            End If
            Return Value
        Catch ex As Exception
            Throw ex
        Finally
            Value = Nothing
        End Try
    End Function

    Public Shared Function GetdbDate() As String

        Dim ls_strdbGetDate As String = ""
        Try
            ' Picks the current-date function text for query strings, using the same condition as
            ' BooleanValue.
            If lg_LicenseType = 3 Or lg_Edition = clsLkey.eEdition.Professional Then ls_strdbGetDate = "Getdate()" Else ls_strdbGetDate = "date()"
            Return ls_strdbGetDate
        Catch ex As Exception
            Throw ex
        Finally
        End Try

    End Function
End Class
End Namespace
