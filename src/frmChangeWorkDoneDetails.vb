' Edits one service-history row in a DataTable that the caller hands in, together with that row's
' key in StaticID. On load the form reads a caption from an INI file and binds both employee
' combos to the same query of active employees. Only after that does it copy the keyed row into
' the date pickers, combos and text boxes, because SelectedValue can only match once a list is
' bound. Save writes the controls back into that same row and closes the form. The row is changed
' only in memory here, so the caller sees the edit through the shared table object. The
' add-employee buttons close this form before opening the employee form, so any unsaved changes
' are lost.
Namespace Organizer
Public Class frmChangeWorkDoneDetails
    Implements ITransaction

    Private ws_RecordNo As String
    ''' <summary>
    ''' The caller's DataTable, held by reference, so writes in wp_Edit land in the caller's table.
    ''' Rows.Find on it needs a primary key, or it throws.
    ''' </summary>
    Private odt_ServiceHistory As New DataTable
    ' property setter
    Private wl_SvhID As Long
    ''' <summary>
    ''' The primary-key value of the row to edit. With 0, Load skips wp_Retrieve and Save does
    ''' nothing.
    ''' </summary>
    Private wl_StaticID As Long

    Property ServiceHistory() As DataTable
        Get
            Return odt_ServiceHistory
        End Get
        Set(ByVal Value As DataTable)
            odt_ServiceHistory = Value
        End Set
    End Property

    Property ServiceHistoryID() As Long
        Get
            Return wl_SvhID
        End Get
        Set(ByVal Value As Long)
            wl_SvhID = Value
        End Set
    End Property

    Property StaticID() As Long
        Get
            Return wl_StaticID
        End Get
        Set(ByVal Value As Long)
            wl_StaticID = Value
        End Set
    End Property
    'methods
    Private Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid

    End Function
    Private Sub wp_Add() Implements ITransaction.wp_Add
    End Sub
    Private Sub wp_Clear() Implements ITransaction.wp_Clear
    End Sub
    Private Sub wp_Delete() Implements ITransaction.wp_Delete
    End Sub
    Private Sub wp_Edit() Implements ITransaction.wp_Edit
        Dim rowindex As Long
        ' If no row has this key, foundRow is Nothing and IndexOf returns -1. The indexer then
        ' throws, and the Catch below shows the message with the form left open.
        Dim foundRow As DataRow = odt_ServiceHistory.Rows.Find(wl_StaticID)
        Try
            rowindex = odt_ServiceHistory.Rows.IndexOf(foundRow)
            With odt_ServiceHistory
                ' Only the date part is stored, so any time of day from the picker is dropped.
                .Rows(rowindex)("svhAssignedDate") = dtpServiceAssignedDate.Value.Date
                .Rows(rowindex)("Emp_Assigned") = cboEmpAssigned.Text
                ' With no item selected, as for an employee no longer active, the stored ID is kept.
                If cboEmpAssigned.SelectedValue <> Nothing Then
                    .Rows(rowindex)("emp_AssignedID") = cboEmpAssigned.SelectedValue
                End If

                ' Both dates are always written back, even if the user left a picker unchanged.
                .Rows(rowindex)("svhCompletedDate") = dtpServiceDoneDate.Value.Date
                ' The displayed name is stored as typed or shown, separately from the ID column,
                ' so a name and an ID can differ if the text was edited by hand.
                .Rows(rowindex)("Emp_Completed") = cboEmpSolved.Text
                If cboEmpSolved.SelectedValue <> Nothing Then
                    .Rows(rowindex)("Emp_CompletedID") = cboEmpSolved.SelectedValue
                End If
                ' Remarks and record number are trimmed, so a blank entry is stored as an empty
                ' string rather than DBNull.
                .Rows(rowindex)("svhRemarks") = Trim(txtServiceDoneRemarks.Text)
                .Rows(rowindex)("svhRecordNo") = Trim(txtRecordNo.Text)
            End With
            ' The form closes only after every column is written, so a failure part-way leaves the
            ' earlier columns changed and the form still open.
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.ApplicationModal + MsgBoxStyle.OkOnly, "ORGANiZER")
        Finally
            rowindex = Nothing
            foundRow = Nothing
        End Try
    End Sub
    Private Sub wp_Fill() Implements ITransaction.wp_Fill
        ' The same marker is passed as the default to INIRead in wf_ReadINI_CompanyType, so it is
        ' compared here to skip a key that was not read.
        Dim ls_init As String = "<<Not Defined>>"
        Try
            ws_RecordNo = wf_ReadINI_CompanyType("RecordNo")
            ' And evaluates both sides. An empty or blank value, such as the "" returned when the
            ' INI read fails, leaves the label at its designer text.
            If ws_RecordNo <> ls_init And Trim(ws_RecordNo) <> "" Then
                lblRecordNo.Text = Trim(ws_RecordNo)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.ApplicationModal + MsgBoxStyle.OkOnly, "ORGANiZER")
        End Try
    End Sub
    Private Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
        ' If the key is not found, foundRow is Nothing, and the With block throws into the Catch
        ' with no fields filled.
        Dim foundRow = odt_ServiceHistory.Rows.Find(wl_StaticID)
        Try
            With foundRow
                ' Remarks and svhRecordNo may be null. A null in any other column throws here,
                ' and the fields after it stay unfilled.
                dtpServiceAssignedDate.Value = .Item("svhAssignedDate")
                cboEmpAssigned.SelectedValue = .Item("emp_AssignedID")
                ' Text is set after SelectedValue, so the stored name is what the combo shows,
                ' even when the stored ID is not among the active employees listed.
                cboEmpAssigned.Text = .Item("Emp_Assigned")
                dtpServiceDoneDate.Value = .Item("svhCompletedDate")
                cboEmpSolved.SelectedValue = .Item("Emp_CompletedID")
                cboEmpSolved.Text = .Item("Emp_Completed")
                ' ToString turns a DBNull remark into an empty string.
                txtServiceDoneRemarks.Text = .Item("svhRemarks").ToString()
                If IsDBNull(.Item("svhRecordNo")) Then
                    txtRecordNo.Text = ""
                Else
                    txtRecordNo.Text = .Item("svhRecordNo")
                End If
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.ApplicationModal + MsgBoxStyle.OkOnly, "ORGANiZER")
        Finally
            foundRow = Nothing
        End Try
    End Sub
   
    Private Sub frmChangeWorkDoneDetails_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Icon = My.Resources.SpinsoLogo
            ' The combos must be bound before wp_Retrieve runs, or setting SelectedValue there
            ' would find no item to select.
            wp_Fill()
            wp_FillcomboAssign()
            wp_FillComboSolved()
            If wl_StaticID > 0 Then
                wp_Retrieve()
            End If
            ' For license types other than 4 and 0, both pickers are capped at the license expiry
            ' date, so a stored date later than that cannot be shown or kept.
            If lg_LicenseType <> 4 And lg_LicenseType <> 0 Then
                dtpServiceAssignedDate.MaxDate = og_License.ExpiryDate ' Trial license only do the transaction until the expired date
                dtpServiceDoneDate.MaxDate = og_License.ExpiryDate
            End If
            ' This runs last, so the edition check hides the record-number controls after they
            ' have been filled.
            wp_SelControlEdition()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.ApplicationModal + MsgBoxStyle.OkOnly, "ORGANiZER")
        End Try
    End Sub

    Private Sub tsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSave.Click
        Try
            ' With StaticID at 0 there is no row to edit, so Save does nothing and the form stays
            ' open.
            If wl_StaticID <> 0 Then
                wp_Edit()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.ApplicationModal + MsgBoxStyle.OkOnly, "ORGANiZER")
        End Try
    End Sub

    Private Sub tsbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.ApplicationModal + MsgBoxStyle.OkOnly, "ORGANiZER")
        End Try

    End Sub
    Private Sub btnAddEmployee_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddEmployee.Click
        Try
            ' Me.Close does not stop this handler, so the employee form is still opened or focused
            ' after this one closes.
            If MessageBox.Show("This will close the current form!", "About to close", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
                Me.Close()
                ' The shared objfrmEmployee is reused when it exists, so only one employee form is
                ' opened from here.
                If IsNothing(objfrmEmployee) Then
                    objfrmEmployee = New frmEmployee
                    objfrmEmployee.MdiParent = ow_Main
                    objfrmEmployee.Show()
                Else
                    objfrmEmployee.Focus()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.ApplicationModal + MsgBoxStyle.OkOnly, "ORGANiZER")
        End Try
    End Sub
    Private Sub btnRefreshEmployee_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshEmployee.Click
        Try
            ' Rebinding resets SelectedIndex to -1, so the current choice is cleared and must be
            ' picked again before saving.
            wp_FillcomboAssign()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.ApplicationModal + MsgBoxStyle.OkOnly, "ORGANiZER")
        End Try
    End Sub
    ''' <summary>
    ''' This handler is identical to btnAddEmployee_Click, but is wired to the solved-by button.
    ''' </summary>
    Private Sub btnAddAssEmployee_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddSolvedEmployee.Click
        Try
            If MessageBox.Show("This will close the current form!", "About to close", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
                Me.Close()
                If IsNothing(objfrmEmployee) Then
                    objfrmEmployee = New frmEmployee
                    objfrmEmployee.MdiParent = ow_Main
                    objfrmEmployee.Show()
                Else
                    objfrmEmployee.Focus()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.ApplicationModal + MsgBoxStyle.OkOnly, "ORGANiZER")
        End Try
    End Sub
    ''' <summary>
    ''' Despite its name, this handler refreshes the solved-by combo.
    ''' </summary>
    Private Sub btnRefreshAssEmployee_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshSolvedEmployee.Click
        Try
            wp_FillComboSolved()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.ApplicationModal + MsgBoxStyle.OkOnly, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' The key is read from CompanyType.ini in the folder returned by wf_ReadINI_DBPath. On any
    ''' error the message is shown and "" is returned.
    ''' </summary>
    Private Function wf_ReadINI_CompanyType(ByVal SerialNo As String) As String
        Dim ws_INIData As String = ""
        Dim ws_INIDestinationLocation As String
        Try
            ws_INIDestinationLocation = wf_ReadINI_DBPath()
            ws_INIData = INIRead(ws_INIDestinationLocation & "\CompanyType.ini", "CompanyType", SerialNo, "<<Not Defined>>")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.ApplicationModal + MsgBoxStyle.OkOnly, "ORGANiZER")
        End Try
        Return ws_INIData
    End Function

    Private Sub wp_FillcomboAssign()
        Dim ls_sql As String
        Try

            ' ClsValueParser.BooleanValue supplies the literal for True that is spliced into the
            ' SQL. The query matches the one in wp_FillComboSolved.
            ls_sql = "SELECT empID, empName FROM Employee " & _
                        " WHERE dsgID = 193 AND  empIsActive = " & ClsValueParser.BooleanValue(True) & ""
            cboEmpAssigned.DataSource = clsDataStore.Access.FillStatement(ls_sql)
            cboEmpAssigned.DisplayMember = "empName"
            cboEmpAssigned.ValueMember = "empID"
            If cboEmpAssigned.Items.Count > 0 Then
                ' Binding selects the first row by itself. Setting SelectedIndex to -1 clears
                ' that, so no employee appears chosen until wp_Retrieve or the user picks one.
                cboEmpAssigned.SelectedIndex = -1
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.ApplicationModal + MsgBoxStyle.OkOnly, "ORGANiZER")
        Finally
            ls_sql = Nothing
        End Try
    End Sub

    Private Sub wp_FillComboSolved()
        Dim ls_sql As String
        Try

            ls_sql = "SELECT empID, empName FROM Employee " & _
                        " WHERE dsgID = 193 AND  empIsActive = " & ClsValueParser.BooleanValue(True) & ""
            cboEmpSolved.DataSource = clsDataStore.Access.FillStatement(ls_sql)
            cboEmpSolved.DisplayMember = "empName"
            cboEmpSolved.ValueMember = "empID"
            If cboEmpSolved.Items.Count > 0 Then
                ' As in wp_FillcomboAssign, the automatic first-row selection is cleared after
                ' binding.
                cboEmpSolved.SelectedIndex = -1
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.ApplicationModal + MsgBoxStyle.OkOnly, "ORGANiZER")
        Finally
            ls_sql = Nothing
        End Try
    End Sub

    Private Sub wp_SelControlEdition()
        Try
            Select Case lg_Edition
                Case 2
                    ' In edition 2 the label is hidden along with the text box, so the caption set
                    ' by wp_Fill is never seen.
                    lblRecordNo.Visible = False
                    txtRecordNo.Visible = False
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.ApplicationModal + MsgBoxStyle.OkOnly, "ORGANiZER")
        End Try
    End Sub
End Class
End Namespace
