' Splash screen that routes the user once they agree, and opens web pages from its pictures.
' Agreeing counts employee and customer records: if either table is empty, the setup wizard opens;
' otherwise the main window does. Closing this form ends the whole application, so each forward
' path hides it instead of closing it. Every web link goes through the shared shell-launch helper
' at the bottom.
Namespace Organizer
Public Class frmlitesplash

    ''' <summary>
    ''' Example: 3 employees and 0 customers gives CusCnt = 0, so the wizard opens instead of the
    ''' main window.
    ''' </summary>
    Private Sub Btniagree_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btniagree.Click

        Try
            Dim Count As Long
            Dim CusCnt As Long
            Dim QueryString As String

            QueryString = "SELECT COUNT(empID) FROM Employee "
            ' The scalar result is converted to Long here.
            Count = clsDataStore.Access.GetSingleValue(QueryString)

            QueryString = "SELECT COUNT(cusID) FROM Customer "
            CusCnt = clsDataStore.Access.GetSingleValue(QueryString)

            ' Either count being zero counts as first use and sends the user to the wizard.
            If Count = 0 Or CusCnt = 0 Then
                Me.Hide()
                ' ShowDialog blocks until the wizard closes, and the splash stays hidden
                ' afterwards.
                frmWizard.ShowDialog()
            Else
                Me.Hide()
                ow_Main.Show()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")

        End Try
    End Sub

    Private Sub frmlitesplash_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' Any close, including the user's, exits the application, so the handlers below use Hide.
        Application.Exit()
    End Sub

    ''' <summary>
    ''' Same routing as Btniagree_Click, so any change must be made in both.
    ''' </summary>
    Private Sub piciagree_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles piciagree.Click

        Try
            Dim Count As Long
            Dim CusCnt As Long
            Dim QueryString As String

            QueryString = "SELECT COUNT(empID) FROM Employee "
            Count = clsDataStore.Access.GetSingleValue(QueryString)

            QueryString = "SELECT COUNT(cusID) FROM Customer "
            CusCnt = clsDataStore.Access.GetSingleValue(QueryString)

            If Count = 0 Or CusCnt = 0 Then
                Me.Hide()
                frmWizard.ShowDialog()
            Else
                Me.Hide()
                ow_Main.Show()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")

        End Try
    End Sub

    Private Sub picspinso_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picspinso.Click
        wp_ProcessInfo("http://www.crmvendor.example/index.htm?Source=Organizer_Lite")
    End Sub

    Private Sub picOrganizer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picOrganizer.Click
        ' The wait cursor covers the time the shell takes to launch the page.
        Me.Cursor = Cursors.WaitCursor
        wp_ProcessInfo("http://www.crmvendor.example/Organizer/Index.htm?Source=Organizer_Lite")
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub picExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picExit.Click
        Me.Cursor = Cursors.WaitCursor
        wp_ProcessInfo("http://www.crmvendor.example/Organizer/Index.htm?Source=Organizer_Lite")
        Me.Cursor = Cursors.Arrow
        Application.Exit()
    End Sub

    ''' <summary>
    ''' UseShellExecute lets the shell open the URL with the default handler. Errors are shown here
    ''' and never reach the caller.
    ''' </summary>
    Private Sub wp_ProcessInfo(ByVal ProcessName As String)
        Try
            Dim info As Process = New System.Diagnostics.Process()
            Dim psi As New ProcessStartInfo
            psi.FileName = ProcessName
            psi.UseShellExecute = True
            psi.WindowStyle = ProcessWindowStyle.Maximized
            info.StartInfo = psi
            info.Start()
            ' Dispose frees only this Process object; the launched program keeps running.
            info.Dispose()
            psi = Nothing


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")

        End Try

    End Sub

    Private Sub btnvideo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnvideo.Click
        Try
            wp_ProcessInfo("http://www.infovendor.example\Organizer_Lite\Index.htm#video")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub
End Class
End Namespace
