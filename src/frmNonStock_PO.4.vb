' Opens a file or program through the Windows shell in a maximized window, showing any launch
' error in a critical message box rather than raising it.
Option Strict Off
Option Explicit On

Imports CrystalDecisions
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Imports Organizer.BusinessLogic

Namespace Organizer
Partial Public Class frmNonStock_PO
    Inherits System.Windows.Forms.Form

#Region "Legacy... potentially discard"

    Private Sub wp_ProcessInfo(ByVal ProcessName As String)

        Try

            Dim myProc As New Process
            Dim myProcInfo As New ProcessStartInfo

            myProcInfo.FileName = ProcessName
            ' Shell execution lets ProcessName be a document opened by its associated application.
            myProcInfo.UseShellExecute = True
            myProcInfo.WindowStyle = ProcessWindowStyle.Maximized
            myProc.StartInfo = myProcInfo

            myProc.Start()
            ' Disposing releases only this Process object; the started program keeps running.
            myProc.Dispose()

            myProcInfo = Nothing

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")

        End Try

    End Sub

#End Region

End Class
End Namespace
