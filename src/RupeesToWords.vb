Namespace Organizer
''' <summary>
''' The amount of a document in words, as the prints show it (the @NumberToWords formula of
''' frmReportLB_PO), in the Indian way of counting: crore, lakh, thousand, hundred.
''' </summary>
Public Module RupeesToWords

    Private ReadOnly ws_Ones() As String = {"", "One", "Two", "Three", "Four", "Five", "Six", "Seven", "Eight", "Nine", "Ten", _
                                            "Eleven", "Twelve", "Thirteen", "Fourteen", "Fifteen", "Sixteen", "Seventeen", "Eighteen", "Nineteen"}
    Private ReadOnly ws_Tens() As String = {"", "", "Twenty", "Thirty", "Forty", "Fifty", "Sixty", "Seventy", "Eighty", "Ninety"}

    ''' <summary>
    ''' For example 125050.5 gives "Rupees One Lakh Twenty Five Thousand Fifty and Paise Fifty Only".
    ''' The amount is rounded to paise; a null or non-numeric amount counts as 0.
    ''' </summary>
    Public Function RupeesToWord(ByVal Amount As Object) As String
        Dim ld_Amount As Decimal
        Dim ll_Rupees, ll_Paise As Long
        Dim ls_Words As String

        If IsNumeric(Amount) Then ld_Amount = Math.Round(Math.Abs(CDec(Amount)), 2)
        ll_Rupees = CLng(Math.Floor(ld_Amount))
        ll_Paise = CLng((ld_Amount - ll_Rupees) * 100)

        ls_Words = "Rupees " & IIf(ll_Rupees = 0, "Zero", wf_Words(ll_Rupees))
        If ll_Paise > 0 Then
            ls_Words = ls_Words & " and Paise " & wf_Words(ll_Paise)
        End If
        Return ls_Words & " Only"
    End Function

    ''' <summary>
    ''' Words of a whole number above 0: crores (which may themselves run to lakhs), lakhs,
    ''' thousands, hundreds and the last two digits.
    ''' </summary>
    Private Function wf_Words(ByVal Number As Long) As String
        Dim ls_Words As New List(Of String)

        If Number >= 10000000 Then
            ls_Words.Add(wf_Words(Number \ 10000000) & " Crore")
            Number = Number Mod 10000000
        End If
        If Number >= 100000 Then
            ls_Words.Add(wf_Words(Number \ 100000) & " Lakh")
            Number = Number Mod 100000
        End If
        If Number >= 1000 Then
            ls_Words.Add(wf_Words(Number \ 1000) & " Thousand")
            Number = Number Mod 1000
        End If
        If Number >= 100 Then
            ls_Words.Add(ws_Ones(Number \ 100) & " Hundred")
            Number = Number Mod 100
        End If
        If Number >= 20 Then
            ls_Words.Add(Trim(ws_Tens(Number \ 10) & " " & ws_Ones(Number Mod 10)))
        ElseIf Number > 0 Then
            ls_Words.Add(ws_Ones(Number))
        End If
        Return String.Join(" ", ls_Words)
    End Function

End Module
End Namespace
