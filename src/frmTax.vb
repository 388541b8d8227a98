Option Explicit On

Namespace Organizer
Public Class frmTax
    Implements IMaster

#Region "Variables"

    ''' <summary>
    ''' Key of the tax shown in the editor; 0 means a new record. A grid click sets it, wp_Clear
    ''' resets it, and it decides between insert and update on save and blocks delete when 0.
    ''' </summary>
    Private wl_TaxID As Int64
    ''' <summary>
    ''' These three rights flags go to wf_CheckModuleRights in wp_CheckRightsOnLoad, and their
    ''' values then enable or disable the toolbar items.
    ''' </summary>
    Private wb_Add As Boolean
    Private wb_Edit As Boolean
    Private wb_Delete As Boolean

#End Region

#Region "User Defined Function"

    ''' <summary>
    ''' The name is required. Percentage and amount may be blank but must be numeric when given.
    ''' Every check runs, so all error icons are refreshed, and focus ends on the last field that
    ''' failed.
    ''' </summary>
    Private Function wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid

        Try
            wf_Isvalid = True

            If Trim(txtName.Text) = "" Then
                wf_Isvalid = False
                epTax.SetError(txtName, "Please enter a Tax Name")
                txtName.Focus()
            Else
                epTax.SetError(txtName, "")
            End If

            ' A blank field passes here and is later saved as 0, because Val("") is 0.
            If Trim(txtPercentage.Text) <> "" And Not IsNumeric(txtPercentage.Text) Then
                wf_Isvalid = False
                epTax.SetError(txtPercentage, "Please enter a valid Percentage")
                txtPercentage.Focus()
            Else
                epTax.SetError(txtPercentage, "")
            End If

            If Trim(txtAmount.Text) <> "" And Not IsNumeric(txtAmount.Text) Then
                wf_Isvalid = False
                epTax.SetError(txtAmount, "Please enter a valid Amount")
                txtAmount.Focus()
            Else
                epTax.SetError(txtAmount, "")
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Function

    Private Sub wp_Add() Implements IMaster.wp_Add

        Dim StrSql As String
        Try
            StrSql = "INSERT INTO Tax(taxName, taxPercentage, taxAmount, taxAddDeduct, taxIsActive) VALUES (?, ?, ?, ?, ?)"

            ' Val turns the validated text into a number, so "12.5" is saved as 12.5 and a blank
            ' as 0. taxAddDeduct stores True for add and False for deduct.
            clsDataStore.Access.InsertStatement(StrSql, Trim(txtName.Text), Val(txtPercentage.Text), Val(txtAmount.Text), optAdd.Checked, chkIsActive.Checked)
            MsgBox("Record Saved!", MsgBoxStyle.Information, "ORGANiZER")

            ' Clearing sets wl_TaxID back to 0, so the next save inserts. Refilling reloads every
            ' tax and drops any search filter.
            wp_Clear()
            wp_Fill()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            StrSql = Nothing
        End Try

    End Sub

    Private Sub wp_Edit() Implements IMaster.wp_Edit

        Dim StrSql As String
        Try
            StrSql = "UPDATE Tax " & _
                     "set taxName = ?, taxPercentage = ?, taxAmount = ?, taxAddDeduct = ?, taxIsActive = ?" & _
                     " WHERE taxID = ?"

            ' Same value order as the insert, with wl_TaxID added last to fill the WHERE
            ' placeholder.
            clsDataStore.Access.UpdateStatement(StrSql, Trim(txtName.Text), Val(txtPercentage.Text), Val(txtAmount.Text), optAdd.Checked, chkIsActive.Checked, wl_TaxID)
            MsgBox("Record Saved!", MsgBoxStyle.Information, "ORGANiZER")
            wp_Clear()
            wp_Fill()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            StrSql = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Resets the editor to a new, active, adding tax and removes every error icon the validator
    ''' may have set.
    ''' </summary>
    Private Sub wp_Clear() Implements IMaster.wp_Clear

        Try
            wl_TaxID = 0
            txtName.Clear()
            txtPercentage.Clear()
            txtAmount.Clear()
            optAdd.Checked = True
            chkIsActive.CheckState = System.Windows.Forms.CheckState.Checked
            lblDisplay.Text = ""
            epTax.SetError(txtName, "")
            epTax.SetError(txtPercentage, "")
            epTax.SetError(txtAmount, "")
            txtName.Focus()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    Private Sub wp_Delete() Implements IMaster.wp_Delete

        Dim Str_SQL As String
        Dim Collection_Object As New Collection

        Try
            ' Without a selected tax there is nothing to delete; nothing is asked and nothing
            ' runs.
            If wl_TaxID = 0 Then
                MsgBox("Please select a Tax to Delete", MsgBoxStyle.Exclamation, "ORGANiZER")
                Exit Sub
            End If

            If MessageBox.Show("Are you sure you want to Delete this Tax ?", "About to Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                For Each ls_Table As String In New String() {"BillTax", "BillTaxNonStock", "BillTaxService"}
                    ' Builds one count query per bill table, so for taxID 7 the first is "SELECT
                    ' COUNT(1) FROM BillTax WHERE taxID = 7". The key is a Long, so only digits go
                    ' into the text.
                    Collection_Object.Add("SELECT COUNT(1) FROM " & ls_Table & " WHERE taxID = " & CStr(wl_TaxID))
                Next
                ' The row is deleted only when CanDeleteStatements accepts these counts; otherwise
                ' the user is told bills use this tax.
                If clsDataStore.Access.CanDeleteStatements(Collection_Object) Then
                    Str_SQL = "DELETE FROM Tax WHERE taxID = ?"
                    clsDataStore.Access.DeleteStatement(Str_SQL, wl_TaxID)
                    wp_Clear()
                    wp_Fill()
                Else
                    MsgBox("Tax cannot be Deleted" & vbNewLine & "Bills exist with this Tax.", MsgBoxStyle.Critical, "ORGANiZER")
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            Str_SQL = Nothing
            Collection_Object = Nothing
        End Try

    End Sub

    Private Sub wp_Fill() Implements IMaster.wp_Fill

        Dim strSQL As String

        Try
            ' The column order here (taxID first, then name, percentage, amount) is what
            ' wp_AddTableStyles and the grid click rely on.
            strSQL = "SELECT taxID, taxName, taxPercentage, taxAmount FROM Tax ORDER BY taxName"
            grdTax.DataSource = clsDataStore.Access.FillStatement(strSQL)
            wp_AddTableStyles()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    Private Sub wp_Retrieve() Implements IMaster.wp_Retrieve

        Dim SQL As String
        Dim dtable1 As New DataTable

        Try
            SQL = "SELECT * FROM Tax WHERE taxID = ?"
            dtable1 = clsDataStore.Access.FillStatement(SQL, wl_TaxID)

            If dtable1.Rows.Count > 0 Then
                ' A null column is shown as an empty box.
                txtName.Text = IIf(IsDBNull(dtable1.Rows(0).Item("taxName")), "", dtable1.Rows(0).Item("taxName"))
                lblDisplay.Text = txtName.Text
                txtPercentage.Text = IIf(IsDBNull(dtable1.Rows(0).Item("taxPercentage")), "", dtable1.Rows(0).Item("taxPercentage"))
                txtAmount.Text = IIf(IsDBNull(dtable1.Rows(0).Item("taxAmount")), "", dtable1.Rows(0).Item("taxAmount"))
                ' A null taxAddDeduct is treated as adding, while a null taxIsActive below is
                ' shown as inactive.
                If dtable1.Rows(0).IsNull("taxAddDeduct") OrElse CBool(dtable1.Rows(0).Item("taxAddDeduct")) Then
                    optAdd.Checked = True
                Else
                    optDeduct.Checked = True
                End If
                If dtable1.Rows(0).IsNull("taxIsActive") Then
                    chkIsActive.Checked = False
                Else
                    chkIsActive.Checked = CBool(dtable1.Rows(0).Item("taxIsActive"))
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            SQL = Nothing : dtable1 = Nothing
        End Try

    End Sub

#End Region

#Region "Form Events"

    Private Sub frmTax_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            Icon = My.Resources.GalbetiaLogo

            ' When bg_Laptop is True, no rights are checked. Items 2 and 4, the ones the rights
            ' code ties to save and delete, are simply disabled.
            If ModLogin.bg_Laptop = False Then
                wp_CheckRightsOnLoad()
            Else
                tsTax.Items(2).Enabled = False
                tsTax.Items(4).Enabled = False
            End If

            txtName.Focus()
            wp_Fill()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    Private Sub tsbNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbNew.Click

        Me.Cursor = Cursors.WaitCursor

        Try
            If ModLogin.bg_Laptop = False Then
                ' Taken together, these two calls leave item 2 following wb_Add, because
                ' wp_CheckRightsOnLoad overwrites what wp_CheckRightsOnNew set. For example, with
                ' edit right only, it is enabled and then disabled again.
                wp_CheckRightsOnNew()
                wp_CheckRightsOnLoad()
            End If
            wp_Clear()
            grdTax.ClearSelection()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub tsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSave.Click

        Try
            If wf_Isvalid() Then
                ' An ID of 0 means no grid row has been loaded since the last clear, so the record
                ' is inserted; otherwise the loaded tax is updated.
                If wl_TaxID = 0 Then
                    wp_Add()
                Else
                    wp_Edit()
                End If
                ' Rights are applied again because a grid click may have set item 2 from the edit
                ' right.
                wp_CheckRightsOnLoad()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    Private Sub tsbDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbDelete.Click

        Me.Cursor = Cursors.WaitCursor

        Try
            wp_Delete()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub tsbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClose.Click

        Try
            Me.Close()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    ''' <summary>
    ''' This also handles KeyUp, so moving through rows with the keyboard loads each tax; e is typed
    ''' as EventArgs so it fits both events. Rights are checked before the empty-grid test.
    ''' </summary>
    Private Sub grdTax_CellClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdTax.CellClick, grdTax.KeyUp

        Me.Cursor = Cursors.WaitCursor

        Try
            If ModLogin.bg_Laptop = False Then
                wp_CheckRightsOnGridClick()
            End If
            ' The cursor is reset here because leaving early skips the reset at the end.
            If grdTax.RowCount = 0 OrElse grdTax.CurrentRow Is Nothing Then Me.Cursor = Cursors.Arrow : Exit Sub
            ' Column 0 is the hidden taxID from the fill and search queries.
            wl_TaxID = CLng(grdTax.Item(0, grdTax.CurrentRow.Index).Value)
            wp_Retrieve()

            epTax.SetError(txtName, "")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click

        Dim strSQL As String
        Dim vb_class As New ClsConditionBuilder

        Try
            vb_class.BaseQuery = "SELECT taxID, taxName, taxPercentage, taxAmount FROM Tax "

            If txtSearchName.Text <> "" Then
                ' A name with one of these characters is rejected before any query runs, and the
                ' grid keeps its rows.
                If BasCommon.HasSpecialChr(txtSearchName.Text) Then
                    epTax.SetError(txtSearchName, "A search string cannot contain any of the following characters:" & vbNewLine & "',*,[,]")
                    Exit Sub
                Else
                    epTax.SetError(txtSearchName, "")
                End If

                ' Matches tax names that contain the typed text.
                vb_class.Add("taxName", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSearchName.Text, Nothing, True)
            Else
                epTax.SetError(txtSearchName, "")
            End If

            ' With an empty search box no condition is added, so every tax is listed, as in
            ' wp_Fill.
            strSQL = vb_class.GetQuery() & " ORDER BY taxName"

            grdTax.DataSource = clsDataStore.Access.FillStatement(strSQL)
            wp_AddTableStyles()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            strSQL = Nothing : vb_class = Nothing
        End Try

    End Sub

    Private Sub btnShowAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowAll.Click

        Try
            wp_Fill()
            epTax.SetError(txtSearchName, "")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    Private Sub frmTax_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        Try
            ' Clearing the shared reference lets the next request open a new form instead of this
            ' closed one.
            ObjectForm.objfrmTax = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

#End Region

    ''' <summary>
    ''' Indexes 0 to 3 follow the four columns selected in wp_Fill and btnSearch_Click; the taxID
    ''' column is hidden but still read on a grid click.
    ''' </summary>
    Private Sub wp_AddTableStyles()

        Try
            With grdTax
                .Columns(0).Visible = False
                .Columns(1).HeaderText = "Name"
                .Columns(1).Width = 220
                .Columns(2).HeaderText = "Percentage"
                .Columns(2).Width = 150
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns(3).HeaderText = "Amount"
                .Columns(3).Width = 150
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            End With

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    Private Sub wp_CheckRightsOnLoad()

        Try
            ' A profile ID of -1 skips every rights check, leaving the toolbar as it is.
            If log_ProfileID <> -1 Then

                wf_CheckModuleRights(eModules.Master_Tax, wb_Add, wb_Edit, wb_Delete)

                tsTax.Items(0).Enabled = wb_Add
                tsTax.Items(2).Enabled = wb_Add
                tsTax.Items(4).Enabled = wb_Delete

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    Private Sub wp_CheckRightsOnGridClick()

        Try
            ' Selecting an existing tax lets item 2 follow the edit right instead of the add
            ' right.
            If log_ProfileID <> -1 Then tsTax.Items(2).Enabled = wb_Edit

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    Private Sub wp_CheckRightsOnNew()

        Try
            If log_ProfileID <> -1 Then
                ' Item 2 is only ever enabled here, never disabled.
                If wb_Edit = True Or wb_Add = True Then tsTax.Items(2).Enabled = True
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

End Class
End Namespace
