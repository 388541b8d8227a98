Imports System.IO
Namespace Organizer
''' <summary>
''' Copies a folder with its files and subfolders, as frmAdmin copies each company folder to the
''' offline folder and clsBakup copies the company folder to and from the backup path.
''' </summary>
Public Class clsCopyDirectory

    ''' <summary>
    ''' Copies every file and subfolder of Source into Destination, which is made when missing.
    ''' Files already in Destination are overwritten.
    ''' </summary>
    Public Shared Sub copyDirectory(ByVal Source As String, ByVal Destination As String)
        If Not Directory.Exists(Destination) Then
            Directory.CreateDirectory(Destination)
        End If
        For Each ls_File As String In Directory.GetFiles(Source)
            File.Copy(ls_File, Destination & "\" & Path.GetFileName(ls_File), True)
        Next
        For Each ls_Folder As String In Directory.GetDirectories(Source)
            copyDirectory(ls_Folder, Destination & "\" & Path.GetFileName(ls_Folder))
        Next
    End Sub
End Class
End Namespace
