Namespace Organizer
''' <summary>
''' Reads and writes INI files ([Section] and Key=Value lines), as the settings and licence files
''' of the program are kept.
''' </summary>
Module INIReadWrite

    ''' <summary>
    ''' Returns DefaultValue when the file, the section or the key is missing; the value is
    ''' everything after the first '=', trimmed, so "Key = x=y" gives "x=y".
    ''' </summary>
    Public Function INIRead(ByVal INIPath As String, ByVal SectionName As String, ByVal KeyName As String, ByVal DefaultValue As String) As String
        Dim lo_Lines As List(Of String) = wf_ReadLines(INIPath)
        Dim ll_Line As Integer = wf_FindKey(lo_Lines, SectionName, KeyName)
        If ll_Line < 0 Then Return DefaultValue
        Dim ls_Line As String = lo_Lines(ll_Line)
        Return ls_Line.Substring(ls_Line.IndexOf("="c) + 1).Trim()
    End Function

    ''' <summary>
    ''' A key that exists has its whole line replaced by KeyName=TheValue, so its old spacing and
    ''' key casing are lost; a new key goes straight under its section header, or the section and
    ''' key are both added at the end of the file.
    ''' </summary>
    Public Sub INIWrite(ByVal INIPath As String, ByVal SectionName As String, ByVal KeyName As String, ByVal TheValue As String)
        Dim lo_Lines As List(Of String) = wf_ReadLines(INIPath)
        Dim ll_Line As Integer = wf_FindKey(lo_Lines, SectionName, KeyName)
        If ll_Line >= 0 Then
            lo_Lines(ll_Line) = KeyName & "=" & TheValue
        Else
            Dim ll_Section As Integer = lo_Lines.FindIndex(Function(l) String.Equals(l.Trim(), "[" & SectionName & "]", StringComparison.OrdinalIgnoreCase))
            If ll_Section < 0 Then
                lo_Lines.Add("[" & SectionName & "]")
                lo_Lines.Add(KeyName & "=" & TheValue)
            Else
                lo_Lines.Insert(ll_Section + 1, KeyName & "=" & TheValue)
            End If
        End If
        ' The whole file is rewritten; a file that did not exist is created, since wf_ReadLines
        ' gave an empty list for it.
        System.IO.File.WriteAllLines(INIPath.Trim(), lo_Lines.ToArray())
    End Sub

    ''' <summary>
    ''' Removes only the first matching key line, and leaves the file unwritten when nothing
    ''' matches.
    ''' </summary>
    Public Sub INIDelete(ByVal INIPath As String, ByVal SectionName As String, ByVal KeyName As String)
        Dim lo_Lines As List(Of String) = wf_ReadLines(INIPath)
        Dim ll_Line As Integer = wf_FindKey(lo_Lines, SectionName, KeyName)
        If ll_Line >= 0 Then
            lo_Lines.RemoveAt(ll_Line)
            System.IO.File.WriteAllLines(INIPath.Trim(), lo_Lines.ToArray())
        End If
    End Sub

    Private Function wf_ReadLines(ByVal INIPath As String) As List(Of String)
        ' A missing file reads as no lines, so INIRead falls back to its default.
        If Not System.IO.File.Exists(INIPath.Trim()) Then Return New List(Of String)
        Return New List(Of String)(System.IO.File.ReadAllLines(INIPath.Trim()))
    End Function

    ''' <summary>
    ''' The line of KeyName inside [SectionName] (names compared without case), or -1.
    ''' </summary>
    Private Function wf_FindKey(ByVal Lines As List(Of String), ByVal SectionName As String, ByVal KeyName As String) As Integer
        ' Lines before the first header belong to no section and are never matched.
        Dim lb_InSection As Boolean = False
        For i As Integer = 0 To Lines.Count - 1
            Dim ls_Line As String = Lines(i).Trim()
            If ls_Line.StartsWith("[") Then
                ' Each header line turns the section on or off, so a section that appears a second
                ' time later in the file is searched again.
                lb_InSection = String.Equals(ls_Line, "[" & SectionName & "]", StringComparison.OrdinalIgnoreCase)
            ElseIf lb_InSection AndAlso ls_Line.Contains("=") Then
                ' The first match wins; lines without '=', such as blank lines, are skipped.
                If String.Equals(ls_Line.Substring(0, ls_Line.IndexOf("="c)).Trim(), KeyName, StringComparison.OrdinalIgnoreCase) Then Return i
            End If
        Next
        Return -1
    End Function
End Module
End Namespace
