' A splash form that lets the user continue into the program or open web pages. The continue
' buttons count the Employee and Customer rows: if either table is empty, the setup wizard opens
' as a modal dialog, and otherwise the main form opens. Each picture or button that opens a page
' passes an address to wp_ProcessInfo. Closing this form ends the whole application, so the form
' is hidden rather than closed while other forms are in use.
Namespace Organizer
Public Class frmliteexpiredSplash
    Private Sub btncontinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncontinue.Click

        Try

            Dim lemployee, lcustomer As Long
            Dim str As String = "SELECT COUNT(empID) FROM Employee "
            ' The scalar COUNT result is converted to Long implicitly, and any query error falls
            ' through to the message box below.
            lemployee = clsDataStore.Access.GetSingleValue(str)
            str = "SELECT COUNT(cusID) FROM Customer "
            lcustomer = clsDataStore.Access.GetSingleValue(str)
            ' With 3 employees and 0 customers the wizard opens. Only when both counts are nonzero
            ' does the main form open.
            If lemployee = 0 Or lcustomer = 0 Then
                ' The splash is hidden first so it does not stay visible behind the modal wizard,
                ' which blocks until it is dismissed.
                Me.Hide()
                frmWizard.ShowDialog()
            Else
                ow_Main.Show()
                Me.Hide()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub btnexit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnexit.Click

        Me.Cursor = Cursors.WaitCursor
        ' Any launch error is caught inside wp_ProcessInfo, so the cursor is always restored
        ' afterwards.
        wp_ProcessInfo("http://www.galbetia.com/Organizer/Index.htm?Source=Organizer_Lite_Exe")

        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub wp_ProcessInfo(ByVal ProcessName As String)
        ' With UseShellExecute the shell opens a URL in the default handler instead of running it
        ' as an executable. Failures are reported in a message box and not thrown.
        Try
            Dim wp_MyProcess As New Process
            Dim wp_ProcessStartInfo As New ProcessStartInfo
            wp_ProcessStartInfo.FileName = ProcessName
            wp_ProcessStartInfo.UseShellExecute = True
            wp_ProcessStartInfo.WindowStyle = ProcessWindowStyle.Maximized
            wp_MyProcess.StartInfo = wp_ProcessStartInfo
            Process.Start(wp_ProcessStartInfo)
            wp_MyProcess.Dispose()
            wp_ProcessStartInfo = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub frmliteexpiredSplash_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Exits the application, because hiding this form elsewhere never raises FormClosing.
        Application.Exit()
    End Sub

    Private Sub piccontinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles piccontinue.Click
        ' Repeats the btncontinue logic, so a change to one handler must also be made in the
        ' other.
        Try
            Dim lemployee, lcustomer As Long
            Dim str As String = "SELECT COUNT(empID) FROM Employee "
            lemployee = clsDataStore.Access.GetSingleValue(str)
            str = "SELECT COUNT(cusID) FROM Customer "
            lcustomer = clsDataStore.Access.GetSingleValue(str)

            If lemployee = 0 Or lcustomer = 0 Then
                Me.Hide()
                frmWizard.ShowDialog()
            Else
                ow_Main.Show()
                Me.Hide()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub Picmore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Picmore.Click
        Me.Cursor = Cursors.WaitCursor
        wp_ProcessInfo("http://www.galbetia.com/Organizer/Index.htm?Source=Organizer_Lite")

        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub picExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picExit.Click
        Me.Cursor = Cursors.WaitCursor
        wp_ProcessInfo("http://www.galbetia.com/Organizer/Index.htm?Source=Organizer_Lite")

        Me.Cursor = Cursors.Arrow
        ' Unlike the other page links, this handler ends the application after opening the page.
        Application.Exit()
    End Sub

    Private Sub picOrganizer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picOrganizer.Click

        Me.Cursor = Cursors.WaitCursor
        wp_ProcessInfo("http://www.galbetia.com/Organizer/Index.htm?Source=Organizer_Lite")

        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub picspinso_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picspinso.Click
        wp_ProcessInfo("http://www.galbetia.com/index.htm?Source=Organizer_Lite")
    End Sub
End Class
End Namespace
