' Stand-in for Microsoft.Office.Interop.Outlook (Outlook driven through COM). Outlook is a host
' program that can't be had here: a mail item's Display() writes the draft (to, subject, body) to
' a text file in the temp folder instead of opening it in Outlook. Nothing is sent.
Namespace Microsoft.Office.Interop.Outlook

    Public Enum OlItemType
        olMailItem = 0
    End Enum

    Public Class Application
        Public Function CreateItem(ByVal itemType As OlItemType) As Object
            Return New MailItem
        End Function
    End Class

    Public Class ApplicationClass
        Inherits Application
    End Class

    Public Class MailItem
        Public Property [To] As String = ""
        Public Property Subject As String = ""
        Public Property Body As String = ""

        Public Sub Display(Optional ByVal modal As Object = Nothing)
            Dim ls_File As String = Path.Combine(Path.GetTempPath(), "Outlook-" & DateTime.Now.ToString("yyyyMMdd-HHmmss-fff") & ".txt")
            File.WriteAllText(ls_File, "To: " & [To] & vbCrLf & "Subject: " & Subject & vbCrLf & vbCrLf & Body & vbCrLf, System.Text.Encoding.UTF8)
        End Sub
    End Class

End Namespace
