' Windows form for choosing and storing the folders the program works from: a database folder, a
' company folder and, in edition 4, an offline copy of both. The folder pickers only fill text
' boxes, validation marks empty or unset boxes through epAdmin, and Save writes the boxes to the
' settings INI file before it reads those keys back to check that the expected .mdb files exist.
' The Verify button runs the same file checks on the unsaved box contents. The shared lg_Edition
' value decides the layout and which validation and check routines run. The shared bg_Laptop flag
' records whether offline mode is on, and Import and Export replace or copy the whole INI file.
Imports System.IO
Namespace Organizer
''' <summary>
''' Implements ITransaction, but of its members only wf_Isvalid does any work on this form.
''' </summary>
Public Class frmAdmin
    Implements ITransaction
    ''' <summary>
    ''' Checks both path boxes in turn instead of stopping at the first failure, so every empty or
    ''' "&lt;&lt;Not Defined&gt;&gt;" box gets its own error mark in one pass. A box that passes has
    ''' any earlier mark cleared. When both fail, focus ends on the company-path button because it
    ''' is set last. The result is True only when both boxes pass.
    ''' </summary>
    Private Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
        Try
            wf_Isvalid = True

            ''Checking Database Path
            If Trim(txtDBPath.Text) = "" Or Trim(txtDBPath.Text) = "<<Not Defined>>" Then
                wf_Isvalid = False
                epAdmin.SetError(txtDBPath, "Please select the Database Path")
                btnChangeDBPath.Focus()
            Else
                epAdmin.SetError(txtDBPath, "")
            End If

            ''checking Department Path
            If Trim(txtDepPath.Text) = "" Or Trim(txtDepPath.Text) = "<<Not Defined>>" Then
                wf_Isvalid = False
                epAdmin.SetError(txtDepPath, "Please select the Company Path")
                btnChangedepPath.Focus()
            Else
                epAdmin.SetError(txtDepPath, "")
            End If

            If Not wf_Isvalid Then
                wf_Isvalid = False
                Exit Function
            End If

            wf_Isvalid = True
        Catch ex As Exception
            ' On an exception the message is shown and the function returns whatever value it held
            ' when the error occurred.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Function


    ''' <summary>
    ''' These ITransaction members have empty bodies, so calling any of them through the interface
    ''' leaves the form unchanged.
    ''' </summary>
    Private Sub wp_Add() Implements ITransaction.wp_Add
        'Do nothing
    End Sub
    Private Sub wp_Clear() Implements ITransaction.wp_Clear
        'Do nothing
    End Sub
    Private Sub wp_Delete() Implements ITransaction.wp_Delete
        'Do nothing
    End Sub
    Private Sub wp_Edit() Implements ITransaction.wp_Edit
        'Do nothing
    End Sub
    Private Sub wp_Fill() Implements ITransaction.wp_Fill
        'Do nothing
    End Sub
    Private Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
        'Do nothing
    End Sub

    ''' <summary>
    ''' Sets the icon, sizes the form and places the Verify button for the edition, then loads the
    ''' path boxes from the INI file. Edition 4 also restores the offline check box and its fields.
    ''' </summary>
    Private Sub frmAdmin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim lo_Size As Drawing.Size
        Try
            Me.Icon = My.Resources.GalbetiaLogo
            ' Editions 1 to 3 get the compact 590 by 240 layout. Edition 4 adds the offline check
            ' box and, when it is on, the offline path boxes. Any other edition value matches
            ' neither case, so this handler leaves the layout and the boxes unchanged.
            Select Case lg_Edition
                Case 1, 2, 3
                    lo_Size.Height = 240
                    lo_Size.Width = 590
                    Me.Size = lo_Size
                    btnVerifyDatabase.Location = New Point(143, 141)
                    txtDBPath.Text = wf_ReadINI_DBPath()
                    txtDepPath.Text = wf_ReadINI_DepartmentPath()

                Case 4 ''User for Laptop
                    lo_Size.Height = 400
                    lo_Size.Width = 590
                    Me.Size = lo_Size
                    chkLaptop.Location = New Point(29, 144)
                    btnVerifyDatabase.Location = New Point(143, 168)
                    txtDBPath.Text = wf_ReadINI_DBPath()
                    txtDepPath.Text = wf_ReadINI_DepartmentPath()
                    ' A blank, "False" or "<<Not Defined>>" value counts as off, and only "True"
                    ' turns the box on. Any other value leaves the box as it was. Each call reads
                    ' the INI again. If this changes the checked state, chkLaptop_CheckedChanged
                    ' runs at once, before the layout lines below.
                    If wf_ReadINI_Laptop() = "<<Not Defined>>" Or wf_ReadINI_Laptop() = "False" Or wf_ReadINI_Laptop() = "" Then
                        chkLaptop.CheckState = CheckState.Unchecked
                    ElseIf wf_ReadINI_Laptop() = "True" Then
                        chkLaptop.CheckState = CheckState.Checked
                    End If
                    chkLaptop.Visible = True

                    ' When offline is on, the form keeps the 400 height set above and the offline
                    ' boxes are filled from the INI. When it is off, the form shrinks to 260 and
                    ' the offline controls are hidden.
                    If chkLaptop.CheckState = CheckState.Checked Then
                        lblLaptop.Visible = True
                        lblofflineDBPath.Visible = True
                        lblOfflineDepPath.Visible = True
                        txtLaptop_Local.Visible = True
                        txtLaptop_Dep_Local.Visible = True
                        btnChangeLaptop_Local.Visible = True
                        btnChange_Dep_Local.Visible = True
                        txtLaptop_Local.Text = wf_ReadINI_Laptop_Local()
                        txtLaptop_Dep_Local.Text = wf_ReadINI_Laptop_Local_Multidepartment()
                    Else
                        lo_Size.Height = 260
                        lo_Size.Width = 590
                        Me.Size = lo_Size
                        btnVerifyDatabase.Location = New Point(143, 168)
                        lblLaptop.Visible = False
                        lblofflineDBPath.Visible = False
                        lblOfflineDepPath.Visible = False
                        txtLaptop_Local.Visible = False
                        txtLaptop_Dep_Local.Visible = False
                        btnChangeLaptop_Local.Visible = False
                        btnChange_Dep_Local.Visible = False
                    End If

            End Select
            ' The online-setting menu items and the export button are hidden for editions 1 to 4.
            ' Only other edition values keep them visible.
            Select Case lg_Edition
                Case 1, 2, 3, 4
                    temistonlinesetting.Visible = False
                    tsmistonline.Visible = False
                    tssExport.Visible = False
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Turns the chosen .mdb into the folder two levels above it. Picking C:\Data\Org\DB\Main.mdb
    ''' strips "\Main.mdb" and then "\DB", which leaves C:\Data\Org. That matches the "\DB\..."
    ''' suffix the verify routines append. Only the text box changes; nothing is stored until Save.
    ''' </summary>
    Private Sub btnChangeDBPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChangeDBPath.Click
        Me.Cursor = Cursors.WaitCursor
        Dim lo_File As OpenFileDialog = New OpenFileDialog
        Try
            ''Set the Filter
            lo_File.Filter = "Access Database Files(*.mdb)|*.mdb"  'change the filter as per the requirement.
            ''Show the FILEOPEN control
            lo_File.ShowDialog()

            ''Check is user has really selected something
            If lo_File.FileName <> "" Then
                Dim lsstr As String
                Dim p As Long
                lsstr = lo_File.FileName.ToString
                ' LastIndexOf returns -1 when the name has no backslash. Remove then throws, and
                ' the Catch below reports the message.
                p = lsstr.LastIndexOf("\")
                lsstr = lsstr.Remove(p, lsstr.Length - p)
                p = lsstr.LastIndexOf("\")
                lsstr = lsstr.Remove(p, lsstr.Length - p)
                txtDBPath.Text = lsstr
                p = 0
                lsstr = Nothing
            End If

        Catch ex As Exception  'If any error occurs
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            lo_File = Nothing
        End Try
        ' This line is reached even after an error, because the Catch handles it, so the wait
        ' cursor is restored in every case.
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Strips only the file name. C:\Data\Comp\Department.mdb becomes C:\Data\Comp, which is the
    ''' folder where the verify routines look for Department.mdb.
    ''' </summary>
    Private Sub btnChangedepPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChangedepPath.Click
        Me.Cursor = Cursors.WaitCursor
        Dim lo_File As OpenFileDialog = New OpenFileDialog
        Try
            ''set the filter
            lo_File.Filter = "Access Database Files(*.mdb)|*.mdb"
            ''opens the fileOPen control
            lo_File.ShowDialog()

            ''check if user has selected really something
            If lo_File.FileName <> "" Then
                Dim lsstr As String
                Dim p As Long
                lsstr = lo_File.FileName.ToString
                p = lsstr.LastIndexOf("\")
                lsstr = lsstr.Remove(p, lsstr.Length - p)
                txtDepPath.Text = lsstr
                p = 0
                lsstr = Nothing
            End If

        Catch ex As Exception  'If any error occurs
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            lo_File = Nothing
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnChangeBkPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChangeBkPath.Click
        Me.Cursor = Cursors.WaitCursor
        Dim lo_File As FolderBrowserDialog = New FolderBrowserDialog
        Try
            ''opens the fileOPen control
            lo_File.ShowDialog()

            ''check if user has selected really something
            If lo_File.SelectedPath <> "" Then

            End If

        Catch ex As Exception  'If any error occurs
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            lo_File = Nothing
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Uses the same two-level strip as the database picker, but fills the offline database box.
    ''' The cursor is not changed here.
    ''' </summary>
    Private Sub btnChangeLaptop_Local_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChangeLaptop_Local.Click
        Dim lo_File As OpenFileDialog = New OpenFileDialog
        Try
            ''Set the Filter
            lo_File.Filter = "Access Database Files(*.mdb)|*.mdb"  'change the filter as per the requirement.
            ''Show the FILEOPEN control
            lo_File.ShowDialog()

            ''Check is user has really selected something
            If lo_File.FileName <> "" Then
                Dim lsstr As String
                Dim p As Long
                lsstr = lo_File.FileName.ToString
                p = lsstr.LastIndexOf("\")
                lsstr = lsstr.Remove(p, lsstr.Length - p)
                p = lsstr.LastIndexOf("\")
                lsstr = lsstr.Remove(p, lsstr.Length - p)
                txtLaptop_Local.Text = lsstr
                p = 0
                lsstr = Nothing
            End If

        Catch ex As Exception  'If any error occurs
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            lo_File = Nothing
        End Try
    End Sub


    ''' <summary>
    ''' Strips two levels like the database picker. Unlike the other pickers, it stores the folder
    ''' in the INI at once, by deleting the key and writing it again. It then shows the value read
    ''' back from the INI rather than the raw choice.
    ''' </summary>
    Private Sub btnChangeLaptop_Server_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim lo_File As OpenFileDialog = New OpenFileDialog
        Try
            ''Set the Filter
            lo_File.Filter = "Access Database Files(*.mdb)|*.mdb"  'change the filter as per the requirement.
            ''Show the FILEOPEN control
            lo_File.ShowDialog()

            ''Check is user has really selected something
            If lo_File.FileName <> "" Then
                Dim lsstr As String
                Dim p As Long
                lsstr = lo_File.FileName.ToString
                p = lsstr.LastIndexOf("\")
                lsstr = lsstr.Remove(p, lsstr.Length - p)
                p = lsstr.LastIndexOf("\")
                lsstr = lsstr.Remove(p, lsstr.Length - p)
                wf_DeleteINI_Laptop_Server()
                wf_WriteINI_Laptop_Server(lsstr)
                txtLaptop_Dep_Local.Text = wf_ReadINI_Laptop_Server()
                p = 0
                lsstr = Nothing
            End If

        Catch ex As Exception  'If any error occurs
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            lo_File = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Uses the same one-level strip as the company picker and fills the offline company box.
    ''' </summary>
    Private Sub btnChange_Dep_Local_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChange_Dep_Local.Click
        Dim lo_File As OpenFileDialog = New OpenFileDialog
        Try
            ''Set the Filter
            lo_File.Filter = "Access Database Files(*.mdb)|*.mdb"  'change the filter as per the requirement.
            ''Show the FILEOPEN control
            lo_File.ShowDialog()

            ''Check is user has really selected something
            If lo_File.FileName <> "" Then
                Dim lsstr As String
                Dim p As Long
                lsstr = lo_File.FileName.ToString
                p = lsstr.LastIndexOf("\")
                lsstr = lsstr.Remove(p, lsstr.Length - p)
                txtLaptop_Dep_Local.Text = lsstr
                p = 0
                lsstr = Nothing
            End If

        Catch ex As Exception  'If any error occurs
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            lo_File = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Checks the values typed on the form, not the saved ones. Edition 4 validates and checks the
    ''' offline boxes as well. Every other edition uses the plain two-box validation and check. The
    ''' file check runs only when validation passes.
    ''' </summary>
    Private Sub btnVerifyDatabase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVerifyDatabase.Click
        Dim lb_result As Boolean
        Try

            Select Case lg_Edition
                Case 4
                    lb_result = wf_ValidateLaptop()
                    If lb_result = True Then
                        Call wp_Verify_Laptop_FromButton()
                    End If
                Case Else
                    lb_result = wf_Isvalid()
                    If lb_result = True Then
                        Call wp_VerityFromButton()
                    End If
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    Private Sub tsbImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbImport.Click
        Call wp_Import()
    End Sub
    Private Sub tsbExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbExport.Click
        Call wp_Export()
    End Sub

    Private Sub tsbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClose.Click
        Me.Close()
    End Sub

    Private Sub tsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSave.Click
        Dim lb_result As Boolean
        ' Validation comes first. If it fails, nothing is written and the error marks stay on the
        ' form.
        Select Case lg_Edition
            Case 4
                lb_result = wf_ValidateLaptop()
                If lb_result = True Then
                    ' Each key is deleted and then written again. The non-blank tests matter for
                    ' the offline boxes: they are validated only while offline is checked, so with
                    ' it unchecked a blank offline box leaves its stored value untouched.
                    If txtDBPath.Text <> "" Then  ''If database path is not blank
                        wf_DeleteINI_DBPAth()     ''delete InI Keys
                        wf_WriteINI_DBPath(txtDBPath.Text) ''Write InI Key
                    End If
                    If txtDepPath.Text <> "" Then  ''If Company path is not blank
                        wf_DeleteINIDepartmentPath()  ''Delete Iniitem
                        wf_WriteINI_DepartmentPath(txtDepPath.Text) ''write InI Key
                    End If
                    If txtLaptop_Local.Text <> "" Then
                        wf_DeleteINI_Laptop_Local()
                        wf_WriteINI_Laptop_Local(txtLaptop_Local.Text)
                    End If
                    If txtLaptop_Dep_Local.Text <> "" Then
                        wf_DeleteINI_Laptop_Local_MultiDepartment()
                        wf_WriteINI_Laptop_Local_MultiDepartment(txtLaptop_Dep_Local.Text)
                    End If
                    ' The offline flag is written without a prior delete. bg_Laptop is updated so
                    ' that wp_VerifyLaptop, which reads it, checks the offline paths only when
                    ' offline is on.
                    If chkLaptop.CheckState = CheckState.Checked Then
                        wf_WriteINI_Laptop("True")
                        bg_Laptop = True
                    Else
                        wf_WriteINI_Laptop("False")
                        bg_Laptop = False
                    End If
                    Call wp_VerifyLaptop()
                End If

            Case Else
                lb_result = wf_Isvalid()
                If lb_result = True Then
                    If txtDBPath.Text <> "" Then  ''If database path is not blank
                        wf_DeleteINI_DBPAth()     ''delete InI Keys
                        wf_WriteINI_DBPath(txtDBPath.Text) ''Write InI Key
                    End If
                    If txtDepPath.Text <> "" Then  ''If Company path is not blank
                        wf_DeleteINIDepartmentPath()  ''Delete Iniitem
                        wf_WriteINI_DepartmentPath(txtDepPath.Text) ''write InI Key
                    End If
                    ' Runs only after the keys are written, because wp_Verify reads the paths back
                    ' from the INI.
                    Call wp_Verify()
                End If

        End Select


    End Sub


    ''' <summary>
    ''' Reacts both to the user clicking the box and to code setting it, as Load and Import do.
    ''' Turning it on expands the form, shows the offline fields and, when no offline path is stored
    ''' yet, can build a local offline copy at once. Turning it off only hides the fields.
    ''' </summary>
    Private Sub chkLaptop_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkLaptop.CheckedChanged
        Dim lo_Size As Drawing.Size
        Dim ls_MdepID As String
        Dim ls_DestinationPath As String
        Dim lng_Len As Long
        Dim ls_INIValue As String
        Dim lo_Row As DataRow
        Dim ldt_DepartmentPath As DataTable
        Dim ls_StrSQL As String
        Me.Cursor = Cursors.WaitCursor
        ls_INIValue = wf_ReadINI_Laptop_Local()

        Try
            If chkLaptop.CheckState = CheckState.Checked Then
                lo_Size.Height = 350
                lo_Size.Width = 590
                Me.Size = lo_Size
                btnVerifyDatabase.Location = New Point(143, 285)
                lblLaptop.Visible = True
                lblofflineDBPath.Visible = True
                lblOfflineDepPath.Visible = True
                txtLaptop_Local.Visible = True
                txtLaptop_Dep_Local.Visible = True
                btnChangeLaptop_Local.Visible = True
                btnChange_Dep_Local.Visible = True
                txtLaptop_Local.Text = wf_ReadINI_Laptop_Local()
                txtLaptop_Dep_Local.Text = wf_ReadINI_Laptop_Local_Multidepartment()

                ' The copy offer appears only when the offline database path has never been set.
                ' An existing value is just displayed.
                If wf_ReadINI_Laptop_Local() = "<<Not Defined>>" Then
                    If MessageBox.Show("Offline Path not set" & vbNewLine & _
                    "Do you want to set the Offline path ?", _
                    "ORGANiZER", MessageBoxButtons.YesNo, _
                    MessageBoxIcon.Question, _
                    MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                        ' ls_DestinationPath becomes the parent of the stored database folder, so
                        ' C:\Srv\Org gives C:\Srv. When that parent equals sl_ApplicationPath, no
                        ' copy is made and the same "path not set" message is shown.
                        If wf_ReadINI_DBPath() <> "" And wf_ReadINI_DBPath() <> "<<Not Defined>>" Then
                            ''set all the variables to NULL
                            ls_DestinationPath = ""
                            ''Get the Database Path from the INI File
                            ls_DestinationPath = wf_ReadINI_DBPath()
                            ''Get the name of the Folder
                            lng_Len = ls_DestinationPath.LastIndexOf("\")
                            ''Remove the name of the folder from Database Path
                            ls_DestinationPath = ls_DestinationPath.Remove(lng_Len, ls_DestinationPath.Length - lng_Len)
                            If sl_ApplicationPath <> ls_DestinationPath Then
                                ldt_DepartmentPath = New DataTable
                                ls_MdepID = ""
                                ls_StrSQL = "SELECT mdepID FROM multiDepartment"
                                ' Reads the department IDs from the multiDepartment table. Each ID
                                ' names a subfolder under both the company path and
                                ' sl_ApplicationPath.
                                ldt_DepartmentPath = clsDataStore.Access.FillStatement_Department(ls_StrSQL)

                                ' Every ID gets a fresh local folder. An existing folder is
                                ' deleted with all its contents first, so no old files remain. The
                                ' company path's folder of the same name is then copied in.
                                For Each lo_Row In ldt_DepartmentPath.Rows
                                    ls_MdepID = lo_Row("mdepID")
                                    If Directory.Exists(sl_ApplicationPath & "\" & ls_MdepID) Then
                                        Directory.Delete(sl_ApplicationPath & "\" & ls_MdepID, True)
                                        Directory.CreateDirectory(sl_ApplicationPath & "\" & ls_MdepID)
                                    Else
                                        Directory.CreateDirectory(sl_ApplicationPath & "\" & ls_MdepID)
                                    End If
                                    ''Copy the folder with its files and Subfolders
                                    clsCopyDirectory.copyDirectory(wf_ReadINI_DepartmentPath() & "\" & ls_MdepID, sl_ApplicationPath & "\" & ls_MdepID)
                                Next
                                ''Copy the Departmetn.mdb from Company Path to Local Folder
                                File.Copy(wf_ReadINI_DepartmentPath() & "\Department.mdb", sl_ApplicationPath & "\Department.mdb", True)

                                ' After the loop, ls_MdepID holds the last ID read, or "" if the
                                ' table had no rows. The offline database path becomes
                                ' sl_ApplicationPath plus "\" and that ID. The offline company
                                ' path is sl_ApplicationPath itself, where Department.mdb was just
                                ' copied with overwrite.
                                wf_WriteINI_Laptop_Local(sl_ApplicationPath & "\" & ls_MdepID)
                                wf_WriteINI_Laptop_Local_MultiDepartment(sl_ApplicationPath)
                                txtLaptop_Local.Text = wf_ReadINI_Laptop_Local()
                                txtLaptop_Dep_Local.Text = wf_ReadINI_Laptop_Local_Multidepartment()
                                ' Offline mode is turned on in the INI and in bg_Laptop right
                                ' here, without waiting for Save.
                                wf_WriteINI_Laptop("True")
                                bg_Laptop = True
                            Else
                                MsgBox("Unable to copy file in offline folder" & vbNewLine & "Database path not set", MsgBoxStyle.Critical, _
                                        "ORGANiZER")
                            End If
                        Else
                            MsgBox("Unable to copy file in offline folder" & vbNewLine & "Database path not set", MsgBoxStyle.Critical, "ORGANiZER")
                        End If
                    End If

                End If

            ElseIf chkLaptop.CheckState = CheckState.Unchecked Then
                ' Unchecking only collapses the layout and clears the offline error marks. The INI
                ' keeps its values until Save writes "False".
                lo_Size.Height = 260
                lo_Size.Width = 590
                Me.Size = lo_Size
                btnVerifyDatabase.Location = New Point(143, 168)
                lblLaptop.Visible = False
                lblofflineDBPath.Visible = False
                lblOfflineDepPath.Visible = False
                txtLaptop_Local.Visible = False
                txtLaptop_Dep_Local.Visible = False
                btnChangeLaptop_Local.Visible = False
                btnChange_Dep_Local.Visible = False
                epAdmin.SetError(txtLaptop_Local, "")
                epAdmin.SetError(txtLaptop_Dep_Local, "")
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Runs the same two checks as wf_Isvalid, plus the two offline boxes while offline is checked.
    ''' Every failing box is marked, and focus ends on the button of the last failing one. An
    ''' exception is reported, and the value held at that moment is returned.
    ''' </summary>
    Private Function wf_ValidateLaptop() As Boolean
        Try
            wf_ValidateLaptop = True


            ''Checking Database Path
            If Trim(txtDBPath.Text) = "" Or Trim(txtDBPath.Text) = "<<Not Defined>>" Then
                wf_ValidateLaptop = False
                epAdmin.SetError(txtDBPath, "Please select the Database Path")
                btnChangeDBPath.Focus()
            Else
                epAdmin.SetError(txtDBPath, "")
            End If

            ''checking Department Path
            If Trim(txtDepPath.Text) = "" Or Trim(txtDepPath.Text) = "<<Not Defined>>" Then
                wf_ValidateLaptop = False
                epAdmin.SetError(txtDepPath, "Please select the Company Path")
                btnChangedepPath.Focus()
            Else
                epAdmin.SetError(txtDepPath, "")
            End If


            If chkLaptop.CheckState = CheckState.Checked Then
                ''Checking Offline Database Path
                If Trim(txtLaptop_Local.Text) = "" Or Trim(txtLaptop_Local.Text) = "<<Not Defined>>" Then
                    wf_ValidateLaptop = False
                    epAdmin.SetError(txtLaptop_Local, "Please select the Offline Database Path")
                    btnChangeLaptop_Local.Focus()
                Else
                    epAdmin.SetError(txtLaptop_Local, "")
                End If

                ''checking Offline Department Path
                If Trim(txtLaptop_Dep_Local.Text) = "" Or Trim(txtLaptop_Dep_Local.Text) = "<<Not Defined>>" Then
                    wf_ValidateLaptop = False
                    epAdmin.SetError(txtLaptop_Dep_Local, "Please select the Offline Company Path")
                    btnChange_Dep_Local.Focus()
                Else
                    epAdmin.SetError(txtLaptop_Dep_Local, "")
                End If

            End If


            If Not wf_ValidateLaptop Then
                wf_ValidateLaptop = False
                Exit Function
            End If


            wf_ValidateLaptop = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Function

    ''' <summary>
    ''' Adds " Caption ...  OK" or "... Not OK" to Msg as the file is found or not.
    ''' </summary>
    Private Function wf_VerifyFile(ByVal Caption As String, ByVal FileName As String, ByRef Msg As String) As Boolean
        ' Msg is passed ByRef, so successive calls build one report with one line per check. For
        ' example, " Database Path ...  OK " may be followed by " Company Path ...   Not OK".
        wf_VerifyFile = File.Exists(FileName)
        If wf_VerifyFile = True Then
            Msg = Msg & " " & Caption & " ...  OK " & vbCrLf
        Else
            Msg = Msg & " " & Caption & " ...   Not OK" & vbCrLf
        End If
    End Function

    ''' <summary>
    ''' The text is the same either way. Only the icon shows whether every check passed.
    ''' </summary>
    Private Sub wp_ShowVerify(ByVal Result As Boolean, ByVal Msg As String)
        If Result = True Then
            MsgBox(Msg, MsgBoxStyle.Information, "ORGANiZER")
        Else
            MsgBox(Msg, MsgBoxStyle.Critical, "ORGANiZER")
        End If
    End Sub

    ''' <summary>
    ''' Verify button: the database and company paths typed on the form hold DB\AirCare.mdb and
    ''' Department.mdb.
    ''' </summary>
    Private Sub wp_VerityFromButton()
        Dim ls_Msg As String = ""
        Dim lb_DB As Boolean
        Try
            ' The database check runs first and is kept in lb_DB, so its line comes before the
            ' company line in the report.
            lb_DB = wf_VerifyFile("Database Path", Trim(txtDBPath.Text) & "\DB\AirCare.mdb", ls_Msg)
            wp_ShowVerify(wf_VerifyFile("Company Path", Trim(txtDepPath.Text) & "\Department.mdb", ls_Msg) And lb_DB, ls_Msg)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Verify button of the offline edition: as wp_VerityFromButton, and the offline paths too
    ''' while offline is checked.
    ''' </summary>
    Private Sub wp_Verify_Laptop_FromButton()
        Dim ls_Msg As String = ""
        Dim lb_Result As Boolean
        Try
            lb_Result = wf_VerifyFile("Database Path", Trim(txtDBPath.Text) & "\DB\AirCare.mdb", ls_Msg)
            ' VB's And evaluates both sides, so every check runs and adds its line even after an
            ' earlier one has failed.
            lb_Result = wf_VerifyFile("Company Path", Trim(txtDepPath.Text) & "\Department.mdb", ls_Msg) And lb_Result
            If chkLaptop.CheckState = CheckState.Checked Then
                lb_Result = wf_VerifyFile("Offline Database Path", Trim(txtLaptop_Local.Text) & "\DB\AirCare.mdb", ls_Msg) And lb_Result
                lb_Result = wf_VerifyFile("Offline Company Path", Trim(txtLaptop_Dep_Local.Text) & "\Department.mdb", ls_Msg) And lb_Result
            End If
            wp_ShowVerify(lb_Result, ls_Msg)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' After Save: verifies the paths as Organizer.ini now holds them.
    ''' </summary>
    Private Sub wp_Verify()
        ' The report opens with the save notice, so the notice is shown even when a check fails.
        Dim ls_Msg As String = "Settings Saved" & vbCrLf & vbCrLf
        Dim lb_DB As Boolean
        Try
            lb_DB = wf_VerifyFile("Database Path", wf_ReadINI_DBPath() & "\DB\AirCare.mdb", ls_Msg)
            wp_ShowVerify(wf_VerifyFile("Company Path", wf_ReadINI_DepartmentPath() & "\Department.mdb", ls_Msg) And lb_DB, ls_Msg)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' After Save in the offline edition: as wp_Verify, and the offline paths too while offline is
    ''' on.
    ''' </summary>
    Private Sub wp_VerifyLaptop()
        Dim ls_Msg As String = "Settings Saved" & vbCrLf & vbCrLf
        Dim lb_Result As Boolean
        Try
            lb_Result = wf_VerifyFile("Database Path", wf_ReadINI_DBPath() & "\DB\AirCare.mdb", ls_Msg)
            lb_Result = wf_VerifyFile("Company Path", wf_ReadINI_DepartmentPath() & "\Department.mdb", ls_Msg) And lb_Result
            ' Uses bg_Laptop, which Save has just set, rather than the check box.
            If bg_Laptop = True Then
                lb_Result = wf_VerifyFile("Offline Database Path", wf_ReadINI_Laptop_Local() & "\DB\AirCare.mdb", ls_Msg) And lb_Result
                lb_Result = wf_VerifyFile("Offline Company Path", wf_ReadINI_Laptop_Local_Multidepartment() & "\Department.mdb", ls_Msg) And lb_Result
            End If
            wp_ShowVerify(lb_Result, ls_Msg)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Used after an import to refresh the database and company boxes from the INI.
    ''' </summary>
    Private Sub wp_ReadINISettings()
        Try
            txtDBPath.Text = wf_ReadINI_DBPath()
            txtDepPath.Text = wf_ReadINI_DepartmentPath()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub
    Private Sub wp_Import()
        Try
            Dim lo_File As OpenFileDialog = New OpenFileDialog
            lo_File.Filter = "Galbetia INIFile (*.ini)|*.ini"
            ' CheckFileExists makes the dialog itself reject names of files that do not exist.
            lo_File.CheckFileExists = True
            lo_File.ShowDialog()
            If lo_File.FileName <> "" Then
                ' The chosen file takes the place of the active INI file. The database and
                ' company boxes are reloaded afterwards, and in edition 4 the offline fields too.
                FileCopy(lo_File.FileName, sl_INIPath)
                wp_ReadINISettings()
                If lg_Edition = 4 Then
                    ' Setting Checked can raise CheckedChanged. That handler changes the layout
                    ' and may offer the offline copy. The offline boxes are then filled from the
                    ' imported file.
                    chkLaptop.Checked = (wf_ReadINI_Laptop() = "True")
                    txtLaptop_Local.Text = wf_ReadINI_Laptop_Local()
                    txtLaptop_Dep_Local.Text = wf_ReadINI_Laptop_Local_Multidepartment()
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Copies the INI under its own file name into the chosen folder. A cancelled dialog leaves
    ''' SelectedPath empty, so nothing is copied.
    ''' </summary>
    Private Sub wp_Export()
        Try
            Dim lo_Folder As FolderBrowserDialog = New FolderBrowserDialog
            lo_Folder.ShowDialog()
            If lo_Folder.SelectedPath <> "" Then
                FileCopy(sl_INIPath, lo_Folder.SelectedPath & "\" & _
                                               Path.GetFileName(sl_INIPath))
                MsgBox("File Exported Successfully at " & vbNewLine & _
                                        lo_Folder.SelectedPath & "\" & _
                                               Path.GetFileName(sl_INIPath), _
                                               MsgBoxStyle.Information)
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Handles both online-setting controls. It closes this form first and then shows frmAdminSql.
    ''' </summary>
    Private Sub tsmistonline_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmistonline.Click, temistonlinesetting.ButtonClick
        Try
            Me.Close()
            frmAdminSql.Show()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub
End Class
End Namespace
