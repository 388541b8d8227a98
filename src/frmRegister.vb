Namespace Organizer
''' <summary>
''' Registration: whom this copy is registered to (LicensedTo, one row, dated when first saved)
''' and, through "Licence Key", the licence screen, whose key check decides the licence. Opened
''' from the trial splash and from Tools > Settings > Registered To, both under the rights of
''' "Tools - Settings - Register To".
''' </summary>
Public Class frmRegister
    Implements IMaster

    ''' <summary>
    ''' The licID of the LicensedTo row shown. It stays 0 until wp_Retrieve finds a row, and that 0
    ''' is what makes Save insert rather than update.
    ''' </summary>
    Private wl_LicID As Long
    Private wb_Add As Boolean
    ''' <summary>
    ''' Only the add and edit rights are requested for this form; they decide whether Save is
    ''' enabled.
    ''' </summary>
    Private wb_Edit As Boolean

    ''' <summary>
    ''' Only the name is required; every other field may be left blank.
    ''' </summary>
    Private Function wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid
        wf_Isvalid = True
        If Trim(txtName.Text) = "" Then
            wf_Isvalid = False
            epRegister.SetError(txtName, "Please enter the Name")
            txtName.Focus()
        Else
            epRegister.SetError(txtName, "")
        End If
    End Function

    ''' <summary>
    ''' Every saved field goes through this, so leading and trailing spaces are never stored.
    ''' </summary>
    Private Function wf_Text(ByVal Box As TextBox) As String
        Return Trim(Box.Text)
    End Function

    Private Sub wp_Add() Implements IMaster.wp_Add
        Try
            ' The registration date is written as Today only on insert. The UPDATE in wp_Edit
            ' leaves licRegistrationDate alone, so the date of the first save is kept.
            clsDataStore.Access.InsertStatement("INSERT INTO LicensedTo(licName,licContactPerson,licAddress,licTelephone,licMobile,licEmail,licwebsite,licNotes,licRegistrationDate) VALUES(?,?,?,?,?,?,?,?,?)", _
                wf_Text(txtName), wf_Text(txtContactPerson), wf_Text(txtAddress), wf_Text(txtTelephone), _
                wf_Text(txtMobile), wf_Text(txtEmail), wf_Text(txtWebsite), wf_Text(txtNotes), Today)
            MsgBox("Record Save Sucessfully", MsgBoxStyle.Information, "ORGANiZER")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub wp_Edit() Implements IMaster.wp_Edit
        Try
            ' Nine placeholders: eight trimmed fields, then wl_LicID for the WHERE clause.
            clsDataStore.Access.UpdateStatement("UPDATE LicensedTo SET licName = ?, licContactPerson = ?, licAddress = ?, licTelephone = ?, licMobile = ?, " & _
                "licEmail = ?, licwebsite = ?, licNotes = ? WHERE licID = ?", _
                wf_Text(txtName), wf_Text(txtContactPerson), wf_Text(txtAddress), wf_Text(txtTelephone), wf_Text(txtMobile), _
                wf_Text(txtEmail), wf_Text(txtWebsite), wf_Text(txtNotes), wl_LicID)
            MsgBox("Record Save Sucessfully", MsgBoxStyle.Information, "ORGANiZER")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub wp_Clear() Implements IMaster.wp_Clear
    End Sub

    Private Sub wp_Delete() Implements IMaster.wp_Delete
    End Sub

    Private Sub wp_Fill() Implements IMaster.wp_Fill
    End Sub

    Private Sub wp_Retrieve() Implements IMaster.wp_Retrieve
        Dim ldt_Lic As New DataTable
        Try
            ' TOP 1 with ORDER BY licID reads the row with the lowest id. If there were more rows,
            ' only that one would be shown and updated. This overload fills the table that is
            ' passed in.
            clsDataStore.Access.FillStatement("SELECT TOP 1 * FROM LicensedTo ORDER BY licID", ldt_Lic)
            If ldt_Lic.Rows.Count > 0 Then
                With ldt_Lic.Rows(0)
                    ' Setting wl_LicID here turns every later Save into an update of this row.
                    wl_LicID = .Item("licID")
                    txtName.Text = IIf(IsDBNull(.Item("licName")), "", .Item("licName"))
                    txtContactPerson.Text = IIf(IsDBNull(.Item("licContactPerson")), "", .Item("licContactPerson"))
                    txtAddress.Text = IIf(IsDBNull(.Item("licAddress")), "", .Item("licAddress"))
                    txtTelephone.Text = IIf(IsDBNull(.Item("licTelephone")), "", .Item("licTelephone"))
                    txtMobile.Text = IIf(IsDBNull(.Item("licMobile")), "", .Item("licMobile"))
                    txtEmail.Text = IIf(IsDBNull(.Item("licEmail")), "", .Item("licEmail"))
                    txtWebsite.Text = IIf(IsDBNull(.Item("licwebsite")), "", .Item("licwebsite"))
                    txtNotes.Text = IIf(IsDBNull(.Item("licNotes")), "", .Item("licNotes"))
                    ' With no date stored, the label keeps its designer text.
                    If Not IsDBNull(.Item("licRegistrationDate")) Then
                        lblRegDate.Text = "Registered On : " & Format(CDate(.Item("licRegistrationDate")), "dd/MM/yyyy")
                    End If
                End With
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ldt_Lic = Nothing
        End Try
    End Sub

    Private Sub frmRegister_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Icon = My.Resources.GalbetiaLogo
            ' On a laptop Save is disabled outright. With a log_ProfileID of -1 it is left
            ' enabled. Otherwise it is enabled when either the add or the edit right is held.
            If bg_Laptop = True Then
                tsbSave.Enabled = False
            ElseIf log_ProfileID <> -1 Then
                wf_CheckModuleRights(eModules.Tools_Settings_RegisterTo, wb_Add, wb_Edit)
                tsbSave.Enabled = wb_Add Or wb_Edit
            End If
            ' The stored registration is loaded after the rights, so the form opens showing the
            ' existing record.
            wp_Retrieve()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub tsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSave.Click
        Try
            If wf_Isvalid() = True Then
                If wl_LicID = 0 Then
                    wp_Add()
                Else
                    wp_Edit()
                End If
                ' Reloading after an insert picks up the new licID, so the next Save updates
                ' instead of inserting a second row. It also refreshes the date label.
                wp_Retrieve()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub tsbLicence_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbLicence.Click
        Try
            ' The licence screen opens modally, so this form waits until it is closed.
            frmLicence.ShowDialog()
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
