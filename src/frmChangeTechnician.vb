Namespace Organizer
''' <summary>
''' Hands an assigned, unsolved complaint or service to another technician on a new assign date.
''' </summary>
Public Class frmChangeTechnician
    Implements ITransaction

    ''' <summary>
    ''' Set by the caller through ServiceHistoryID before the form loads. wp_Retrieve reads it on
    ''' Load, and wp_Edit uses it in its WHERE clause.
    ''' </summary>
    Private wl_SvhID As Long

    Public Property ServiceHistoryID() As Long
        Get
            Return wl_SvhID
        End Get
        Set(ByVal value As Long)
            wl_SvhID = value
        End Set
    End Property

#Region "ITransaction Members"

    ''' <summary>
    ''' This is the only check. After wp_Fill the combo has no selection, so the user must pick a
    ''' technician unless wp_Retrieve matched the current assignee in the list.
    ''' </summary>
    Private Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
        wf_Isvalid = True
        If IsNothing(cboTechnician.SelectedValue) Then
            wf_Isvalid = False
            epChangeTechnician.SetError(cboTechnician, "Please select a Technician")
            cboTechnician.Focus()
        Else
            epChangeTechnician.SetError(cboTechnician, "")
        End If
    End Function

    ''' <summary>
    ''' The empty members exist only for ITransaction. Saving goes through wp_Edit alone.
    ''' </summary>
    Private Sub wp_Add() Implements ITransaction.wp_Add
    End Sub

    Private Sub wp_Clear() Implements ITransaction.wp_Clear
    End Sub

    Private Sub wp_Delete() Implements ITransaction.wp_Delete
    End Sub

    ''' <summary>
    ''' A single UPDATE with no transaction. Only the date part of the picker is stored. Errors are
    ''' shown here and not raised, so tsbSave still closes the form.
    ''' </summary>
    Private Sub wp_Edit() Implements ITransaction.wp_Edit
        Try
            clsDataStore.Access.UpdateStatement("UPDATE ServiceHistory SET svhAssigned_empId = ?, svhAssignedDate = ? WHERE svhID = ?", _
                cboTechnician.SelectedValue, dtpAssignDate.Value.Date, wl_SvhID)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub wp_Fill() Implements ITransaction.wp_Fill
        Try
            ' The list holds only active employees whose dsgID is 193, ordered by name.
            cboTechnician.DataSource = clsDataStore.Access.FillStatement("SELECT empID, empName FROM Employee WHERE dsgID = 193 AND empIsActive = ? ORDER BY empName", True)
            cboTechnician.DisplayMember = "empName"
            cboTechnician.ValueMember = "empID"
            ' The selection is cleared so the combo starts empty. wp_Retrieve then selects the
            ' stored assignee if that employee is in the list.
            If cboTechnician.Items.Count > 0 Then cboTechnician.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
        Dim odt As DataTable
        Try
            ' Reads the current assignee and date. Setting SelectedValue picks the matching empID
            ' among the combo's bound rows.
            odt = clsDataStore.Access.FillStatement("SELECT svhAssigned_empId, svhAssignedDate FROM ServiceHistory WHERE svhID = ?", wl_SvhID)
            If odt.Rows.Count > 0 Then
                cboTechnician.SelectedValue = odt.Rows(0)("svhAssigned_empId")
                ' A null assigned date leaves the picker at Today, as set on Load.
                If Not odt.Rows(0).IsNull("svhAssignedDate") Then dtpAssignDate.Value = odt.Rows(0)("svhAssignedDate")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

#End Region

    Private Sub frmChangeTechnician_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Icon = My.Resources.GalbetiaLogo
            ' Today is set first so it stays when no stored date exists. wp_Fill must run before
            ' wp_Retrieve so the combo has rows for SelectedValue to match.
            dtpAssignDate.Value = Today
            wp_Fill()
            wp_Retrieve()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub tsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSave.Click
        Try
            If wf_Isvalid() = True Then
                wp_Edit()
                Me.Close()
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

End Class
End Namespace
