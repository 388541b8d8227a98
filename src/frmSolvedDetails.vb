Namespace Organizer
''' <summary>
''' Marks an assigned complaint or service solved: date, technician, work done and record number
''' go on its ServiceHistory row, and the solved list is told the date so it drops the row.
''' </summary>
Public Class frmSolvedDetails
    Implements ITransaction

    ''' <summary>
    ''' Key of the ServiceHistory row to mark solved. The caller must set it before the form loads,
    ''' because Load runs wp_Retrieve with it. Left at 0, the retrieve and the update match only a
    ''' row whose svhID is 0.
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
    ''' Both checks always run, so each error icon is set or cleared every time. When both fail,
    ''' focus ends on txtWorkDone, the last one checked.
    ''' </summary>
    Private Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
        wf_Isvalid = True
        If IsNothing(cboTechnician.SelectedValue) Then
            wf_Isvalid = False
            epSolvedDetails.SetError(cboTechnician, "Please select a Technician")
            cboTechnician.Focus()
        Else
            epSolvedDetails.SetError(cboTechnician, "")
        End If
        If Trim(txtWorkDone.Text) = "" Then
            wf_Isvalid = False
            epSolvedDetails.SetError(txtWorkDone, "Please enter the Work Done")
            txtWorkDone.Focus()
        Else
            epSolvedDetails.SetError(txtWorkDone, "")
        End If
    End Function

    Private Sub wp_Add() Implements ITransaction.wp_Add
    End Sub

    Private Sub wp_Clear() Implements ITransaction.wp_Clear
    End Sub

    Private Sub wp_Delete() Implements ITransaction.wp_Delete
    End Sub

    Private Sub wp_Edit() Implements ITransaction.wp_Edit
        Dim ls_Sql As String
        Try
            ls_Sql = "UPDATE ServiceHistory SET svhCompletedDate = ?, svhCompleted_EmpID = ?, svhRemarks = ?, svhRecordNo = ? WHERE svhID = ?"
            ' The values fill the placeholders by position, so their order must follow the SET
            ' list, with wl_SvhID last for the WHERE. Only the date part of the picker is stored,
            ' and validation has already made sure a technician is chosen.
            clsDataStore.Access.UpdateStatement(ls_Sql, dtpSolvedDate.Value.Date, cboTechnician.SelectedValue, Trim(txtWorkDone.Text), Trim(txtRecordNo.Text), wl_SvhID)
            ' SolvedDate gets the picker's display text rather than a Date value, and only when
            ' the solved list is open.
            If Not IsNothing(objfrmServiceSolved) Then
                objfrmServiceSolved.SolvedDate = dtpSolvedDate.Text
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ls_Sql = Nothing
        End Try
    End Sub

    Private Sub wp_Fill() Implements ITransaction.wp_Fill
        Try
            ' Only active employees of dsgID 193 are offered, sorted by name, with empID as the
            ' value behind each name.
            cboTechnician.DataSource = clsDataStore.Access.FillStatement("SELECT empID, empName FROM Employee WHERE dsgID = 193 AND empIsActive = ? ORDER BY empName", True)
            cboTechnician.DisplayMember = "empName"
            cboTechnician.ValueMember = "empID"
            ' Leaving nothing selected makes validation fail until wp_Retrieve or the user picks a
            ' technician.
            If cboTechnician.Items.Count > 0 Then cboTechnician.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' The technician it was assigned to is offered as the one who solved it.
    ''' </summary>
    Private Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
        Dim odt As DataTable
        Try
            odt = clsDataStore.Access.FillStatement("SELECT svhAssigned_empId, svhRecordNo FROM ServiceHistory WHERE svhID = ?", wl_SvhID)
            If odt.Rows.Count > 0 Then
                ' This preselects the assigned technician only if that employee is among those
                ' wp_Fill listed, which is why Load runs wp_Fill first.
                cboTechnician.SelectedValue = odt.Rows(0)("svhAssigned_empId")
                txtRecordNo.Text = odt.Rows(0)("svhRecordNo").ToString()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

#End Region

    Private Sub frmSolvedDetails_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Icon = My.Resources.GalbetiaLogo
            ' The solved date starts at today and can be changed before saving.
            dtpSolvedDate.Value = Today
            wp_Fill()
            wp_Retrieve()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub tsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSave.Click
        Try
            ' The form closes only after a save that passed validation; a failed check leaves it
            ' open with the error icons shown.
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
