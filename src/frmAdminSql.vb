' Edits the SQL Server connection settings kept in the INI file at sl_INIPath. On load,
' wp_ReadINISettings fills the server, database, company, user and password boxes from that file.
' Verify builds a connection from the values currently typed and reports whether it opens. Save
' checks the four required boxes with wf_Isvalid, writes them to the "SqlServer" section with the
' password encrypted first, and then ends the application. Import copies a chosen INI over
' sl_INIPath and reloads the boxes; Export copies the current INI into a chosen folder.
Imports System.Data.SqlClient
Imports System.IO

Namespace Organizer
Public Class frmAdminSql
    Implements IMaster

#Region "DML Functions"

    '******************************************************************************
    '*Name           :   wf_IsValid
    '*Params         :   N/A 
    '*Returns        :   N/A
    '*Purpose        :   To verify whether all the values have been filled in or Not
    '*Created        :   Mon Jul 24 10:31:07 IST 2006
    '*****************************************************************************
    Private Function wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid
        ' Every box is checked, not just up to the first empty one, so all missing fields get
        ' their ErrorProvider mark at once. A filled box has its mark cleared by setting empty
        ' error text. Trim makes whitespace-only input count as empty; for example, a blank server
        ' and a password of spaces flag both boxes and return False.
        Try
            wf_Isvalid = True
            If Trim(txtdbname.Text) = "" Then
                epadminsql.SetError(txtdbname, "Please enter Database Name")
                wf_Isvalid = False
            Else
                epadminsql.SetError(txtdbname, "")
            End If
            If Trim(txtServer.Text) = "" Then
                epadminsql.SetError(txtServer, "Please enter Server Name")
                wf_Isvalid = False
            Else
                epadminsql.SetError(txtServer, "")
            End If
            If Trim(txtuserid.Text) = "" Then
                epadminsql.SetError(txtuserid, "Please enter User ID")
                wf_Isvalid = False
            Else
                epadminsql.SetError(txtuserid, "")
            End If
            If Trim(txtpwd.Text) = "" Then
                epadminsql.SetError(txtpwd, "Please enter Password")
                wf_Isvalid = False
            Else
                epadminsql.SetError(txtpwd, "")
            End If

            ' Any failed check leaves the Try with False; otherwise the result is True. If an
            ' exception is caught, the message is shown and the function returns whatever value
            ' was last assigned.
            If wf_Isvalid = False Then
                wf_Isvalid = False
                Exit Try
            End If
            wf_Isvalid = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Function

    Private Sub wp_Fill() Implements IMaster.wp_Fill

    End Sub

    '<EhHeader>
    '************************************************************************************
    '* Name       : wp_Clear
    '* Parameters : N/A
    '* Purpose    : Call the functions when clear button is clicked.
    '* Returns    : N/A
    '* Date       : Wednesday, April 25, 2007
    '************************************************************************************
    '</EhHeader>
    Private Sub wp_Clear() Implements IMaster.wp_Clear

    End Sub

    '<EhHeader>
    '************************************************************************************
    '* Name       : wp_Add
    '* Parameters : N/A
    '* Purpose    : calls the function when Add button is clicked.
    '* Returns    : N/A
    '* Date       : Wednesday, April 25, 2007
    '************************************************************************************
    '</EhHeader>
    Private Sub wp_Add() Implements IMaster.wp_Add

    End Sub

    '<EhHeader>
    '************************************************************************************
    '* Name       : wp_Edit
    '* Parameters : N/A
    '* Purpose    : calls the function when edit button is clicked.
    '* Returns    : N/A
    '* Date       : Wednesday, April 25, 2007
    '************************************************************************************
    '</EhHeader>
    Private Sub wp_Edit() Implements IMaster.wp_Edit

    End Sub

    '<EhHeader>
    '************************************************************************************
    '* Name       : wp_Delete
    '* Parameters : N/A
    '* Purpose    : calls the function when delete button is clicked.
    '* Returns    : N/A
    '* Date       : Wednesday, April 25, 2007
    '************************************************************************************
    '</EhHeader>
    Private Sub wp_Delete() Implements IMaster.wp_Delete

    End Sub

    '<EhHeader>
    '************************************************************************************
    '* Name       : wp_Retrieve
    '* Parameters : N/A
    '* Purpose    : Call the functions when Retrieve button is clicked.
    '* Returns    : N/A
    '* Date       : Wednesday, April 25, 2007
    '************************************************************************************
    '</EhHeader>
    Private Sub wp_Retrieve() Implements IMaster.wp_Retrieve

    End Sub

#End Region

    Private Sub frmAdminSql_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Icon = My.Resources.GalbetiaLogo
            ' When lg_Edition is 5, the offline menu button and the export status item are hidden
            ' before the settings are loaded.
            Select Case lg_Edition
                    Case 5
                        tsmistoffline.Visible = False
                        tsssexport.Visible = False
            End Select
            ' Reading the INI File
            Call wp_ReadINISettings()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub


    ''' <summary>
    ''' Tests the unsaved values in the text boxes, not the INI file. The wait cursor is reset after
    ''' the Try block, so it returns to the arrow whether or not an exception was caught.
    ''' </summary>
    Private Sub btnVerify_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVerify.Click
        Me.Cursor = Cursors.WaitCursor
        Dim intretval As Boolean
        Dim strmsgto, strmsgfrom As String
        strmsgto = ""
        strmsgfrom = ""
        Try
            ' wf_CheckConnectivity sets strmsgto through ByRef to either "Connection Succeeded" or
            ' the exception message, and the status line is appended to it. A failed login
            ' therefore shows the error text, then "Database Connection ... Not OK", in a critical
            ' box.
            If wf_CheckConnectivity(strmsgto) = True Then
                intretval = True
                strmsgto = strmsgto & " Database Connection ...  OK " & vbCrLf
            Else
                intretval = False
                strmsgto = strmsgto & " Database Connection ...   Not OK" & vbCrLf
            End If
            If intretval = True Then
                MsgBox(strmsgto & vbNewLine & strmsgfrom, MsgBoxStyle.Information, "ORGANiZER")
            Else
                MsgBox(strmsgto & vbNewLine & strmsgfrom, MsgBoxStyle.Critical, "ORGANiZER")
            End If
        Catch excep As Exception
            MsgBox(excep.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            ' Nothing is written unless all four required boxes are filled; the company box is not
            ' checked or saved here.
            If wf_Isvalid() = False Then Exit Sub
            INIWrite(sl_INIPath, "SqlServer", "Server", txtServer.Text)
            INIWrite(sl_INIPath, "SqlServer", "DatabaseName", txtdbname.Text)
            INIWrite(sl_INIPath, "SqlServer", "UserID", txtuserid.Text)
            ' Only the password goes through ClsEncryptDecrypt.Encrypt before being written. The
            ' other three values are stored exactly as typed, without trimming.
            INIWrite(sl_INIPath, "SqlServer", "Password", ClsEncryptDecrypt.Encrypt(txtpwd.Text))
            MsgBox("Record Saved !" & vbCrLf & "You need to restart your application before new settings will take effect.", MsgBoxStyle.Information, "ORGANiZER")
            '*****************************************************
            '* Purpose    : When Setting is OK application should
            '* close.This will make user to administrator rights
            '* inorder to run schema file(This settings is only
            '*for Bulk Encoder Mdb file for ORGANiZER)
            '* Date       : 2014/sep/25, Thur, 17:25
            Application.Exit()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub btnImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImport.Click
        Try
            Dim dlg As New OpenFileDialog
            dlg.Filter = "Galbetia INIFile (*.ini)|*.ini"
            dlg.CheckFileExists = True
            dlg.ShowDialog()
            ' A cancelled dialog leaves FileName empty, so nothing is copied. Otherwise the chosen
            ' file overwrites sl_INIPath, and the boxes are reloaded from it.
            If dlg.FileName <> "" Then
                FileCopy(dlg.FileName, sl_INIPath)
                Call wp_ReadINISettings()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim dlg As New FolderBrowserDialog
            dlg.ShowDialog()
            ' A cancelled folder dialog leaves SelectedPath empty and nothing is copied. The copy
            ' keeps the INI's own file name, so for a folder D:\Backup and an INI named app.ini
            ' the target is D:\Backup\app.ini. The cursor is reset on both the normal path and the
            ' Catch path.
            If dlg.SelectedPath <> "" Then
                FileCopy(sl_INIPath, dlg.SelectedPath & "\" & Path.GetFileName(sl_INIPath))
                MsgBox("File Exported Successfully at " & vbNewLine & dlg.SelectedPath & "\" & Path.GetFileName(sl_INIPath), MsgBoxStyle.Information)
            End If
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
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


    ''' <summary>
    ''' SqlConnectionStringBuilder quotes values that contain separators, such as a password with a
    ''' semicolon. PersistSecurityInfo = False keeps the password out of ConnectionString once the
    ''' connection is open. The result is CBool(connection.State): Open (1) gives True. Finally
    ''' closes and disposes the connection on both success and failure.
    ''' </summary>
    Private Function wf_CheckConnectivity(Optional ByRef statusmsg As String = "") As Boolean
        Dim connection As New SqlConnection
        wf_CheckConnectivity = False
        Try
            Dim csb As New SqlConnectionStringBuilder
            csb.PersistSecurityInfo = False
            csb.UserID = txtuserid.Text
            csb.Password = txtpwd.Text
            csb.InitialCatalog = txtdbname.Text
            csb.DataSource = txtServer.Text
            connection.ConnectionString = csb.ConnectionString
            connection.Open()
            wf_CheckConnectivity = CBool(connection.State)
            statusmsg = "Connection Succeeded"
        Catch ex As Exception
            statusmsg = ex.Message
        Finally
            connection.Close()
            connection.Dispose()
            connection = Nothing
        End Try
    End Function


    ''' <summary>
    ''' Works the same as wf_CheckConnectivity, but takes the initial catalog from the company box
    ''' instead of the database box.
    ''' </summary>
    Private Function wf_CheckConnectivity_department(Optional ByRef statusmsg As String = "") As Boolean
        Dim connection As New SqlConnection
        wf_CheckConnectivity_department = False
        Try
            Dim csb As New SqlConnectionStringBuilder
            csb.PersistSecurityInfo = False
            csb.UserID = txtuserid.Text
            csb.Password = txtpwd.Text
            csb.InitialCatalog = txtcompanyname.Text
            csb.DataSource = txtServer.Text
            connection.ConnectionString = csb.ConnectionString
            connection.Open()
            wf_CheckConnectivity_department = CBool(connection.State)
            statusmsg = "Connection Succeeded"
        Catch ex As Exception
            statusmsg = ex.Message
        Finally
            connection.Close()
            connection.Dispose()
            connection = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Each wf_ReadINI_* call fills one box in this order. An exception stops the remaining reads,
    ''' so the later boxes keep their previous text.
    ''' </summary>
    Private Sub wp_ReadINISettings()
        Try
            txtServer.Text = wf_ReadINI_SQLServer()
            txtdbname.Text = wf_ReadINI_SQLDBName()
            txtcompanyname.Text = wf_ReadINI_SQLCompanyName()
            txtuserid.Text = wf_ReadINI_SQLUserID()
            txtpwd.Text = wf_ReadINI_SQLPassword()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Handles both the tssstoff click and the tsmistoffline button click. This form is closed
    ''' before frmAdmin is shown.
    ''' </summary>
    Private Sub tssstoff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tssstoff.Click, tsmistoffline.ButtonClick
        Try
            Me.Close()
            frmAdmin.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub
End Class
End Namespace
