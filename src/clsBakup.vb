Imports System.ComponentModel
Imports System.Drawing.Design
Imports System.IO
Namespace Organizer
''' <summary>
''' Backup and restore of the open company's folder (the database path of Organizer.ini, which
''' holds DB\AirCare.mdb) to and from Backup_Path\&lt;company ID&gt;. frmBackupControlPanel shows
''' Backup_Path in its property grid, whose "..." opens a folder dialog (gs_Dialog "Backup").
''' </summary>
Public Class clsBakup
    Private ws_BackupPath As String = ""

    <Editor(GetType(FilteredFileNameEditor), GetType(UITypeEditor))> _
    Public Property Backup_Path() As String
        Get
            Return ws_BackupPath
        End Get
        Set(ByVal value As String)
            ws_BackupPath = value
        End Set
    End Property

    ''' <summary>
    ''' Takes the backup path saved in the Control Panel (row of the Backup settings parent).
    ''' </summary>
    Public Sub wp_ReadBackupPath()
        Dim lo_Value As Object = clsDataStore.Access.GetSingleValue("SELECT sscText1 FROM SystemSettingsChild WHERE sspID = " & eSystemSettingsParent.Backup)
        If IsNothing(lo_Value) OrElse IsDBNull(lo_Value) Then
            ws_BackupPath = ""
        Else
            ws_BackupPath = CStr(lo_Value)
        End If
    End Sub

    ''' <summary>
    ''' The folder that holds the open company's backup.
    ''' </summary>
    Public Function wf_BackupFolder() As String
        Return ws_BackupPath & "\" & comm_lw_depID
    End Function

    ''' <summary>
    ''' Copies the company folder into the backup folder, over an earlier backup. False (with the
    ''' message shown) when the backup path is not set or not found.
    ''' </summary>
    Public Function wf_Backup() As Boolean
        If Trim(ws_BackupPath) = "" OrElse Directory.Exists(ws_BackupPath) = False Then
            MsgBox("Backup Path not found." & vbCrLf & "Please set the Backup Path in the Control Panel.", MsgBoxStyle.Critical, "ORGANiZER")
            Return False
        End If
        clsCopyDirectory.copyDirectory(wf_ReadINI_DBPath(), wf_BackupFolder())
        Return True
    End Function

    ''' <summary>
    ''' Copies the backup folder back over the company folder. False (with the message shown)
    ''' when there is no backup of the company's database.
    ''' </summary>
    Public Function wf_Restore() As Boolean
        If File.Exists(wf_BackupFolder() & "\DB\AirCare.mdb") = False Then
            MsgBox("No backup found at " & wf_BackupFolder(), MsgBoxStyle.Critical, "ORGANiZER")
            Return False
        End If
        clsCopyDirectory.copyDirectory(wf_BackupFolder(), wf_ReadINI_DBPath())
        Return True
    End Function
End Class
End Namespace
