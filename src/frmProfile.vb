Imports System.ComponentModel

Namespace Organizer
''' <summary>
''' Profiles and their rights on each module (Profile, ProfileRights, Modules). The login gives a
''' user the profile of his Employee row; ModLogin.wp_CheckViewRights and wf_CheckModuleRights read
''' these rights. Opened from the Profile menu and from frmUser's "+".
''' </summary>
Public Class frmProfile
    Implements ITransaction

    'To hold the profile id selected
    Dim wl_ProID As Long
    ''' <summary>
    ''' The rights that wp_CheckRightsOnLoad gets back for the Profile module. The grid-click and
    ''' New handlers reuse them.
    ''' </summary>
    Private wb_Add As Boolean
    Private wb_Edit As Boolean
    Private wb_Delete As Boolean
    'One row per module, one Yes/No column per right
    Private odt_Rights As DataTable
    ''' <summary>
    ''' Each name here is both a Boolean column that wp_FillRights adds to the grid table and a
    ''' column of ProfileRights. Their order sets the order of the tick columns in the grid.
    ''' </summary>
    Private ReadOnly wa_Rights() As String = {"prigCanView", "prigCanAdd", "prigCanModify", "prigCanDelete", "prigCanPrint", "prigCanCancel"}

    ''' <summary>
    ''' Besides requiring a name, it checks that no other profile already has that name. Example:
    ''' while profile 3 "Sales" is being edited, the lookup finds 3, which equals wl_ProID, so the
    ''' name passes. For a new profile (wl_ProID 0), the same name is rejected.
    ''' </summary>
    Private Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
        Dim ll_ProID As Long
        Try
            wf_Isvalid = True

            If Trim(txtName.Text) = "" Then
                wf_Isvalid = False
                epProfile.SetError(txtName, "Please enter the Profile Name")
                txtName.Focus()
                Exit Function
            End If

            ' The lookup compares the trimmed name, which is the form the name is saved in.
            ll_ProID = CLng(clsDataStore.Access.GetSingleValue("SELECT proID FROM Profile WHERE proName = ?", Trim(txtName.Text)))
            If ll_ProID > 0 And ll_ProID <> wl_ProID Then
                wf_Isvalid = False
                epProfile.SetError(txtName, "Profile Name already exists, Please enter a different Profile Name")
                txtName.Focus()
            Else
                epProfile.SetError(txtName, "")
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Function

    Private Sub wp_Add() Implements ITransaction.wp_Add
        Dim TRN As New clsDataStore.Access.Transaction
        Try
            TRN.BeginTransaction()
            ' The new ID must be stored in wl_ProID before wp_SaveRights runs, because every
            ' rights row is inserted with wl_ProID.
            wl_ProID = TRN.InsertStatement("INSERT INTO Profile(proName) VALUES(?)", Trim(txtName.Text))
            wp_SaveRights(TRN)
            ' The profile and all of its rights rows are committed together; if any insert fails,
            ' the Catch rolls all of them back.
            TRN.CommitTransaction()

            MsgBox("Record Save Sucessfully", MsgBoxStyle.Information, "ORGANiZER")

        Catch ex As Exception
            TRN.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub wp_Edit() Implements ITransaction.wp_Edit
        Dim TRN As New clsDataStore.Access.Transaction
        Try
            TRN.BeginTransaction()
            TRN.UpdateStatement("UPDATE Profile SET proName = ? WHERE proID = ?", Trim(txtName.Text), wl_ProID)
            ' The rights are replaced instead of updated: the old rows go, and wp_SaveRights
            ' inserts one row per module from the grid. Everything happens in one transaction, so
            ' a failure keeps the old rights.
            TRN.DeleteStatement("DELETE FROM ProfileRights WHERE proID = ?", wl_ProID)
            wp_SaveRights(TRN)
            TRN.CommitTransaction()

            'The menus of the user logged in follow his profile at once
            If wl_ProID = log_ProfileID Then wp_CheckViewRights(log_ProfileID)

            MsgBox("Record Save Sucessfully", MsgBoxStyle.Information, "ORGANiZER")

        Catch ex As Exception
            TRN.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' The checks run in order: a profile must be selected, it must not be profile 1, and no
    ''' Employee row may use it. Only then is the user asked to confirm. Exit Try skips to Finally
    ''' without deleting anything.
    ''' </summary>
    Private Sub wp_Delete() Implements ITransaction.wp_Delete
        Dim TRN As New clsDataStore.Access.Transaction
        Dim lcol_Queries As New Collection
        Try

            If wl_ProID = 0 Then
                MsgBox("Please select a Profile to Delete !", MsgBoxStyle.Exclamation, "ORGANiZER")
                Exit Try
            End If

            If wl_ProID = 1 Then
                MsgBox("Administrator Profile cannot be deleted", MsgBoxStyle.Information, "ORGANiZER")
                Exit Try
            End If

            lcol_Queries.Add("SELECT COUNT(1) FROM Employee WHERE proID = " & wl_ProID)
            If clsDataStore.Access.CanDeleteStatements(lcol_Queries) = False Then
                MsgBox("This Profile is given to a User and cannot be deleted", MsgBoxStyle.Information, "ORGANiZER")
                Exit Try
            End If

            If MessageBox.Show("Are you sure you want to Delete this Profile ?", "About to Delete", _
                 MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                TRN.BeginTransaction()
                ' The ProfileRights rows are deleted before the Profile row they belong to, inside
                ' one transaction.
                TRN.DeleteStatement("DELETE FROM ProfileRights WHERE proID = ?", wl_ProID)
                TRN.DeleteStatement("DELETE FROM Profile WHERE proID = ?", wl_ProID)
                TRN.CommitTransaction()

                wp_FillGridProfile()
                wp_Clear()
                txtName.Focus()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            lcol_Queries = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' On load wl_ProID is still 0, so wp_FillRights shows every module with all rights unticked.
    ''' </summary>
    Private Sub wp_Fill() Implements ITransaction.wp_Fill
        Try
            wp_FillGridProfile()
            wp_FillRights()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
        Try
            txtName.Text = CStr(clsDataStore.Access.GetSingleValue("SELECT proName FROM Profile WHERE proID = ?", wl_ProID))
            lblDisplay.Text = txtName.Text
            ' Runs after wl_ProID has been set, so the ticks shown are the selected profile's
            ' stored rights.
            wp_FillRights()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub wp_Clear() Implements ITransaction.wp_Clear
        Try
            ' wl_ProID must be 0 before wp_FillRights runs, so the rights grid goes back to every
            ' module unticked.
            wl_ProID = 0
            txtName.Clear()
            epProfile.SetError(txtName, "")
            lblDisplay.Text = ""
            wp_FillRights()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub frmProfile_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Try
            Me.Icon = My.Resources.GalbetiaLogo

            If bg_Laptop = False Then
                wp_CheckRightsOnLoad()
            Else
                tsProfile.Items.Item(2).Enabled = False
                tsProfile.Items.Item(4).Enabled = False
            End If

            wp_Fill()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub tsbNew_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsbNew.Click
        Try
            If bg_Laptop = False Then
                wp_CheckRightsOnNew()
                wp_CheckRightsOnLoad()
            End If

            wp_Clear()
            grdProfile.ClearSelection()
            txtName.Focus()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub tsbSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsbSave.Click
        Try
            'A tick still being edited goes into the table first
            grdRights.EndEdit()

            ' After an add or an edit, the profile list is reloaded and the form is cleared, so
            ' the next Save starts a new profile.
            If wf_Isvalid() Then
                If wl_ProID = 0 Then
                    wp_Add()
                Else
                    wp_Edit()
                End If
                wp_FillGridProfile()
                wp_Clear()
                wp_CheckRightsOnLoad()
                txtName.Focus()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub tsbDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsbDelete.Click
        Try
            wp_Delete()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub tsbClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsbClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub grdProfile_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles grdProfile.CellClick
        Me.Cursor = Cursors.WaitCursor
        Try
            If bg_Laptop = False Then
                wp_CheckRightsOnGridClick()
            End If

            If grdProfile.RowCount > 0 Then
                ' wp_Clear runs first and resets wl_ProID, which would otherwise be overwritten
                ' anyway. wp_Retrieve then rebuilds the rights grid for the clicked profile. The
                ' ID is read from the grid's proID column by name.
                wp_Clear()
                'Call the retrieve event on clicking on the data grid
                wl_ProID = CType(grdProfile.Item("proID", grdProfile.CurrentRow.Index).Value, Long)
                wp_Retrieve()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub frmProfile_Closing(ByVal sender As Object, ByVal e As CancelEventArgs) Handles Me.Closing
        Try
            objfrmProfile = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

#Region "Functions"

    Private Sub wp_FillGridProfile()
        Try
            grdProfile.DataSource = clsDataStore.Access.FillStatement("SELECT proID, proName FROM Profile ORDER BY proName")
            wp_AddTblStyles()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Lists every module with the rights of the selected profile (none for a new one).
    ''' </summary>
    Private Sub wp_FillRights()
        Dim ldt_Rights As New DataTable
        Dim lo_Row As DataRow
        Try
            ' A new table is built from Modules on every call, so a module added to Modules shows
            ' up the next time the form is filled, cleared or a row is clicked.
            odt_Rights = clsDataStore.Access.FillStatement("SELECT modID, modName FROM Modules ORDER BY modID")
            For Each ls_Right As String In wa_Rights
                ' The column is added before its DefaultValue is set, so the rows already in the
                ' table are set to False one by one. This way every cell holds a Boolean when
                ' wp_SaveRights reads it.
                odt_Rights.Columns.Add(ls_Right, GetType(Boolean)).DefaultValue = False
                For Each lo_Row In odt_Rights.Rows
                    lo_Row(ls_Right) = False
                Next
            Next

            If wl_ProID <> 0 Then
                ldt_Rights = clsDataStore.Access.FillStatement("SELECT * FROM ProfileRights WHERE proID = ?", wl_ProID)
                For Each lo_Right As DataRow In ldt_Rights.Rows
                    ' Each stored rights row ticks the grid row whose modID matches it; a rights
                    ' row for a module missing from Modules matches nothing and is dropped. A NULL
                    ' right reads as unticked.
                    For Each lo_Row In odt_Rights.Select("modID = " & lo_Right("modID"))
                        For Each ls_Right As String In wa_Rights
                            lo_Row(ls_Right) = Not IsDBNull(lo_Right(ls_Right)) AndAlso CBool(lo_Right(ls_Right))
                        Next
                    Next
                Next
            End If

            ' Ticks made in the grid change odt_Rights directly. wp_SaveRights then saves from
            ' that table, not from the grid.
            grdRights.DataSource = odt_Rights
            With grdRights
                .Columns("modID").Visible = False
                .Columns("modName").HeaderText = "Module"
                .Columns("modName").Width = 250
                ' Only the module name is read-only, so the six right columns remain editable tick
                ' boxes.
                .Columns("modName").ReadOnly = True
                .Columns("prigCanView").HeaderText = "View"
                .Columns("prigCanAdd").HeaderText = "Add"
                .Columns("prigCanModify").HeaderText = "Modify"
                .Columns("prigCanDelete").HeaderText = "Delete"
                .Columns("prigCanPrint").HeaderText = "Print"
                .Columns("prigCanCancel").HeaderText = "Cancel"
                For Each ls_Right As String In wa_Rights
                    .Columns(ls_Right).Width = 65
                Next
            End With

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ldt_Rights = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' One ProfileRights row per module for wl_ProID, inside the caller's transaction.
    ''' </summary>
    Private Sub wp_SaveRights(ByVal TRN As clsDataStore.Access.Transaction)
        ' There is no Try here, so a failed insert goes back to the caller's Catch, which rolls
        ' back the transaction. Example: 12 modules give 12 ProfileRights rows, ticked or not.
        For Each lo_Row As DataRow In odt_Rights.Rows
            ' The column list is in a different order from wa_Rights, so each value is taken by
            ' its column name to match its marker.
            TRN.InsertStatement("INSERT INTO ProfileRights(proID,modID,prigCanAdd,prigCanModify,prigCanView,prigCanDelete,prigCanPrint,prigCanCancel) VALUES(?,?,?,?,?,?,?,?)", _
                                wl_ProID, lo_Row("modID"), CBool(lo_Row("prigCanAdd")), CBool(lo_Row("prigCanModify")), CBool(lo_Row("prigCanView")), _
                                CBool(lo_Row("prigCanDelete")), CBool(lo_Row("prigCanPrint")), CBool(lo_Row("prigCanCancel")))
        Next
    End Sub

    Private Sub wp_AddTblStyles()
        Try
            With grdProfile
                'Hide the proID column
                .Columns(0).Visible = False

                .Columns(1).HeaderText = "Profile"
                .Columns(1).Width = 280
                .Columns(1).ReadOnly = True
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub wp_CheckRightsOnLoad()
        Try
            If log_ProfileID <> -1 Then
                'Check Rights for Profile
                wf_CheckModuleRights(eModules.Profile, wb_Add, wb_Edit, wb_Delete)

                'Add Profile
                If wb_Add = False Then
                    tsProfile.Items.Item(0).Enabled = False
                    tsProfile.Items.Item(2).Enabled = False
                ElseIf wb_Add = True Then
                    tsProfile.Items.Item(0).Enabled = True
                    tsProfile.Items.Item(2).Enabled = True
                End If

                'Edit Profile
                If wb_Edit = False And wb_Add = False Then
                    tsProfile.Items.Item(2).Enabled = False
                ElseIf wb_Edit = True And wb_Add = True Then
                    tsProfile.Items.Item(2).Enabled = True
                End If

                'Delete Profile
                If wb_Delete = False Then
                    tsProfile.Items.Item(4).Enabled = False
                Else
                    tsProfile.Items.Item(4).Enabled = True
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub wp_CheckRightsOnGridClick()
        Try
            If log_ProfileID <> -1 Then
                'Edit Profile
                tsProfile.Items.Item(2).Enabled = wb_Edit
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub wp_CheckRightsOnNew()
        Try
            If log_ProfileID <> -1 Then
                ' Item 2 is switched on when the user holds either right. tsbNew_Click then calls
                ' wp_CheckRightsOnLoad, which sets item 2 again.
                If wb_Edit = True Or wb_Add = True Then
                    tsProfile.Items.Item(2).Enabled = True
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

#End Region

End Class
End Namespace
