Namespace Organizer
Public Class clsPKey
    ''' <summary>
    ''' Writes each character's code as three digits and rearranges the first 33 digits into dashed
    ''' groups of 5, 5, 5, 3, 5, 5 and 5. At least 11 characters are needed, and later characters
    ''' are dropped.
    ''' </summary>
    Public Function getPKey(ByVal hddNo As String)
        Dim lg_Index As Long
        Dim ls_Str1 As String = ""
        Dim ls_Temp As String = ""
        For lg_Index = 0 To hddNo.Length - 1
            ls_Temp = ""
            ls_Temp = Asc(hddNo.Substring(lg_Index, 1))
            Select Case ls_Temp.Length
                Case 1
                    ls_Temp = "00" & ls_Temp
                Case 2
                    ls_Temp = "0" & ls_Temp
                Case 3
            End Select
            ls_Str1 = ls_Str1 + ls_Temp

        Next
        Return ls_Str1.Substring(8, 5) + "-" + ls_Str1.Substring(28, 5) + "-" + ls_Str1.Substring(18, 5) + "-" + ls_Str1.Substring(0, 3) + "-" _
        + ls_Str1.Substring(23, 5) + "-" + ls_Str1.Substring(13, 5) + "-" + ls_Str1.Substring(3, 5)
    End Function

    ''' <summary>
    ''' Inverts getPKey: the groups at offsets 18, 34, 0, 28, 12, 22 and 6 restore the digit order.
    ''' Each three digits then become one character, so the first 11 characters come back.
    ''' </summary>
    Public Function GetHDDNo(ByVal PKey As String)
        Dim lg_Index As Long
        Dim ls_Key As String = PKey.Substring(18, 3) + PKey.Substring(34, 5) + PKey.Substring(0, 5) _
        + PKey.Substring(28, 5) + PKey.Substring(12, 5) + PKey.Substring(22, 5) + PKey.Substring(6, 5)
        Dim ls_str1 As String = ""
        For lg_Index = 0 To ls_Key.Length - 1 Step 3
            ls_str1 = ls_str1 + Chr(CInt(ls_Key.Substring(lg_Index, 3)))
        Next
        Return ls_str1
    End Function

End Class
End Namespace
