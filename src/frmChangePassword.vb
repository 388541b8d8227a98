Namespace Organizer
''' <summary>
''' Form that lets the logged-in employee, identified by log_usrID, replace the password stored in
''' the Employee table. Save runs wf_Isvalid, and only if that returns True does it call wp_Edit and
''' then wp_Clear; the IMaster add, delete, fill and retrieve members do nothing here.
''' </summary>
Public Class frmChangePassword
    Implements IMaster

#Region "User defined function"

    ''' <summary>
    ''' Checks old, new and confirm fields in that order without stopping at the first failure, so
    ''' every bad field gets its own error marker; _return becomes False on any failed check, and
    ''' focus ends on the last failing field checked.
    ''' </summary>
    Private Function wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid
        Dim _return As Boolean
        Dim stSQL, stOldPassword As String
        Dim dtOldPassword As New DataTable
        stOldPassword = ""
        Try
            _return = True
            If Trim(txtOldPassword.Text) = "" Then
                _return = False
                epChangePassword.SetError(txtOldPassword, "Please enter Old Password")
                txtOldPassword.Focus()
            Else
                epChangePassword.SetError(txtOldPassword, "")
                If Trim(txtOldPassword.Text) <> "" Then
                    ' Loads the stored password for the current user; if no row comes back or the
                    ' column is null, stOldPassword stays "", so any non-blank entry fails to
                    ' match.
                    stSQL = " SELECT empPassword FROM Employee " & _
                        "WHERE empID = " & log_usrID
                    clsDataStore.Access.FillStatement(stSQL, dtOldPassword)
                    If dtOldPassword.Rows.Count > 0 Then
                        If dtOldPassword.Rows(0).IsNull("empPassword") Then
                            stOldPassword = ""
                        Else
                            stOldPassword = dtOldPassword.Rows(0).Item("empPassword")
                        End If
                    End If
                    ' The trimmed entry must equal the stored value exactly; a match leaves
                    ' _return unchanged, and any difference marks the field.
                    If Trim(txtOldPassword.Text) = stOldPassword Then
                    Else
                        _return = False
                        epChangePassword.SetError(txtOldPassword, "Old password did not match !")
                        txtOldPassword.Focus()
                    End If
                End If
            End If
            If Trim(txtNewPassword.Text) = "" Then
                _return = False
                epChangePassword.SetError(txtNewPassword, "Please enter New Password")
                txtNewPassword.Focus()
            Else
                epChangePassword.SetError(txtNewPassword, "")
            End If
            ' The mismatch test runs only when the confirm field is non-blank, so a blank confirm
            ' gets the "Please enter" message from the next check instead of a mismatch error.
            If Trim(txtConfirmNewPassword.Text) = "" Then
            Else
                If Trim(txtNewPassword.Text) <> Trim(txtConfirmNewPassword.Text) Then
                    _return = False
                    epChangePassword.SetError(txtConfirmNewPassword, "New Password and Confirmed New Password did not match")
                    txtConfirmNewPassword.Focus()
                Else
                    epChangePassword.SetError(txtConfirmNewPassword, "")
                End If
            End If
            If Trim(txtConfirmNewPassword.Text) = "" Then
                _return = False
                epChangePassword.SetError(txtConfirmNewPassword, "Please enter Confirm New Password")
                txtConfirmNewPassword.Focus()
            Else

            End If

            ' Exit Try skips the reset to True below; the Finally block still runs before the
            ' return.
            If _return = False Then
                _return = False
                Exit Try
            End If

            _return = True
        Catch ex As Exception
            ' Any exception, such as a failed database read, counts as invalid, so Save neither
            ' updates nor clears.
            _return = False
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            stSQL = Nothing
            stOldPassword = Nothing
            dtOldPassword = Nothing
        End Try
        Return _return
    End Function


    Private Sub wp_Add() Implements IMaster.wp_Add


    End Sub


    Private Sub wp_Clear() Implements IMaster.wp_Clear


        Try
            txtConfirmNewPassword.Clear()
            txtNewPassword.Clear()
            txtOldPassword.Clear()
            txtOldPassword.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    Private Sub wp_Delete() Implements IMaster.wp_Delete


    End Sub

    Private Sub wp_Edit() Implements IMaster.wp_Edit


        Dim stSQL, stNewPassword As String

        Try
            ' The new value comes from the confirm field, which validation has already required to
            ' equal the trimmed new password.
            If Trim(txtConfirmNewPassword.Text) = "" Then
                stNewPassword = ""
            Else
                ' Single quotes are doubled so the value fits inside the SQL string literal, e.g.
                ' O'Neil becomes O''Neil.
                stNewPassword = Trim(txtConfirmNewPassword.Text.Replace("'", "''"))
            End If
            stSQL = " UPDATE Employee " & _
                    "SET empPassword = '" & stNewPassword & "' " & _
                    "WHERE empID = " & log_usrID
            clsDataStore.Access.UpdateStatement(stSQL)


            ' Shown only when UpdateStatement returns without throwing; otherwise the Catch shows
            ' the error text.
            MsgBox("Password Changed !", MsgBoxStyle.Information, "ORGANiZER")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            stSQL = Nothing
            stNewPassword = Nothing
        End Try

    End Sub

    Private Sub wp_Fill() Implements IMaster.wp_Fill


    End Sub

    Private Sub wp_Retrieve() Implements IMaster.wp_Retrieve


    End Sub

#End Region

#Region "Form Contents"

    Private Sub frmChangePassword_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Try
            lblUserName.Text = "User Name : " & log_usrName
            ' When bg_Laptop is True, the first toolstrip item is disabled for the life of the
            ' form.
            If bg_Laptop = True Then
                tsChangePassword.Items.Item(0).Enabled = False
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub tsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSave.Click

        Try
            If wf_Isvalid() = True Then
                ' wp_Edit catches its own errors, so wp_Clear still runs and empties the fields
                ' even if the update failed.
                wp_Edit()
                ' Clearing also puts focus back on the old-password box, ready for another change.
                wp_Clear()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try


    End Sub

    Private Sub tsbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub frmUser_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        Try

            ' Drops the shared objfrmChangePassword reference to this form when it closes.
            objfrmChangePassword = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub


#End Region

End Class
End Namespace
