' Loads a backup folder path from the SystemSettingsChild row whose sspID is 5 and shows it in a
' property grid through a clsBakup object. Save writes the grid's value back to that row and to
' BasCommon.BackupPath. Verify tests that the folder is writable: it makes a BkTemp subfolder,
' writes a one-line file, reads it back and then removes the subfolder. The test result passes
' between methods through the wb_VerifyOK field, which is cleared before the write and set only by
' the read-back check. Each step catches its own errors and shows them in a message box.
Namespace Organizer
Public Class frmBackupControlPanel
    Implements IMaster
    ''' <summary>
    ''' Holds the path as loaded; Save and Verify read objCB.Backup_Path instead, so edits made in
    ''' the grid are what get saved and tested.
    ''' </summary>
    Dim ws_BkpPath As String
    Dim objCB As New clsBakup
    ''' <summary>
    ''' Set True only by wp_VerifyNotepadContent on a match, and set False before each test and on
    ''' any write error.
    ''' </summary>
    Dim wb_VerifyOK As Boolean
    Private Function wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid

    End Function

    Private Sub wp_Add() Implements IMaster.wp_Add
    End Sub

    Private Sub wp_Clear() Implements IMaster.wp_Clear

    End Sub

    Private Sub wp_Delete() Implements IMaster.wp_Delete
    End Sub

    Private Sub wp_Edit() Implements IMaster.wp_Edit
        Try
            Dim ls_BkpPath As String = objCB.Backup_Path

            Dim ls_sql As String

            ' Single quotes are doubled so the path stays one SQL string literal, so D:\It's Bkp
            ' is sent as D:\It''s Bkp.
            ls_sql = "UPDATE SystemSettingsChild " & _
                        "SET sscText1 = '" & Replace(ls_BkpPath, "'", "''") & "'" & _
                        " WHERE sspID = " & 5

            clsDataStore.Access.UpdateStatement(ls_sql)
            ' The shared path and the success message are reached only if the UPDATE did not
            ' throw.
            BasCommon.BackupPath = ls_BkpPath
            MsgBox("Backup Path saved!", MsgBoxStyle.Information, "ORGANiZER")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub wp_Fill() Implements IMaster.wp_Fill
        Try
            Dim ls_sql As String

            ls_sql = "SELECT sscText1 FROM SystemSettingsChild" & _
                    " WHERE sspID = " & 5

            ' A DBNull result becomes an empty string; the query runs once for the null test and
            ' again for the value.
            ws_BkpPath = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_sql)), "", clsDataStore.Access.GetSingleValue(ls_sql))
            objCB.Backup_Path = ws_BkpPath
            ' Binding objCB to the grid lets the user edit Backup_Path in place, which wp_Edit
            ' later reads.
            Me.pgBkpSettings.SelectedObject = objCB
            gs_Dialog = "Backup"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub wp_Retrieve() Implements IMaster.wp_Retrieve

    End Sub
    Private Sub frmBackupControlPanel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The grid is filled before it is shown.
            wp_Fill()
            pgBkpSettings.Visible = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            wp_Edit()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub tsbVerify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbVerify.Click
        Try

            Dim f_Result As Boolean
            Dim s_Msg As String

            ' A folder that does not exist is reported Not OK without creating anything in it.
            If System.IO.Directory.Exists(objCB.Backup_Path) = True Then
                wp_CreateDirectory(objCB.Backup_Path)
                ' Reset here so that a success from an earlier click cannot carry over into this
                ' result.
                wb_VerifyOK = False
                wp_MkNotePadFile()
                ' Removing BkTemp recursively also clears the test file when writing or reading
                ' failed before its own delete.
                wp_DeleteDirectory(objCB.Backup_Path)
                ' This is True only when the test file was written and its content matched;
                ' wp_MkNotePadFile and wp_VerifyNotepadContent show their own errors.
                f_Result = wb_VerifyOK
                s_Msg = IIf(f_Result, " Backup Path ...  OK ", " Backup Path ...   Not OK") & vbCrLf
            Else
                f_Result = False
                s_Msg = " Backup Path ...   Not OK" & vbCrLf
            End If

            If f_Result = True Then
                MsgBox(s_Msg, MsgBoxStyle.Information, "ORGANiZER")
            Else
                MsgBox(s_Msg, MsgBoxStyle.Critical, "ORGANiZER")
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub wp_MkNotePadFile()
        Dim t As System.IO.StreamWriter
        Try
            Dim backPath As String = objCB.Backup_Path

            ' For a path of D:\Bkp this gives D:\Bkp\BkTemp\EQMS.txt, inside the folder
            ' wp_CreateDirectory made.
            Dim strTextPathName As String = backPath & "\BkTemp\" & "EQMS.txt"

            If strTextPathName = "" Then
                Exit Sub
            Else
                t = New IO.StreamWriter(strTextPathName, True)
                t.WriteLine("EQMS Backup")
                ' The writer is closed before the read-back so the file can be opened again for
                ' reading.
                t.Close()
                wp_VerifyNotepadContent()
                ' Deletion happens only after verification; if it throws, the catch sets the
                ' result back to False.
                IO.File.Delete(strTextPathName)
            End If

        Catch ex As Exception
            wb_VerifyOK = False
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub


    ''' <summary>
    ''' Makes the BkTemp folder under the backup path in which Verify writes its test file.
    ''' </summary>
    Private Sub wp_CreateDirectory(ByVal Path As String)
        Try
            System.IO.Directory.CreateDirectory(Path & "\BkTemp")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Removes the BkTemp folder that wp_CreateDirectory made, with what is left in it.
    ''' </summary>
    Private Sub wp_DeleteDirectory(ByVal Path As String)
        Try
            If System.IO.Directory.Exists(Path & "\BkTemp") Then
                System.IO.Directory.Delete(Path & "\BkTemp", True)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub wp_VerifyNotepadContent()
        Dim myFile As IO.StreamReader
        Dim myUserString As String = ""
        Try
            Dim ls_path As String
            ls_path = objCB.Backup_Path & "\BkTemp\" & "EQMS.txt"
            myFile = System.IO.File.OpenText(ls_path)

            Dim ls_CheckText As String
            ls_CheckText = myFile.ReadLine()

            ' Only the first line is compared, and it must match exactly; an empty file yields
            ' Nothing and fails.
            If ls_CheckText <> "EQMS Backup" Then
                myFile.Dispose()
                MsgBox("File not found", MsgBoxStyle.Critical, "ORGANiZER")
                Exit Sub
            Else
                wb_VerifyOK = True
                myFile.Dispose()
                Exit Sub
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            myFile = Nothing
        End Try

    End Sub

End Class
End Namespace
