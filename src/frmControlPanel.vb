' Lets the user switch the backup option on or off, open further settings forms, and import or
' export report template files for the billing, stock and service modules. Form load runs wp_Fill
' to copy the shared backup flag into the form, then uses that flag, the login edition and the
' license type to set captions and hide menu items and picture boxes. Each import or export menu
' handler stores a numeric report code in a form field and then calls one shared routine. The
' import path runs wp_OpenDialog, then wp_CopyFlieCToSDBOrder, then wp_SetRptName, and these share
' the chosen file's full path and bare name through form fields. The export path runs wp_Export,
' which maps the same codes to a report file and copies it into a folder the user picks.
Imports Microsoft.Win32
Imports System.IO


Namespace Organizer

''' <summary>
''' Control panel form that implements IMaster; the shared fields below carry state between menu
''' handlers and the routines they call, so a code field must be set before its routine runs.
''' </summary>
Public Class frmControlPanel
    Implements IMaster

    ''' <summary>
    ''' The flags below are plain Boolean fields, so they start as False; pbFTP and pbAttachment
    ''' stay hidden unless their flag is True when wp_Fill runs.
    ''' </summary>
    Private wb_FTPEnabled As Boolean
    Private wb_DMSEnabled As Boolean
    ''' <summary>
    ''' Set from the shared BackupEnable value in wp_Fill and read once in the Load handler to
    ''' choose the backup menu caption.
    ''' </summary>
    Private wb_BackupEnabled As Boolean
    Private wb_LinkEnabled As Boolean
    Private wb_SMSEnabled As Boolean

#Region "Function"

    Private Function wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid

    End Function

#End Region

#Region "Procedures"


    Private Sub wp_Add() Implements IMaster.wp_Add

    End Sub

    Private Sub wp_Clear() Implements IMaster.wp_Clear

    End Sub

    Private Sub wp_Delete() Implements IMaster.wp_Delete

    End Sub

    Private Sub wp_Edit() Implements IMaster.wp_Edit

    End Sub

    ''' <summary>
    ''' Copies the backup setting into the form and sets the FTP and attachment picture boxes from
    ''' their flags; the Load handler depends on it running first.
    ''' </summary>
    Private Sub wp_Fill() Implements IMaster.wp_Fill


        Try

            ' The Load handler reads this field right after wp_Fill returns, so it must be
            ' assigned here.
            wb_BackupEnabled = BackupEnable

            ' Each picture box follows its flag: True shows it, False hides it; there is no third
            ' state.
            If wb_FTPEnabled = True Then
                pbFTP.Visible = True
            Else
                pbFTP.Visible = False
            End If

            If wb_DMSEnabled = True Then
                pbAttachment.Visible = True
            Else
                pbAttachment.Visible = False
            End If

        Catch ex As Exception

            ' Any exception is shown to the user and swallowed, so the Load handler goes on and
            ' still applies the edition rules.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")

        End Try


    End Sub

    Private Sub wp_Retrieve() Implements IMaster.wp_Retrieve
        Exit Sub
    End Sub

#End Region

#Region "Form Events"

    Private Sub frmControlPanel_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    ''' <summary>
    ''' Sets up the form: fills state, labels the backup menu, decides whether the backup picture
    ''' box shows, then trims menus by edition.
    ''' </summary>
    Private Sub frmControlPanel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Try
            Me.Icon = My.Resources.GalbetiaLogo
            ' Must run before the caption check below, which reads wb_BackupEnabled; if this call
            ' were moved later the menu would always read "Enable".
            Call wp_Fill()


            ' The caption names the action the next click will take, so it is the opposite of the
            ' current state: backup on gives "Disable" and the properties item enabled; backup off
            ' gives "Enable" and the properties item greyed out.
            If wb_BackupEnabled = True Then
                Me.tsmiBkEnable.Text = "Disable"
                Me.tsmiBkProperties.Enabled = True


            Else
                Me.tsmiBkEnable.Text = "Enable"
                Me.tsmiBkProperties.Enabled = False
            End If

            ' Edition values 1 through 5 show the backup picture box; any other value, such as 0
            ' or 6, hides it.
            Select Case ModLogin.lg_Edition

                Case 1, 2, 3, 4, 5
                    pbBackup.Visible = True

                Case Else
                    pbBackup.Visible = False


            End Select
            ' Runs after the edition check, so license type 3 hides the backup picture box even
            ' when the edition would have shown it; for example edition 2 with license type 3 ends
            ' hidden.
            If ModLogin.lg_LicenseType = 3 Then
                pbBackup.Visible = False
            End If
            ' Called last so its hiding of menu items is applied to the finished form state.
            wp_SetControlEdition()
        

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    ''' <summary>
    ''' Closing raises FormClosed, whose handler does no work.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try

            Me.Close()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Toggles the backup option, using the menu caption as the current state: "Enable" turns it
    ''' on, "Disable" turns it off.
    ''' </summary>
    Private Sub tsmiBkEnable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiBkEnable.Click

        Dim wb_OptionValue As Boolean
        Dim ls_sql As String

        Try

            ' The caption was set in the Load handler or by an earlier click here, so it is always
            ' one of the two strings checked; any other text makes the click do nothing.
            If Me.tsmiBkEnable.Text = "Enable" Then

                wb_OptionValue = True

                ' Builds the UPDATE that writes the new Boolean into sscYesNo1 of the settings row
                ' whose sspID is the Backup member of eSystemSettingsParent;
                ' ClsValueParser.BooleanValue turns the Boolean into the text placed in the SQL.
                ls_sql = "UPDATE SystemSettingsChild  " & _
                     "SET sscYesNo1 = " & ClsValueParser.BooleanValue(wb_OptionValue) & "" & _
                     " WHERE sspID = " & eSystemSettingsParent.Backup & ""

                ' The database is written before the caption and shared flag change, so if
                ' UpdateStatement raises an exception the remaining steps are skipped and the menu
                ' still shows the old state.
                clsDataStore.Access.UpdateStatement(ls_sql)
                tsmiBkProperties.Enabled = True
                tsmiBkEnable.Text = "Disable"
                ' Keeps the shared BackupEnable value in line with the database so the next
                ' wp_Fill and other code reading it see the new state.
                BackupEnable = wb_OptionValue


            Else
                ' Mirror of the branch above: writes False, greys out the properties item and
                ' switches the caption back to "Enable".
                If Me.tsmiBkEnable.Text = "Disable" Then
                    wb_OptionValue = False

                    ls_sql = "UPDATE SystemSettingsChild  " & _
                         "SET sscYesNo1 = " & ClsValueParser.BooleanValue(wb_OptionValue) & "" & _
                         " WHERE sspID = " & eSystemSettingsParent.Backup & ""

                    clsDataStore.Access.UpdateStatement(ls_sql)
                    tsmiBkProperties.Enabled = False
                    tsmiBkEnable.Text = "Enable"
                    ' Shared flag is updated last, after the caption, matching the order of the
                    ' enable branch.
                    BackupEnable = wb_OptionValue

                End If
            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the backup properties form as a modal dialog; this item is only enabled while backup
    ''' is on.
    ''' </summary>
    Private Sub tsmiBkProperties_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiBkProperties.Click


        Try

            Dim Backupcontrolpanel As New frmBackupControlPanel
            ' ShowDialog blocks until the user closes the backup form, so this handler returns
            ' only after that.
            Backupcontrolpanel.ShowDialog()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try


    End Sub

    ''' <summary>
    ''' Bound to tsmireportsettings despite its name; it shows frmDepartmentSettings modally through
    ''' the form's default instance rather than a new object.
    ''' </summary>
    Private Sub tsmiBrowse_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmireportsettings.Click
        Try
            frmDepartmentSettings.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

#End Region

#Region "Import/Export Repots"

    ''' <summary>
    ''' Set by wp_OpenDialog: ws_FileFrom holds the full path of the file the user picked and
    ''' ws_FileName just its name and extension; wp_CopyFlieCToSDBOrder checks the name and
    ''' wp_SetRptName copies from the full path.
    ''' </summary>
    Dim ws_FileFrom, ws_FileName As String

    ''' <summary>
    ''' Report code from 1 to 17 that wp_CopyFlieCToSDBOrder uses to know which report file is
    ''' expected; the import handlers set it just before calling wp_OpenDialog.
    ''' </summary>
    Dim wl_Importorder As Long
    ''' <summary>
    ''' Report code from 1 to 17 that wp_Export uses to pick the file to copy; it uses the same
    ''' numbering as the import code.
    ''' </summary>
    Dim wl_ExportOrder As Long

#Region "Direct Billing"

    ''' <summary>
    ''' Import handlers all follow this shape: set the code, run the open-file flow, then put the
    ''' cursor back; the cursor reset sits after the Try block so it runs whether or not an error
    ''' was caught. Code 1 expects DB-Order.rpt or DB-Order_s.rpt.
    ''' </summary>
    Private Sub tsmiDBOImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiDBOImport.Click
        Cursor = Cursors.WaitCursor
        Try
            wl_Importorder = 1
            wp_OpenDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Export handlers follow the same shape as the import ones with the export code; code 1 copies
    ''' DB-Order.rpt or DB-Order_s.rpt out.
    ''' </summary>
    Private Sub tsmiDBOExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiDBOExport.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wl_ExportOrder = 1
            wp_Export()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

#Region "Stock Maintenance"

    ''' <summary>
    ''' Code 3 expects the SM-Order report file, with or without the _s suffix.
    ''' </summary>
    Private Sub tsmiSMOImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiSMOImport.Click
        Cursor = Cursors.WaitCursor
        Try
            wl_Importorder = 3
            wp_OpenDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Code 3 exports the SM-Order report file.
    ''' </summary>
    Private Sub tsmiSMOExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiSMOExport.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wl_ExportOrder = 3
            wp_Export()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region


#Region "Local Billing"
    ''' <summary>
    ''' Code 2 expects the DB-InstallationReport file, even though this handler sits in the local
    ''' billing group.
    ''' </summary>
    Private Sub tsmiDBIImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiDBIImport.Click
        Cursor = Cursors.WaitCursor
        Try
            wl_Importorder = 2
            wp_OpenDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Code 2 exports the DB-InstallationReport file.
    ''' </summary>
    Private Sub tsmiDBIExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiDBIExport.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wl_ExportOrder = 2
            wp_Export()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Code 4 expects the LB-PO report file.
    ''' </summary>
    Private Sub tsmilbpoImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmilbpoImport.Click
        Cursor = Cursors.WaitCursor
        Try
            wl_Importorder = 4
            wp_OpenDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Code 4 exports the LB-PO report file.
    ''' </summary>
    Private Sub tsmilbpoExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmilbpoExport.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wl_ExportOrder = 4
            wp_Export()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Code 5 expects the LB-DC report file.
    ''' </summary>
    Private Sub tsmilbdcImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmilbdcImport.Click
        Cursor = Cursors.WaitCursor
        Try
            wl_Importorder = 5
            wp_OpenDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Code 5 exports the LB-DC report file.
    ''' </summary>
    Private Sub tsmilbdcExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmilbdcExport.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wl_ExportOrder = 5
            wp_Export()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Code 6 expects the LB-Bill report file.
    ''' </summary>
    Private Sub tsmilbbillImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmilbbillImport.Click
        Cursor = Cursors.WaitCursor
        Try
            wl_Importorder = 6
            wp_OpenDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Code 6 exports the LB-Bill report file.
    ''' </summary>
    Private Sub tsmilbbillExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmilbbillExport.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wl_ExportOrder = 6
            wp_Export()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Code 7 expects the LB-InstallationReport file.
    ''' </summary>
    Private Sub tsmillbirImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmillbirImport.Click
        Cursor = Cursors.WaitCursor
        Try
            wl_Importorder = 7
            wp_OpenDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Code 7 exports the LB-InstallationReport file.
    ''' </summary>
    Private Sub tsmillbirExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmillbirExport.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wl_ExportOrder = 7
            wp_Export()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

#Region "Retail Billing"

    ''' <summary>
    ''' Code 8 expects the RB-PO report file.
    ''' </summary>
    Private Sub tsmirbpoImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmirbpoImport.Click
        Cursor = Cursors.WaitCursor
        Try
            wl_Importorder = 8
            wp_OpenDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Code 8 exports the RB-PO report file.
    ''' </summary>
    Private Sub tsmirbpoExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmirbpoExport.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wl_ExportOrder = 8
            wp_Export()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Code 9 expects the RB-DC report file.
    ''' </summary>
    Private Sub tsmirbdcImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmirbdcImport.Click
        Try
            wl_Importorder = 9
            wp_OpenDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Code 9 exports the RB-DC report file.
    ''' </summary>
    Private Sub tsmirbdcExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmirbdcExport.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wl_ExportOrder = 9
            wp_Export()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Code 10 expects the RB-Bill report file.
    ''' </summary>
    Private Sub tsmirbbillImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmirbbillImport.Click
        Try
            wl_Importorder = 10
            wp_OpenDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Code 10 exports the RB-Bill report file.
    ''' </summary>
    Private Sub tsmirbbillExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmirbbillExport.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wl_ExportOrder = 10
            wp_Export()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Code 11 expects the RB-InstallationReport file.
    ''' </summary>
    Private Sub tsmirbIRImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmirbIRImport.Click
        Try
            wl_Importorder = 11
            wp_OpenDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Code 11 exports the RB-InstallationReport file.
    ''' </summary>
    Private Sub tsmirbIRExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmirbIRExport.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wl_ExportOrder = 11
            wp_Export()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

#Region "Non-Stock Billing"

    ''' <summary>
    ''' Code 12 expects the NS-PO report file.
    ''' </summary>
    Private Sub tsmiNSPOImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiNSPOImport.Click
        Try
            wl_Importorder = 12
            wp_OpenDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Code 12 exports the NS-PO report file.
    ''' </summary>
    Private Sub tsmiNSPOExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiNSPOExport.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wl_ExportOrder = 12
            wp_Export()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Code 13 expects the NS-DC report file.
    ''' </summary>
    Private Sub tsmiNSDCImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiNSDCImport.Click
        Try
            wl_Importorder = 13
            wp_OpenDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Code 13 exports the NS-DC report file.
    ''' </summary>
    Private Sub tsmiNSDCExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiNSDCExport.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wl_ExportOrder = 13
            wp_Export()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Code 14 expects the NS-Bill report file.
    ''' </summary>
    Private Sub tsmiNSBIllImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiNSBIllImport.Click
        Try
            wl_Importorder = 14
            wp_OpenDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Code 14 exports the NS-Bill report file.
    ''' </summary>
    Private Sub tsmiNSBIllExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiNSBIllExport.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wl_ExportOrder = 14
            wp_Export()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

#End Region

#Region "Service"

    ''' <summary>
    ''' Code 15 expects the Service-Call Slip report file; its name contains a space, which the
    ''' comparison must match exactly.
    ''' </summary>
    Private Sub tsmiSCSImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiSCSImport.Click
        Try
            wl_Importorder = 15
            wp_OpenDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Code 15 exports the Service-Call Slip report file.
    ''' </summary>
    Private Sub tsmiSCSExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiSCSExport.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wl_ExportOrder = 15
            wp_Export()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Code 16 expects the AMC-Letter report file.
    ''' </summary>
    Private Sub tsmiSALImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiSALImport.Click
        Try
            wl_Importorder = 16
            wp_OpenDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Code 16 exports the AMC-Letter report file.
    ''' </summary>
    Private Sub tsmiSALExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiSALExport.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wl_ExportOrder = 16
            wp_Export()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Code 17 expects the Ser-Bill report file.
    ''' </summary>
    Private Sub tsmiSBImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiSBImport.Click
        Try
            wl_Importorder = 17
            wp_OpenDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Code 17 exports the Ser-Bill report file.
    ''' </summary>
    Private Sub tsmiSBExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiSBExport.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wl_ExportOrder = 17
            wp_Export()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

    ''' <summary>
    ''' Hides menu groups and their separators according to the login edition; it only ever sets
    ''' Visible to False, so items already hidden stay hidden and nothing is shown again.
    ''' </summary>
    Private Sub wp_SetControlEdition()

        Try

            Select Case ModLogin.lg_Edition

                ' Editions 1 and 2 hide the same set: every billing and stock group, all five
                ' separators, and the AMC letter and service call slip items.
                Case 1

                    Me.tsmidirectbilling.Visible = False
                    Me.tsmiLocalbilling.Visible = False
                    Me.tsmiSMaintainance.Visible = False
                    Me.tsmiRetailBilling.Visible = False
                    Me.tsmiNonstockbilling.Visible = False
                    Me.tssseprator1.Visible = False
                    Me.tssseprator2.Visible = False
                    Me.tssseprator3.Visible = False
                    Me.tssseprator4.Visible = False
                    Me.tssseprator5.Visible = False
                    Me.tsmiAMCLetter.Visible = False
                    Me.tsmiServiceCallSlip.Visible = False

                Case 2

                    Me.tsmidirectbilling.Visible = False
                    Me.tsmiLocalbilling.Visible = False
                    Me.tsmiSMaintainance.Visible = False
                    Me.tsmiRetailBilling.Visible = False
                    Me.tsmiNonstockbilling.Visible = False
                    Me.tssseprator1.Visible = False
                    Me.tssseprator2.Visible = False
                    Me.tssseprator3.Visible = False
                    Me.tssseprator4.Visible = False
                    Me.tssseprator5.Visible = False
                    Me.tsmiAMCLetter.Visible = False
                    Me.tsmiServiceCallSlip.Visible = False

                ' Edition 3 keeps local billing, stock maintenance and the service items, and
                ' hides only direct, retail and non-stock billing with separators 1, 4 and 5.
                Case 3

                    Me.tsmidirectbilling.Visible = False
                    Me.tsmiRetailBilling.Visible = False
                    Me.tsmiNonstockbilling.Visible = False
                    Me.tssseprator1.Visible = False
                    Me.tssseprator4.Visible = False
                    Me.tssseprator5.Visible = False

                ' Editions 4 and 5, and any value not listed, change nothing, so every menu item
                ' keeps its current visibility.
                Case 4, 5

            End Select

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    ''' <summary>
    ''' Checks that the picked file has the exact name expected for the current import code, then
    ''' hands the full target path to wp_SetRptName; a wrong name only shows an error message and
    ''' nothing is copied.
    ''' </summary>
    Private Sub wp_CopyFlieCToSDBOrder(ByVal FilePath As String)
        Try

            ' A code outside 1 to 17, including 0 before any import click, matches no case and the
            ' routine does nothing.
            Select Case wl_Importorder

                Case 1
                    ' Edition 5 or license type 3 expects the name with the _s suffix, the same
                    ' test wp_OpenDialog uses to pick the folder passed in as FilePath, so the
                    ' suffixed files are looked for under the application path.
                    If ModLogin.lg_Edition = 5 Or ModLogin.lg_LicenseType = 3 Then
                        If ws_FileName = "DB-Order_s.rpt" Then

                            ' Example: code 1, edition 5 and a picked file named DB-Order_s.rpt
                            ' give the target FilePath plus "\DB-Order_s.rpt", where FilePath is
                            ' the application path plus "\RPT".
                            Call wp_SetRptName(FilePath + "\DB-Order_s.rpt")
                        Else
                            ' The Select Case has no cases, so this only shows the message box and
                            ' ignores which button was pressed.
                            Select Case MsgBox("Invalid Report file", MsgBoxStyle.Critical, "ORGANiZER")

                            End Select
                        End If
                    Else

                        ' Other editions and license types expect the unsuffixed name; here a file
                        ' named DB-Order_s.rpt would be refused as invalid.
                        If ws_FileName = "DB-Order.rpt" Then

                            Call wp_SetRptName(FilePath + "\DB-Order.rpt")
                        Else
                            Select Case MsgBox("Invalid Report file", MsgBoxStyle.Critical, "ORGANiZER")

                            End Select
                        End If
                    End If
                Case 2
                    If ModLogin.lg_Edition = 5 Or ModLogin.lg_LicenseType = 3 Then
                        ' Code 2 follows the same rule with DB-InstallationReport.
                        If ws_FileName = "DB-InstallationReport_s.rpt" Then

                            Call wp_SetRptName(FilePath + "\DB-InstallationReport_s.rpt")
                        Else
                            Select Case MsgBox("Invalid Report file", MsgBoxStyle.Critical, "ORGANiZER")

                            End Select
                        End If
                    Else


                        If ws_FileName = "DB-InstallationReport.rpt" Then

                            Call wp_SetRptName(FilePath + "\DB-InstallationReport.rpt")
                        Else
                            Select Case MsgBox("Invalid Report file", MsgBoxStyle.Critical, "ORGANiZER")

                            End Select
                        End If

                    End If
                Case 3
                    If ModLogin.lg_Edition = 5 Or ModLogin.lg_LicenseType = 3 Then

                        ' Code 3 follows the same rule with SM-Order.
                        If ws_FileName = "SM-Order_s.rpt" Then

                            Call wp_SetRptName(FilePath + "\SM-Order_s.rpt")
                        Else
                            Select Case MsgBox("Invalid Report file", MsgBoxStyle.Critical, "ORGANiZER")

                            End Select
                        End If
                    Else

                        If ws_FileName = "SM-Order.rpt" Then

                            Call wp_SetRptName(FilePath + "\SM-Order.rpt")
                        Else
                            Select Case MsgBox("Invalid Report file", MsgBoxStyle.Critical, "ORGANiZER")

                            End Select
                        End If
                    End If
                Case 4
                    If ModLogin.lg_Edition = 5 Or ModLogin.lg_LicenseType = 3 Then
                        ' Code 4 follows the same rule with LB-PO.
                        If ws_FileName = "LB-PO_s.rpt" Then

                            Call wp_SetRptName(FilePath + "\LB-PO_s.rpt")
                        Else
                            Select Case MsgBox("Invalid Report file", MsgBoxStyle.Critical, "ORGANiZER")

                            End Select
                        End If
                    Else

                        If ws_FileName = "LB-PO.rpt" Then

                            Call wp_SetRptName(FilePath + "\LB-PO.rpt")
                        Else
                            Select Case MsgBox("Invalid Report file", MsgBoxStyle.Critical, "ORGANiZER")
                            End Select
                        End If
                    End If
                Case 5
                    If ModLogin.lg_Edition = 5 Or ModLogin.lg_LicenseType = 3 Then
                        ' Code 5 uses & to join the path here, which gives the same string as +
                        ' for two String values.
                        If ws_FileName = "LB-DC_s.rpt" Then

                            Call wp_SetRptName(FilePath & "\LB-DC_s.rpt")
                        Else
                            Select Case MsgBox("Invalid Report file", MsgBoxStyle.Critical, "ORGANiZER")

                            End Select
                        End If
                    Else


                        If ws_FileName = "LB-DC.rpt" Then

                            Call wp_SetRptName(FilePath + "\LB-DC.rpt")
                        Else
                            Select Case MsgBox("Invalid Report file", MsgBoxStyle.Critical, "ORGANiZER")
                            End Select
                        End If

                    End If
                Case 6
                    If ModLogin.lg_Edition = 5 Or ModLogin.lg_LicenseType = 3 Then
                        ' Code 6 follows the same rule with LB-Bill.
                        If ws_FileName = "LB-Bill_s.rpt" Then

                            Call wp_SetRptName(FilePath + "\LB-Bill_s.rpt")
                        Else
                            Select Case MsgBox("Invalid Report file", MsgBoxStyle.Critical, "ORGANiZER")
                            End Select
                        End If
                    Else

                        If ws_FileName = "LB-Bill.rpt" Then

                            Call wp_SetRptName(FilePath & "\LB-Bill.rpt")
                        Else
                            Select Case MsgBox("Invalid Report file", MsgBoxStyle.Critical, "ORGANiZER")
                            End Select
                        End If

                    End If
                Case 7
                    If ModLogin.lg_Edition = 5 Or ModLogin.lg_LicenseType = 3 Then
                        ' Code 7 follows the same rule with LB-InstallationReport.
                        If ws_FileName = "LB-InstallationReport_s.rpt" Then

                            Call wp_SetRptName(FilePath + "\LB-InstallationReport_s.rpt")
                        Else
                            Select Case MsgBox("Invalid Report file", MsgBoxStyle.Critical, "ORGANiZER")
                            End Select
                        End If
                    Else

                        If ws_FileName = "LB-InstallationReport.rpt" Then

                            Call wp_SetRptName(FilePath + "\LB-InstallationReport.rpt")
                        Else
                            Select Case MsgBox("Invalid Report file", MsgBoxStyle.Critical, "ORGANiZER")
                            End Select
                        End If
                    End If
                Case 8
                    If ModLogin.lg_Edition = 5 Or ModLogin.lg_LicenseType = 3 Then
                        ' Code 8 follows the same rule with RB-PO.
                        If ws_FileName = "RB-PO_s.rpt" Then

                            Call wp_SetRptName(FilePath + "\RB-PO_s.rpt")
                        Else
                            Select Case MsgBox("Invalid Report file", MsgBoxStyle.Critical, "ORGANiZER")
                            End Select
                        End If
                    Else

                        If ws_FileName = "RB-PO.rpt" Then

                            Call wp_SetRptName(FilePath + "\RB-PO.rpt")
                        Else
                            Select Case MsgBox("Invalid Report file", MsgBoxStyle.Critical, "ORGANiZER")
                            End Select
                        End If
                    End If
                Case 9
                    If ModLogin.lg_Edition = 5 Or ModLogin.lg_LicenseType = 3 Then
                        ' Code 9 follows the same rule with RB-DC.
                        If ws_FileName = "RB-DC_s.rpt" Then

                            Call wp_SetRptName(FilePath + "\RB-DC_s.rpt")
                        Else
                            Select Case MsgBox("Invalid Report file", MsgBoxStyle.Critical, "ORGANiZER")
                            End Select
                        End If
                    Else
                        If ws_FileName = "RB-DC.rpt" Then

                            Call wp_SetRptName(FilePath + "\RB-DC.rpt")
                        Else
                            Select Case MsgBox("Invalid Report file", MsgBoxStyle.Critical, "ORGANiZER")
                            End Select
                        End If

                    End If
                Case 10
                    If ModLogin.lg_Edition = 5 Or ModLogin.lg_LicenseType = 3 Then
                        ' Code 10 follows the same rule with RB-Bill.
                        If ws_FileName = "RB-Bill_s.rpt" Then

                            Call wp_SetRptName(FilePath + "\RB-Bill_s.rpt")
                        Else
                            Select Case MsgBox("Invalid Report file", MsgBoxStyle.Critical, "ORGANiZER")
                            End Select
                        End If
                    Else


                        If ws_FileName = "RB-Bill.rpt" Then

                            Call wp_SetRptName(FilePath + "\RB-Bill.rpt")
                        Else
                            Select Case MsgBox("Invalid Report file", MsgBoxStyle.Critical, "ORGANiZER")
                            End Select
                        End If

                    End If
                Case 11
                    If ModLogin.lg_Edition = 5 Or ModLogin.lg_LicenseType = 3 Then
                        ' Code 11 follows the same rule with RB-InstallationReport.
                        If ws_FileName = "RB-InstallationReport_s.rpt" Then

                            Call wp_SetRptName(FilePath + "\RB-InstallationReport_s.rpt")
                        Else
                            Select Case MsgBox("Invalid Report file", MsgBoxStyle.Critical, "ORGANiZER")
                            End Select
                        End If
                    Else

                        If ws_FileName = "RB-InstallationReport.rpt" Then

                            Call wp_SetRptName(FilePath + "\RB-InstallationReport.rpt")
                        Else
                            Select Case MsgBox("Invalid Report file", MsgBoxStyle.Critical, "ORGANiZER")
                            End Select
                        End If
                    End If
                Case 12
                    If ModLogin.lg_Edition = 5 Or ModLogin.lg_LicenseType = 3 Then
                        ' Code 12 follows the same rule with NS-PO.
                        If ws_FileName = "NS-PO_s.rpt" Then

                            Call wp_SetRptName(FilePath + "\NS-PO_s.rpt")
                        Else
                            Select Case MsgBox("Invalid Report file", MsgBoxStyle.Critical, "ORGANiZER")
                            End Select
                        End If
                    Else

                        If ws_FileName = "NS-PO.rpt" Then

                            Call wp_SetRptName(FilePath + "\NS-PO.rpt")
                        Else
                            Select Case MsgBox("Invalid Report file", MsgBoxStyle.Critical, "ORGANiZER")
                            End Select
                        End If
                    End If
                Case 13
                    If ModLogin.lg_Edition = 5 Or ModLogin.lg_LicenseType = 3 Then
                        ' Code 13 follows the same rule with NS-DC.
                        If ws_FileName = "NS-DC_s.rpt" Then

                            Call wp_SetRptName(FilePath + "\NS-DC_s.rpt")
                        Else
                            Select Case MsgBox("Invalid Report file", MsgBoxStyle.Critical, "ORGANiZER")
                            End Select
                        End If
                    Else

                        If ws_FileName = "NS-DC.rpt" Then

                            Call wp_SetRptName(FilePath + "\NS-DC.rpt")
                        Else
                            Select Case MsgBox("Invalid Report file", MsgBoxStyle.Critical, "ORGANiZER")
                            End Select
                        End If
                    End If

                Case 14
                    If ModLogin.lg_Edition = 5 Or ModLogin.lg_LicenseType = 3 Then
                        ' Code 14 follows the same rule with NS-Bill.
                        If ws_FileName = "NS-Bill_s.rpt" Then

                            Call wp_SetRptName(FilePath + "\NS-Bill_s.rpt")
                        Else
                            Select Case MsgBox("Invalid Report file", MsgBoxStyle.Critical, "ORGANiZER")
                            End Select
                        End If
                    Else

                        If ws_FileName = "NS-Bill.rpt" Then

                            Call wp_SetRptName(FilePath + "\NS-Bill.rpt")
                        Else
                            Select Case MsgBox("Invalid Report file", MsgBoxStyle.Critical, "ORGANiZER")
                            End Select
                        End If
                    End If

                Case 15
                    If ModLogin.lg_Edition = 5 Or ModLogin.lg_LicenseType = 3 Then
                        ' Code 15 follows the same rule; the name includes a space before Slip.
                        If ws_FileName = "Service-Call Slip_s.rpt" Then

                            Call wp_SetRptName(FilePath + "\Service-Call Slip_s.rpt")
                        Else
                            Select Case MsgBox("Invalid Report file", MsgBoxStyle.Critical, "ORGANiZER")
                            End Select
                        End If
                    Else

                        If ws_FileName = "Service-Call Slip.rpt" Then

                            Call wp_SetRptName(FilePath + "\Service-Call Slip.rpt")
                        Else
                            Select Case MsgBox("Invalid Report file", MsgBoxStyle.Critical, "ORGANiZER")
                            End Select
                        End If
                    End If
                Case 16
                    If ModLogin.lg_Edition = 5 Or ModLogin.lg_LicenseType = 3 Then
                        ' Code 16 follows the same rule with AMC-Letter.
                        If ws_FileName = "AMC-Letter_s.rpt" Then

                            Call wp_SetRptName(FilePath + "\AMC-Letter_s.rpt")
                        Else
                            Select Case MsgBox("Invalid Report file", MsgBoxStyle.Critical, "ORGANiZER")
                            End Select
                        End If
                    Else

                        If ws_FileName = "AMC-Letter.rpt" Then

                            Call wp_SetRptName(FilePath + "\AMC-Letter.rpt")
                        Else
                            Select Case MsgBox("Invalid Report file", MsgBoxStyle.Critical, "ORGANiZER")
                            End Select
                        End If
                    End If
                Case 17
                    If ModLogin.lg_Edition = 5 Or ModLogin.lg_LicenseType = 3 Then
                        ' Code 17 follows the same rule with Ser-Bill.
                        If ws_FileName = "Ser-Bill_s.rpt" Then

                            Call wp_SetRptName(FilePath + "\Ser-Bill_s.rpt")
                        Else
                            Select Case MsgBox("Invalid Report file", MsgBoxStyle.Critical, "ORGANiZER")
                            End Select
                        End If
                    Else

                        If ws_FileName = "Ser-Bill.rpt" Then

                            Call wp_SetRptName(FilePath + "\Ser-Bill.rpt")
                        Else
                            Select Case MsgBox("Invalid Report file", MsgBoxStyle.Critical, "ORGANiZER")
                            End Select
                        End If
                    End If

            End Select

            

        Catch ex As Exception
            ' Errors from the check are caught here; those inside wp_SetRptName are caught there
            ' and never reach this block.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try


    End Sub

    ''' <summary>
    ''' Lets the user pick a report file, stores its path and name in the shared fields, and starts
    ''' the check for the current import code.
    ''' </summary>
    Private Sub wp_OpenDialog()

        Try
            Dim ofdLoad As New OpenFileDialog
            ' The pattern *.rpt* also lists files whose extension only begins with rpt; the later
            ' name check decides what is accepted.
            ofdLoad.Filter = "RPT files(*.rpt*)|*.rpt*"
            ' The dialog result is not read; a cancel leaves FileName empty, which the test below
            ' treats as nothing picked.
            ofdLoad.ShowDialog()

            ' Fields are only updated after a real pick, so a cancel leaves the values from the
            ' previous import in place but does not use them.
            If ofdLoad.FileName <> "" Then

                ws_FileFrom = ofdLoad.FileName.ToString
                ' GetFileName strips the folder, for example a pick of D:\Reports\LB-Bill.rpt
                ' stores LB-Bill.rpt, which is what the name check compares.
                ws_FileName = Path.GetFileName(ofdLoad.FileName.ToString)

                ' Edition 5 or license type 3 imports into the RPT folder under
                ' sl_ApplicationPath; any other combination uses the RPT folder under the path
                ' returned by wf_ReadINI_DBPath.
                If ModLogin.lg_LicenseType = 3 Or ModLogin.lg_Edition = 5 Then
                    Call wp_CopyFlieCToSDBOrder(sl_ApplicationPath + "\RPT")
                Else
                    Call wp_CopyFlieCToSDBOrder(wf_ReadINI_DBPath() + "\RPT")

                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub


    ''' <summary>
    ''' Replaces an existing report file with the picked one; when the target file does not exist
    ''' nothing is copied and no message is shown.
    ''' </summary>
    Private Sub wp_SetRptName(ByVal FileName As String)

        Try




            ' Only a file that already exists is replaced, so a report can only be imported over a
            ' file that is already installed in the folder.
            If System.IO.File.Exists(FileName) = True Then

                ' The old file is deleted first because File.Copy with two arguments does not
                ' overwrite and raises an exception when the target exists.
                System.IO.File.Delete(FileName)
                ' Copies from the full path saved by wp_OpenDialog, so that field must hold the
                ' current pick when this runs.
                System.IO.File.Copy(ws_FileFrom, FileName)

                MsgBox("Report imported successfully", MsgBoxStyle.Information, "ORGANiZER")

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    ''' <summary>
    ''' Copies the report file for the current export code from the program's RPT folder into a
    ''' folder the user chooses, then reports the destination path.
    ''' </summary>
    Private Sub wp_Export()

        Try

            Dim fdlSave As FolderBrowserDialog
            fdlSave = New FolderBrowserDialog
            ' The dialog result is not read; a cancel leaves SelectedPath empty and the test below
            ' skips the copy.
            fdlSave.ShowDialog()
            If fdlSave.SelectedPath <> "" Then
                ' A code outside 1 to 17 matches no case, so nothing is copied and no message
                ' appears.
                Select Case wl_ExportOrder

                    Case 1
                        ' Here only edition 5 decides the source: it reads the _s file under
                        ' sl_ApplicationPath, and every other edition reads the unsuffixed file
                        ' under the path from wf_ReadINI_DBPath.
                        If ModLogin.lg_Edition = 5 Then
                            ' Path.GetFileName on the source path yields just DB-Order_s.rpt, so
                            ' the destination is the chosen folder plus "\DB-Order_s.rpt", the
                            ' same path the message below shows.
                            FileCopy(sl_ApplicationPath + "\RPT\DB-Order_s.rpt", fdlSave.SelectedPath + "\" & Path.GetFileName(sl_ApplicationPath & "\RPT\DB-Order_s.rpt"))
                            MsgBox("File Exported Successfully at " & vbNewLine & fdlSave.SelectedPath + "\DB-Order_s.rpt", MsgBoxStyle.Information)
                        Else
                            ' wf_ReadINI_DBPath is called twice, once for the source and once for
                            ' the name; only the name part of the second call is used.
                            FileCopy(wf_ReadINI_DBPath() + "\RPT\DB-Order.rpt", fdlSave.SelectedPath + "\" & Path.GetFileName(wf_ReadINI_DBPath() + "\RPT\DB-Order.rpt"))
                            MsgBox("File Exported Successfully at " & vbNewLine & fdlSave.SelectedPath + "\DB-Order.rpt", MsgBoxStyle.Information)

                        End If

                    ' Codes 2 to 17 repeat the same two branches with their own file names,
                    ' matching the names the import check expects.
                    Case 2
                        If ModLogin.lg_Edition = 5 Then


                            FileCopy(sl_ApplicationPath + "\RPT\DB-InstallationReport_s.rpt", fdlSave.SelectedPath + "\" & Path.GetFileName(sl_ApplicationPath & "\RPT\DB-InstallationReport_s.rpt"))
                            MsgBox("File Exported Successfully at " & vbNewLine & fdlSave.SelectedPath + "\DB-InstallationReport_s.rpt", MsgBoxStyle.Information)

                        Else


                            ' Example: edition 3 and chosen folder E:\Out copy the
                            ' DB-InstallationReport file from the RPT folder under the path
                            ' returned by wf_ReadINI_DBPath to E:\Out\DB-InstallationReport.rpt.
                            FileCopy(wf_ReadINI_DBPath() + "\RPT\DB-InstallationReport.rpt", fdlSave.SelectedPath + "\" & Path.GetFileName(wf_ReadINI_DBPath() + "\RPT\DB-InstallationReport.rpt"))
                            MsgBox("File Exported Successfully at " & vbNewLine & fdlSave.SelectedPath + "\DB-InstallationReport.rpt", MsgBoxStyle.Information)

                        End If

                    Case 3
                        If ModLogin.lg_Edition = 5 Then


                            ' Code 3 copies the SM-Order file.
                            FileCopy(sl_ApplicationPath + "\RPT\SM-Order_s.rpt", fdlSave.SelectedPath + "\" & Path.GetFileName(sl_ApplicationPath & "\RPT\SM-Order_s.rpt"))
                            MsgBox("File Exported Successfully at " & vbNewLine & fdlSave.SelectedPath + "\SM-Order_s.rpt", MsgBoxStyle.Information)

                        Else


                            FileCopy(wf_ReadINI_DBPath() + "\RPT\SM-Order.rpt", fdlSave.SelectedPath + "\" & Path.GetFileName(wf_ReadINI_DBPath() + "\RPT\SM-Order.rpt"))
                            MsgBox("File Exported Successfully at " & vbNewLine & fdlSave.SelectedPath + "\SM-Order.rpt", MsgBoxStyle.Information)


                        End If
                    Case 4
                        If ModLogin.lg_Edition = 5 Then


                            ' Code 4 copies the LB-PO file.
                            FileCopy(sl_ApplicationPath + "\RPT\LB-PO_s.rpt", fdlSave.SelectedPath + "\" & Path.GetFileName(sl_ApplicationPath & "\RPT\LB-PO_s.rpt"))
                            MsgBox("File Exported Successfully at " & vbNewLine & fdlSave.SelectedPath + "\LB-PO_s.rpt", MsgBoxStyle.Information)

                        Else


                            FileCopy(wf_ReadINI_DBPath() + "\RPT\LB-PO.rpt", fdlSave.SelectedPath + "\" & Path.GetFileName(wf_ReadINI_DBPath() + "\RPT\LB-PO.rpt"))
                            MsgBox("File Exported Successfully at " & vbNewLine & fdlSave.SelectedPath + "\LB-PO.rpt", MsgBoxStyle.Information)


                        End If

                    Case 5
                        If ModLogin.lg_Edition = 5 Then


                            ' Code 5 copies the LB-DC file.
                            FileCopy(sl_ApplicationPath + "\RPT\LB-DC_s.rpt", fdlSave.SelectedPath + "\" & Path.GetFileName(sl_ApplicationPath & "\RPT\LB-DC_s.rpt"))
                            MsgBox("File Exported Successfully at " & vbNewLine & fdlSave.SelectedPath + "\LB-DC_s.rpt", MsgBoxStyle.Information)

                        Else


                            FileCopy(wf_ReadINI_DBPath() + "\RPT\LB-DC.rpt", fdlSave.SelectedPath + "\" & Path.GetFileName(wf_ReadINI_DBPath() + "\RPT\LB-DC.rpt"))
                            MsgBox("File Exported Successfully at " & vbNewLine & fdlSave.SelectedPath + "\LB-DC.rpt", MsgBoxStyle.Information)


                        End If

                    Case 6
                        If ModLogin.lg_Edition = 5 Then


                            ' Code 6 copies the LB-Bill file.
                            FileCopy(sl_ApplicationPath + "\RPT\LB-Bill_s.rpt", fdlSave.SelectedPath + "\" & Path.GetFileName(sl_ApplicationPath & "\RPT\LB-Bill_s.rpt"))
                            MsgBox("File Exported Successfully at " & vbNewLine & fdlSave.SelectedPath + "\LB-Bill_s.rpt", MsgBoxStyle.Information)

                        Else


                            FileCopy(wf_ReadINI_DBPath() + "\RPT\LB-Bill.rpt", fdlSave.SelectedPath + "\" & Path.GetFileName(wf_ReadINI_DBPath() + "\RPT\LB-Bill.rpt"))
                            MsgBox("File Exported Successfully at " & vbNewLine & fdlSave.SelectedPath + "\LB-Bill.rpt", MsgBoxStyle.Information)


                        End If
                    Case 7
                        If ModLogin.lg_Edition = 5 Then


                            ' Code 7 copies the LB-InstallationReport file.
                            FileCopy(sl_ApplicationPath + "\RPT\LB-InstallationReport_s.rpt", fdlSave.SelectedPath + "\" & Path.GetFileName(sl_ApplicationPath & "\RPT\LB-InstallationReport_s.rpt"))
                            MsgBox("File Exported Successfully at " & vbNewLine & fdlSave.SelectedPath + "\LB-InstallationReport_s.rpt", MsgBoxStyle.Information)

                        Else


                            FileCopy(wf_ReadINI_DBPath() + "\RPT\LB-InstallationReport.rpt", fdlSave.SelectedPath + "\" & Path.GetFileName(wf_ReadINI_DBPath() + "\RPT\LB-InstallationReport.rpt"))
                            MsgBox("File Exported Successfully at " & vbNewLine & fdlSave.SelectedPath + "\LB-InstallationReport.rpt", MsgBoxStyle.Information)


                        End If
                    Case 8
                        If ModLogin.lg_Edition = 5 Then


                            ' Code 8 copies the RB-PO file.
                            FileCopy(sl_ApplicationPath + "\RPT\RB-PO_s.rpt", fdlSave.SelectedPath + "\" & Path.GetFileName(sl_ApplicationPath & "\RPT\RB-PO_s.rpt"))
                            MsgBox("File Exported Successfully at " & vbNewLine & fdlSave.SelectedPath + "\RB-PO_s.rpt", MsgBoxStyle.Information)

                        Else


                            FileCopy(wf_ReadINI_DBPath() + "\RPT\RB-PO.rpt", fdlSave.SelectedPath + "\" & Path.GetFileName(wf_ReadINI_DBPath() + "\RPT\RB-PO.rpt"))
                            MsgBox("File Exported Successfully at " & vbNewLine & fdlSave.SelectedPath + "\RB-PO.rpt", MsgBoxStyle.Information)


                        End If
                    Case 9
                        If ModLogin.lg_Edition = 5 Then


                            ' Code 9 copies the RB-DC file.
                            FileCopy(sl_ApplicationPath + "\RPT\RB-DC_s.rpt", fdlSave.SelectedPath + "\" & Path.GetFileName(sl_ApplicationPath & "\RPT\RB-DC_s.rpt"))
                            MsgBox("File Exported Successfully at " & vbNewLine & fdlSave.SelectedPath + "\RB-DC_s.rpt", MsgBoxStyle.Information)

                        Else


                            FileCopy(wf_ReadINI_DBPath() + "\RPT\RB-DC.rpt", fdlSave.SelectedPath + "\" & Path.GetFileName(wf_ReadINI_DBPath() + "\RPT\RB-DC.rpt"))
                            MsgBox("File Exported Successfully at " & vbNewLine & fdlSave.SelectedPath + "\RB-DC.rpt", MsgBoxStyle.Information)


                        End If
                    Case 10
                        If ModLogin.lg_Edition = 5 Then


                            ' Code 10 copies the RB-Bill file.
                            FileCopy(sl_ApplicationPath + "\RPT\RB-Bill_s.rpt", fdlSave.SelectedPath + "\" & Path.GetFileName(sl_ApplicationPath & "\RPT\RB-Bill_s.rpt"))
                            MsgBox("File Exported Successfully at " & vbNewLine & fdlSave.SelectedPath + "\RB-Bill_s.rpt", MsgBoxStyle.Information)

                        Else


                            FileCopy(wf_ReadINI_DBPath() + "\RPT\RB-Bill.rpt", fdlSave.SelectedPath + "\" & Path.GetFileName(wf_ReadINI_DBPath() + "\RPT\RB-Bill.rpt"))
                            MsgBox("File Exported Successfully at " & vbNewLine & fdlSave.SelectedPath + "\RB-Bill.rpt", MsgBoxStyle.Information)

                        End If
                    Case 11
                        If ModLogin.lg_Edition = 5 Then


                            ' Code 11 copies the RB-InstallationReport file.
                            FileCopy(sl_ApplicationPath + "\RPT\RB-InstallationReport_s.rpt", fdlSave.SelectedPath + "\" & Path.GetFileName(sl_ApplicationPath & "\RPT\RB-InstallationReport_s.rpt"))
                            MsgBox("File Exported Successfully at " & vbNewLine & fdlSave.SelectedPath + "\RB-InstallationReport_s.rpt", MsgBoxStyle.Information)

                        Else


                            FileCopy(wf_ReadINI_DBPath() + "\RPT\RB-InstallationReport.rpt", fdlSave.SelectedPath + "\" & Path.GetFileName(wf_ReadINI_DBPath() + "\RPT\RB-InstallationReport.rpt"))
                            MsgBox("File Exported Successfully at " & vbNewLine & fdlSave.SelectedPath + "\RB-InstallationReport.rpt", MsgBoxStyle.Information)

                        End If
                    Case 12
                        If ModLogin.lg_Edition = 5 Then


                            ' Code 12 copies the NS-PO file.
                            FileCopy(sl_ApplicationPath + "\RPT\NS-PO_s.rpt", fdlSave.SelectedPath + "\" & Path.GetFileName(sl_ApplicationPath & "\RPT\NS-PO_s.rpt"))
                            MsgBox("File Exported Successfully at " & vbNewLine & fdlSave.SelectedPath + "\NS-PO_s.rpt", MsgBoxStyle.Information)

                        Else


                            FileCopy(wf_ReadINI_DBPath() + "\RPT\NS-PO.rpt", fdlSave.SelectedPath + "\" & Path.GetFileName(wf_ReadINI_DBPath() + "\RPT\NS-PO.rpt"))
                            MsgBox("File Exported Successfully at " & vbNewLine & fdlSave.SelectedPath + "\NS-PO.rpt", MsgBoxStyle.Information)


                        End If
                    Case 13
                        If ModLogin.lg_Edition = 5 Then


                            ' Code 13 copies the NS-DC file.
                            FileCopy(sl_ApplicationPath + "\RPT\NS-DC_s.rpt", fdlSave.SelectedPath + "\" & Path.GetFileName(sl_ApplicationPath & "\RPT\NS-DC_s.rpt"))
                            MsgBox("File Exported Successfully at " & vbNewLine & fdlSave.SelectedPath + "\NS-DC_s.rpt", MsgBoxStyle.Information)

                        Else


                            FileCopy(wf_ReadINI_DBPath() + "\RPT\NS-DC.rpt", fdlSave.SelectedPath + "\" & Path.GetFileName(wf_ReadINI_DBPath() + "\RPT\NS-DC.rpt"))
                            MsgBox("File Exported Successfully at " & vbNewLine & fdlSave.SelectedPath + "\NS-DC.rpt", MsgBoxStyle.Information)


                        End If
                    Case 14
                        If ModLogin.lg_Edition = 5 Then


                            ' Code 14 copies the NS-Bill file.
                            FileCopy(sl_ApplicationPath + "\RPT\NS-Bill_s.rpt", fdlSave.SelectedPath + "\" & Path.GetFileName(sl_ApplicationPath & "\RPT\NS-Bill_s.rpt"))
                            MsgBox("File Exported Successfully at " & vbNewLine & fdlSave.SelectedPath + "\NS-Bill_s.rpt", MsgBoxStyle.Information)

                        Else


                            FileCopy(wf_ReadINI_DBPath() + "\RPT\NS-Bill.rpt", fdlSave.SelectedPath + "\" & Path.GetFileName(wf_ReadINI_DBPath() + "\RPT\NS-Bill.rpt"))
                            MsgBox("File Exported Successfully at " & vbNewLine & fdlSave.SelectedPath + "\NS-Bill.rpt", MsgBoxStyle.Information)

                        End If
                    Case 15
                        If ModLogin.lg_Edition = 5 Then


                            ' Code 15 copies the Service-Call Slip file; the space in its name is
                            ' kept in the destination name.
                            FileCopy(sl_ApplicationPath + "\RPT\Service-Call Slip_s.rpt", fdlSave.SelectedPath + "\" & Path.GetFileName(sl_ApplicationPath & "\RPT\Service-Call Slip_s.rpt"))
                            MsgBox("File Exported Successfully at " & vbNewLine & fdlSave.SelectedPath + "\Service-Call Slip_s.rpt", MsgBoxStyle.Information)

                        Else


                            FileCopy(wf_ReadINI_DBPath() + "\RPT\Service-Call Slip.rpt", fdlSave.SelectedPath + "\" & Path.GetFileName(wf_ReadINI_DBPath() + "\RPT\Service-Call Slip.rpt"))
                            MsgBox("File Exported Successfully at " & vbNewLine & fdlSave.SelectedPath + "\Service-Call Slip.rpt", MsgBoxStyle.Information)

                        End If
                    Case 16
                        If ModLogin.lg_Edition = 5 Then


                            ' Code 16 copies the AMC-Letter file.
                            FileCopy(sl_ApplicationPath + "\RPT\AMC-Letter_s.rpt", fdlSave.SelectedPath + "\" & Path.GetFileName(sl_ApplicationPath & "\RPT\AMC-Letter_s.rpt"))
                            MsgBox("File Exported Successfully at " & vbNewLine & fdlSave.SelectedPath + "\AMC-Letter_s.rpt", MsgBoxStyle.Information)

                        Else


                            FileCopy(wf_ReadINI_DBPath() + "\RPT\AMC-Letter.rpt", fdlSave.SelectedPath + "\" & Path.GetFileName(wf_ReadINI_DBPath() + "\RPT\AMC-Letter.rpt"))
                            MsgBox("File Exported Successfully at " & vbNewLine & fdlSave.SelectedPath + "\AMC-Letter.rpt", MsgBoxStyle.Information)

                        End If
                    Case 17
                        If ModLogin.lg_Edition = 5 Then


                            ' Code 17 copies the Ser-Bill file.
                            FileCopy(sl_ApplicationPath + "\RPT\Ser-Bill_s.rpt", fdlSave.SelectedPath + "\" & Path.GetFileName(sl_ApplicationPath & "\RPT\Ser-Bill_s.rpt"))
                            MsgBox("File Exported Successfully at " & vbNewLine & fdlSave.SelectedPath + "\Ser-Bill_s.rpt", MsgBoxStyle.Information)

                        Else


                            FileCopy(wf_ReadINI_DBPath() + "\RPT\Ser-Bill.rpt", fdlSave.SelectedPath + "\" & Path.GetFileName(wf_ReadINI_DBPath() + "\RPT\Ser-Bill.rpt"))
                            MsgBox("File Exported Successfully at " & vbNewLine & fdlSave.SelectedPath + "\Ser-Bill.rpt", MsgBoxStyle.Information)

                        End If


                End Select
            End If

        Catch ex As Exception
            ' A missing source file or an unwritable folder raises an exception in FileCopy, so
            ' the success message is skipped and this error message is shown.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

#End Region
    
End Class

End Namespace
