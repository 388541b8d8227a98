Namespace Organizer
''' <summary>
''' Asks for the login name and password; ModLogin.wf_Login checks them and enables the menus of
''' the user's profile.
''' </summary>
Public Class frmLogin

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' The ID is reset before the check. If wf_Login fails and leaves it at 0, the
            ' invalid-login message is shown. A failure that sets a non-zero ID gets no message
            ' here.
            log_usrID = 0
            If wf_Login(txtLogin.Text, txtPassword.Text) Then
                ' The session ID is the login time formatted as yyyyMMddHHmmssfff, 17 digits to
                ' the millisecond. wp_updatesessionID stores it.
                gs_SessionID = Now.ToString("yyyyMMddHHmmssfff")
                wp_updatesessionID()
                wp_GetDepDetails(comm_lw_depID)
                ' Appending "" turns a null year name into an empty string.
                comm_sw_YearName = clsDataStore.Access.GetSingleValue("SELECT yearName FROM FinYear WHERE yearID = ?", comm_lw_YearID) & ""
                comm_sw_Login = log_usrName
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
            ElseIf log_usrID = 0 Then
                MsgBox("Invalid login name or password.", MsgBoxStyle.Critical, "ORGANiZER")
                txtPassword.Clear()
                txtPassword.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
End Class
End Namespace
