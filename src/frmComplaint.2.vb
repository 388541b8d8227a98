' Sets whether the complaint form's two add buttons are enabled, based on the current profile's
' view rights, and launches an external file or program through the shell. wp_CheckRightsView runs
' one rights query per button. wp_ProcessInfo starts the named process and reports any failure in
' a message box.
Imports System.Data.OleDb
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Office.Interop
Imports System.Math
Imports Infragistics.Win.UltraWinGrid
Imports CrystalDecisions.CrystalReports.Engine
Imports Infragistics.Win.UltraWinDock
Namespace Organizer
Partial Public Class frmComplaint
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region "CheckRights"
    Private Sub wp_CheckRightsView()
        Dim lb_Return As Boolean
        Dim ls_SQLstring As String
        Try
            ' The query reads prigCanView for module 3 and the logged-in profile (log_ProfileID).
            ' The single value it returns is converted to Boolean, so btnAddCompType is enabled
            ' only when that value comes out True. If the query or the conversion fails, control
            ' jumps to the Catch and the button keeps its previous state.
            ls_SQLstring = "SELECT prigCanView FROM ProfileRights WHERE modID =  " & 3 & " AND proID = " & log_ProfileID
            lb_Return = clsDataStore.Access.GetSingleValue(ls_SQLstring)
            If lb_Return = True Then
                Me.btnAddCompType.Enabled = True
            Else
                Me.btnAddCompType.Enabled = False
            End If
            ' The same check for module 5 controls btnAddCus. It runs only if the first check did
            ' not throw.
            ls_SQLstring = "SELECT prigCanView FROM ProfileRights WHERE modID =  " & 5 & " AND proID = " & log_ProfileID
            lb_Return = clsDataStore.Access.GetSingleValue(ls_SQLstring)
            If lb_Return = True Then
                Me.btnAddCus.Enabled = True
            Else
                Me.btnAddCus.Enabled = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ls_SQLstring = Nothing
            lb_Return = Nothing
        End Try
    End Sub
#End Region

    Private Sub wp_ProcessInfo(ByVal ProcessName As String)
        Try
            ' Errors such as a missing file come from Start and are shown in a message box, not
            ' rethrown to the caller.
            Dim MyProcess As New Process()
            ' This code starts the process based on ProcessName
            Dim MyProcessInfo As New ProcessStartInfo()

            ' The lines below specify all the information needed to start a process:
            MyProcessInfo.FileName = ProcessName
            ' With shell execution, ProcessName can be a document path that opens in its
            ' associated program, not only an executable.
            MyProcessInfo.UseShellExecute = True
            MyProcessInfo.WindowStyle = ProcessWindowStyle.Maximized

            MyProcess.StartInfo = MyProcessInfo

            ' Start the Process.
            MyProcess.Start()

            ' The Dispose method performs any required cleanup when the process terminates.
            MyProcess.Dispose()
            MyProcessInfo = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

 End Class
End Namespace
