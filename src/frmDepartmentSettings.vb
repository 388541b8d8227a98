Namespace Organizer
''' <summary>
''' Report settings of the Control Panel: the name, address and tax number of the open company
''' (its Department row), which wp_GetDepDetails hands to the printed documents. The name is also
''' the company's name in the company list (multiDepartment) that Switch Company shows.
''' </summary>
Public Class frmDepartmentSettings
    Implements IMaster

    Private Function wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid
        ' Only the company name is required; the address and tax number may be left empty.
        wf_Isvalid = True
        If Trim(txtName.Text) = "" Then
            wf_Isvalid = False
            epDepartment.SetError(txtName, "Please enter the Company Name")
            txtName.Focus()
        Else
            epDepartment.SetError(txtName, "")
        End If
    End Function

    Private Sub wp_Add() Implements IMaster.wp_Add
    End Sub

    Private Sub wp_Clear() Implements IMaster.wp_Clear
    End Sub

    Private Sub wp_Delete() Implements IMaster.wp_Delete
    End Sub

    Private Sub wp_Edit() Implements IMaster.wp_Edit
        Try
            ' Both updates key on the open company's comm_lw_depID, used as depID here and as
            ' mdepID in the company list.
            clsDataStore.Access.UpdateStatement("UPDATE Department SET depName = ?, depAddress = ?, depTaxNo = ? WHERE depID = ?", _
                                                Trim(txtName.Text), Trim(txtAddress.Text), Trim(txtTaxNo.Text), comm_lw_depID)
            ' The two updates are separate calls. If the second one throws, the first stays
            ' written and the reload and message are skipped.
            clsDataStore.Access.UpdateStatement_Department("UPDATE multiDepartment SET mdepName = ? WHERE mdepID = ?", Trim(txtName.Text), comm_lw_depID)
            ' Reloading the details lets printed documents use the new values without reopening
            ' the company.
            wp_GetDepDetails(comm_lw_depID)
            MsgBox("Settings Saved", MsgBoxStyle.Information, "ORGANiZER")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub wp_Fill() Implements IMaster.wp_Fill
    End Sub

    Private Sub wp_Retrieve() Implements IMaster.wp_Retrieve
        Dim ldt_Department As New DataTable
        Try
            ' When no row matches, all three boxes stay empty.
            ldt_Department = clsDataStore.Access.FillStatement("SELECT depName, depAddress, depTaxNo FROM Department WHERE depID = ?", comm_lw_depID)
            If ldt_Department.Rows.Count > 0 Then
                ' Null columns show as empty text, so the boxes never receive DBNull.
                txtName.Text = IIf(IsDBNull(ldt_Department.Rows(0)("depName")), "", ldt_Department.Rows(0)("depName"))
                txtAddress.Text = IIf(IsDBNull(ldt_Department.Rows(0)("depAddress")), "", ldt_Department.Rows(0)("depAddress"))
                txtTaxNo.Text = IIf(IsDBNull(ldt_Department.Rows(0)("depTaxNo")), "", ldt_Department.Rows(0)("depTaxNo"))
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ldt_Department = Nothing
        End Try
    End Sub

    Private Sub frmDepartmentSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Icon = My.Resources.GalbetiaLogo
            ' With bg_Laptop set, the settings can be viewed but not saved.
            If bg_Laptop = True Then tsbSave.Enabled = False
            wp_Retrieve()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub tsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSave.Click
        Try
            ' Nothing is written unless the name check passes.
            If wf_Isvalid() = True Then wp_Edit()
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
