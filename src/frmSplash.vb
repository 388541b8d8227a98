' Splash form that opens the main form when the user agrees, opens web pages in the shell from
' several pictures and links, and lets the user drag the window by its client area. Every page
' launch goes through wp_ProcessInfo, which shows errors itself rather than passing them on.
' Dragging depends on OnMouseDown, OnMouseMove and OnMouseUp running in that order, sharing
' wp_MouseDown and wo_StartXY. The registration picture opens frmRegister only when
' wf_GetRightsRegistration returns True.
Imports System.ComponentModel
Imports System.Drawing

Namespace Organizer
Public Class frmSplash

    Private Sub btnIagree_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIagree.Click

    End Sub

    Private Sub frmSplash_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub frmSplash_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

    End Sub

    Private Sub picExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picExit.Click
        Try
            ' Application.Exit only asks open forms to close and then returns, so the next line
            ' still runs and opens the page while the application shuts down.
            Application.Exit()
            wp_ProcessInfo("http://www.galbetia.example/index.htm?Source=Organizer_" & Product_Edition & "_Exe")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub picIagree_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picIagree.Click
    End Sub
    Private Sub lblGalbetia_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        ' wp_ProcessInfo catches its own exceptions, so execution always reaches the line that
        ' restores the arrow cursor.
        Me.Cursor = Cursors.WaitCursor
        wp_ProcessInfo("http://www.galbetia.example/Organizer?Source=Organizer_Exe")
        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Setting UseShellExecute to True lets a URL be used as FileName, so the shell opens it in the
    ''' default handler. Failures are shown in a message box and not rethrown, so callers' Try
    ''' blocks never see them. Dispose releases only this Process object; the launched program keeps
    ''' running.
    ''' </summary>
    Private Sub wp_ProcessInfo(ByVal ProcessName As String)
        Try
            Dim ljo_proc As New Process
            Dim lsi_ProcessInfo As New ProcessStartInfo
            lsi_ProcessInfo.FileName = ProcessName
            lsi_ProcessInfo.UseShellExecute = True
            lsi_ProcessInfo.WindowStyle = ProcessWindowStyle.Maximized
            ljo_proc.StartInfo = lsi_ProcessInfo
            ljo_proc.Start()
            ljo_proc.Dispose()
            lsi_ProcessInfo = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub picREgister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picREgister.Click
        ' Without registration rights, a message box is shown and no form opens.
        If wf_GetRightsRegistration() = True Then
            frmRegister.Show()
        Else
            MsgBox("You have no authorization of Registration" & vbCrLf & _
                   "Please contact System Administrator " & vbCrLf & _
                   "For more details contact Northwind Traders", MsgBoxStyle.Critical, "ORGANiZER")
        End If
    End Sub
    
    Private Sub lblwarning_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblwarning.Click

    End Sub

    Private Sub llspinso_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llspinso.LinkClicked
        Me.Cursor = Cursors.WaitCursor
        wp_ProcessInfo("http://www.galbetia.example/Organizer?Source=Organizer_Exe")
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' True between a mouse press and release on the form; OnMouseMove moves the window only while
    ''' it is set.
    ''' </summary>
    Private wp_MouseDown As Boolean
    ''' <summary>
    ''' Last mouse position in screen coordinates, used as the base for the next move delta.
    ''' </summary>
    Private wo_StartXY As Point

    Protected Overrides Sub OnMouseDown(ByVal e As System.Windows.Forms.MouseEventArgs)
        MyBase.OnMouseDown(e)
        ' MousePosition is in screen coordinates, so the delta stays correct even though the form
        ' itself moves; e.X and e.Y are form-relative and would shift with it.
        wo_StartXY = MousePosition
        wp_MouseDown = True
    End Sub

    Protected Overrides Sub OnMouseMove(ByVal e As System.Windows.Forms.MouseEventArgs)
        MyBase.OnMouseMove(e)
        If wp_MouseDown Then
            ' Example: start at (100,100) and the mouse now at (105,98) moves the form by +5 and
            ' -2.
            Dim la_DiffX As Integer = MousePosition.X - wo_StartXY.X
            Dim la_DiffY As Integer = MousePosition.Y - wo_StartXY.Y

            Me.Left = Me.Left + la_DiffX
            Me.Top = Me.Top + la_DiffY

            ' Resetting the base makes each move apply only the step since the last event; without
            ' it the offsets would add up and the form would run ahead of the cursor.
            wo_StartXY = MousePosition
        End If
    End Sub

    Protected Overrides Sub OnMouseUp(ByVal e As System.Windows.Forms.MouseEventArgs)
        MyBase.OnMouseUp(e)
        wp_MouseDown = False
    End Sub

    Private Sub picspinso_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picspinso.Click
        Me.Cursor = Cursors.WaitCursor

        wp_ProcessInfo("http://www.galbetia.example/index.htm?Source=Organizer_" & Product_Edition & "_Exe")
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub Picorganizer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Picorganizer.Click
        wp_ProcessInfo("http://www.galbetia.example/organizer/index.htm?Source=Organizer_" & Product_Edition & "_Exe")
    End Sub

    Private Sub btnvideo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnvideo.Click
        Try
            wp_ProcessInfo("http://www.galbetia.example/Organizer/video/quick_tour_service.htm")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub btnIAgreeNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIAgreeNew.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' The main form is shown before this form closes. The cursor reset sits outside the
            ' Try, so it runs even after an error message.
            ow_Main.Show()
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
End Class
End Namespace
