Namespace Organizer
''' <summary>
''' Assigns a complaint or a due service from the assign list to a technician: a ServiceHistory
''' row takes over from the ServiceReminder row, and the list is told the assign date so it drops
''' the row.
''' </summary>
Public Class frmAssignDetails
    Implements ITransaction

    ''' <summary>
    ''' The caller sets these through the properties below before the form loads; wl_CompID is 0 for
    ''' a due service and non-zero for a complaint, and the label text on load depends on it.
    ''' </summary>
    Private wl_CompID, wl_CusID, wl_SrnID, wl_SvrID As Long
    ''' <summary>
    ''' Kept as text; wp_Add turns it into the history date with CDate, so it must parse as a date
    ''' in the current culture.
    ''' </summary>
    Private ws_ServiceDate As String
    ''' <summary>
    ''' The form's one transaction, so that the history insert and the reminder delete succeed or
    ''' fail together.
    ''' </summary>
    Private OAccessTrans As New clsDataStore.Access.Transaction

    Public Property ComplainID() As Long
        Get
            Return wl_CompID
        End Get
        Set(ByVal value As Long)
            wl_CompID = value
        End Set
    End Property

    Public Property CustomerID() As Long
        Get
            Return wl_CusID
        End Get
        Set(ByVal value As Long)
            wl_CusID = value
        End Set
    End Property

    Public Property SerialNoID() As Long
        Get
            Return wl_SrnID
        End Get
        Set(ByVal value As Long)
            wl_SrnID = value
        End Set
    End Property

    Public Property ServiceReminderID() As Long
        Get
            Return wl_SvrID
        End Get
        Set(ByVal value As Long)
            wl_SvrID = value
        End Set
    End Property

    Public Property ServiceDate() As String
        Get
            Return ws_ServiceDate
        End Get
        Set(ByVal value As String)
            ws_ServiceDate = value
        End Set
    End Property

#Region "ITransaction Members"

    Private Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
        wf_Isvalid = True
        ' SelectedValue is Nothing while no technician is picked, which wp_Fill arranges by
        ' clearing the selection.
        If IsNothing(cboTechnician.SelectedValue) Then
            wf_Isvalid = False
            epAssignDetails.SetError(cboTechnician, "Please select a Technician")
            cboTechnician.Focus()
        Else
            epAssignDetails.SetError(cboTechnician, "")
        End If
    End Function

    Private Sub wp_Add() Implements ITransaction.wp_Add
        Dim ls_Sql As String
        Try
            OAccessTrans.BeginTransaction()
            ls_Sql = "INSERT INTO ServiceHistory(svhDate, cusID, srnID, compID, svhAssignedDate, svhAssigned_empId) VALUES(?, ?, ?, ?, ?, ?)"
            ' The new history row keeps the customer, card and complaint it was opened with, takes
            ' the reminder's date as svhDate, and takes the picker's date without its time as the
            ' assigned date.
            OAccessTrans.InsertStatement(ls_Sql, CDate(ws_ServiceDate).Date, wl_CusID, wl_SrnID, wl_CompID, dtpAssignDate.Value.Date, cboTechnician.SelectedValue)
            ' Deleting the reminder in the same transaction means a row is never left both due and
            ' assigned.
            OAccessTrans.DeleteStatement("DELETE FROM ServiceReminder WHERE svrID = ?", wl_SvrID)
            OAccessTrans.CommitTransaction()
            ' The assign list is told only after the commit; a failed save rolls back and leaves
            ' the list as it was.
            If Not IsNothing(objfrmServiceAssign) Then
                objfrmServiceAssign.assignDate = dtpAssignDate.Text
            End If
        Catch ex As Exception
            ' Errors are shown here and not rethrown, so tsbSave_Click closes the form even when
            ' nothing was saved.
            OAccessTrans.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ls_Sql = Nothing
        End Try
    End Sub

    Private Sub wp_Clear() Implements ITransaction.wp_Clear
    End Sub

    Private Sub wp_Delete() Implements ITransaction.wp_Delete
    End Sub

    Private Sub wp_Edit() Implements ITransaction.wp_Edit
    End Sub

    Private Sub wp_Fill() Implements ITransaction.wp_Fill
        Try
            ' Only active employees of designation 193 are offered as technicians; the active flag
            ' is passed as a parameter.
            cboTechnician.DataSource = clsDataStore.Access.FillStatement("SELECT empID, empName FROM Employee WHERE dsgID = 193 AND empIsActive = ? ORDER BY empName", True)
            cboTechnician.DisplayMember = "empName"
            cboTechnician.ValueMember = "empID"
            ' The list starts with nothing selected, so the user has to choose a technician before
            ' wf_Isvalid lets the save go ahead.
            If cboTechnician.Items.Count > 0 Then cboTechnician.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
    End Sub

#End Region

    Private Sub frmAssignDetails_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Icon = My.Resources.GalbetiaLogo
            dtpAssignDate.Value = Today
            ' A complaint, for example, shows "Complaint of " followed by the service date text
            ' exactly as the caller passed it.
            lblCustomer.Text = IIf(wl_CompID <> 0, "Complaint", "Service") & " of " & ws_ServiceDate
            wp_Fill()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub tsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSave.Click
        Try
            If wf_Isvalid() = True Then
                wp_Add()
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
