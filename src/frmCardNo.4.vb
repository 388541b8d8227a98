' Event handlers for a card screen: loading a card by typed number, by search-grid row or by
' stepping back and forward, opening modal dialogs to change the card's data, and building the
' card search. Loading a card always sets the shared wl_CardNo first and then calls wp_Retrieve.
' In the typed-number path and the grid paths when bg_Laptop is False, wp_CheckRightsOnGridClick
' runs before the retrieve. Service reminder edits work on the shared odt_SerReminder table in
' memory, and the dialogs for service dates and work-done details receive odt_SerReminder or
' odt_SerHistory. Other windows are kept to one instance each through shared form variables, which
' are focused when set and created as MDI children of ow_Main when Nothing. Every handler catches
' its own exceptions and reports them in a critical message box.
Imports System.Data.OleDb
Namespace Organizer
Partial Public Class frmCardNo
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    ''' <summary>
    ''' Loads a card only when Enter is pressed and the whole text is numeric, for example "00125"
    ''' becomes card 125, while "12a" or a blank box does nothing. Keys.Enter is 13, the carriage
    ''' return character that the Enter key sends to KeyPress.
    ''' </summary>
    Private Sub txtCardNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCardNo.KeyPress

        Try
            If Asc(e.KeyChar) = Keys.Enter Then
                If IsNumeric(txtCardNo.Text) = True Then
                    wl_CardNo = CLng((txtCardNo.Text))
                    ' The rights check runs before the retrieve, so wp_Retrieve works with
                    ' whatever that check has set for the new card number.
                    wp_CheckRightsOnGridClick()
                    wp_Retrieve()
                    ' Selecting the text lets the next number typed replace the old one without
                    ' clearing the box first.
                    txtCardNo.SelectAll()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    ''' <summary>
    ''' Stepping to the previous card is left wholly to wp_RetBwdCardNo. The cursor is reset after
    ''' the Try block, so it returns to an arrow even when an error has been shown.
    ''' </summary>
    Private Sub btnCardBcward_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCardBcward.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            wp_RetBwdCardNo()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Mirror of the backward button, calling wp_RetFrdCardNo with the same cursor handling.
    ''' </summary>
    Private Sub btnCardForward_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCardForward.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            wp_RetFrdCardNo()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' The dialog is created before the check, so the Finally block disposes it even when a blank
    ''' or all-space customer name means it is never shown.
    ''' </summary>
    Private Sub btnChangeCustomer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChangeCustomer.Click
        Dim lFrm As New frmChangeCustomerDetails
        Try
            If Trim(txtCustomer.Text) <> "" Then
                lFrm.cboCustomer.Text = txtCustomer.Text
                lFrm.ShowDialog()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            lFrm.Dispose()
            lFrm = Nothing
        End Try
    End Sub

    Private Sub btnDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDate.Click

        Dim lFrm As New frmChangeAMCDate
        Try
            ' Both date boxes must hold non-blank text. The dates are handed to the dialog as
            ' text, without conversion.
            If Trim(txtAMCDate.Text) <> "" And Trim(txtAMCExpiryDate.Text) <> "" Then
                lFrm.AMCDate = txtAMCDate.Text
                lFrm.AMCExpiryDate = txtAMCExpiryDate.Text
                lFrm.ShowDialog()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            lFrm.Dispose()
            lFrm = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' A StaticID of 0 tells the service date dialog that no existing reminder is being edited. The
    ''' dialog is shown only while wl_SrnID is non-zero, and otherwise the click does nothing and
    ''' shows no message.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim lFrm As New frmCardServiceDate
        Try
            If wl_SrnID <> 0 Then
                lFrm.StaticID = 0
                lFrm.ServiceReminder = odt_SerReminder
                lFrm.ShowDialog()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            lFrm.Dispose()
            lFrm = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Opens the same dialog as btnAdd_Click, but with the SvrStaticID of the grid's current row.
    ''' Exit Sub inside the Try still runs the Finally block, so the unused dialog is disposed.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Dim lFrm As New frmCardServiceDate
        Try
            If grdServicePending.RowCount = 0 Then
                MsgBox("Please select a Record to edit", MsgBoxStyle.Exclamation, "ORGANiZER")
                Exit Sub
            End If

            lFrm.StaticID = CLng(grdServicePending.CurrentRow.Cells("SvrStaticID").Value)
            lFrm.ServiceReminder = odt_SerReminder
            lFrm.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            lFrm.Dispose()
            lFrm = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Deleting marks the reminder row as deleted instead of removing it, then renumbers
    ''' StaticCount over the rows that are not deleted. For example, with rows numbered 1, 2, 3 and
    ''' the second deleted, the third becomes 2 and the deleted row keeps its old 2.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim lstaticID As Long
        Dim liCount As Long
        Dim lrow As DataRow
        Try
            If grdServicePending.RowCount = 0 Then
                MsgBox("Please select a Record to delete", MsgBoxStyle.Exclamation, "ORGANiZER")
            Else
                lstaticID = CLng(grdServicePending.CurrentRow.Cells("SvrStaticID").Value)
                ' Rows.Find looks up by the table's primary key, so odt_SerReminder needs a key on
                ' the static id. If no row matches, Find returns Nothing and the Item call throws,
                ' which the Catch reports.
                odt_SerReminder.Rows.Find(lstaticID).Item("IsDeleted") = True
            End If

            'Update Sequence No 
            For Each lrow In odt_SerReminder.Rows
                If lrow.Item("IsDeleted") = False Then
                    liCount = liCount + 1
                    lrow.Item("StaticCount") = liCount
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            lstaticID = 0
            liCount = 0
            lrow = Nothing
        End Try
    End Sub

    Private Sub btnChangeDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChangeDetails.Click
        Dim lFrm As New frmChangeWorkDoneDetails
        Try
            If grdServiceDone.RowCount > 0 Then
                ' Both ids come from the grid's current row, so the dialog edits the record that
                ' row shows.
                lFrm.StaticID = CLng(grdServiceDone.CurrentRow.Cells("SvhStaticID").Value)
                ' The history id is read from the current row, the same row as StaticID.
                lFrm.ServiceHistoryID = CLng(grdServiceDone.CurrentRow.Cells("svhID").Value)
                lFrm.ServiceHistory = odt_SerHistory
                lFrm.ShowDialog()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            lFrm.Dispose()
            lFrm = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Stores the svhID of the current row in the shared wl_SvhID for other methods of the form.
    ''' The value comes from CurrentRow, not from e.RowIndex.
    ''' </summary>
    Private Sub grdServiceDone_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdServiceDone.CellClick
        Try
            If grdServiceDone.RowCount > 0 Then
                wl_SvhID = CLng(grdServiceDone.Item("svhID", grdServiceDone.CurrentRow.Index).Value)
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub btnAddRegion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddRegion.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Single-instance pattern: while objfrmRegion holds a form, that form is brought
            ' forward instead of a second one being created.
            If IsNothing(objfrmRegion) Then
                objfrmRegion = New frmRegion
                objfrmRegion.MdiParent = ow_Main
                objfrmRegion.Show()
            Else
                objfrmRegion.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Reloads the region combo through wp_FillComboRegion, so regions added in the region window
    ''' become selectable without reopening this form.
    ''' </summary>
    Private Sub btnRefreshRegion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshRegion.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_FillComboRegion()
            cboRegion.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnAddWarrType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddWarrType.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Same single-instance pattern as the region button, using objfrmParameter.
            If IsNothing(objfrmParameter) Then
                objfrmParameter = New frmParameter
                objfrmParameter.MdiParent = ow_Main
                objfrmParameter.Show()
                ' The type is preselected only when the form is first created, and after Show, so
                ' the form's Load event has already run. Focusing an existing parameter window
                ' leaves its selected type unchanged.
                objfrmParameter.cboType.SelectedValue = esysParent.WarrantyType
            Else
                objfrmParameter.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Reloads the type combo through wp_FillComboType after new types have been added elsewhere.
    ''' </summary>
    Private Sub btnRefreshWarrType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshWarrType.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_FillComboType()
            cboType.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnCancelCard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelCard.Click
        Dim FrmCancelCard As New frmCancelCard
        Try
            ' A zero wl_SrnID blocks cancelling and sends focus back to the card number box. The
            ' dialog is created first, so the Finally block still disposes it.
            If wl_SrnID = 0 Then
                MsgBox("Please enter Card No. to Cancel", MsgBoxStyle.Exclamation, "ORGANiZER")
                txtCardNo.Focus()
                Exit Sub
            End If
            FrmCancelCard.SerialNoID = wl_SrnID
            FrmCancelCard.ShowDialog()
            ' The dialog's controls are read after ShowDialog returns and before disposal.
            ' Non-empty remarks are taken as the cue to show the cancel labels with the dialog's
            ' date and reason.
            If FrmCancelCard.txtCancelRemarks.Text <> "" Then
                lblCancelTitle.Visible = True
                lblCancelRemarks.Visible = True
                lblCancelRemarks.Text = "Cancelled Date : " & FrmCancelCard.dtpCancelDate.Text & vbNewLine & _
                "Cancelled Reason : " & vbNewLine & FrmCancelCard.txtCancelRemarks.Text
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            FrmCancelCard.Dispose()
            FrmCancelCard = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Builds the card search from the base query, one Contains condition for each non-empty text
    ''' field and an optional customer condition. The result is bound to grdCardNo, and then
    ''' wp_AddtblCardNo runs.
    ''' </summary>
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Dim ObjSrchCon As New ClsConditionBuilder
        Dim lSql As String
        Try
            ' The base query already has a WHERE clause, so every later condition, and the
            ' cancelled-date test, can be joined with AND. Rows whose srnCardNo is not above 0
            ' never appear.
            lSql = "SELECT srnID, srnCardNo, srnInstallationName, srnInstalledDate, srnAmcDate FROM SerialNo WHERE srnCardNo > 0"

            ObjSrchCon.BaseQuery = lSql

            ' A Nothing SelectedValue means no billing name is chosen, so no cusID filter is
            ' added.
            If IsNothing(cboBillingName_Search.SelectedValue) = False Then
                ObjSrchCon.Add("cusID", ClsConditionBuilder.ComparisionOperator.Equals, _
                ClsConditionBuilder.DataType.NumericType, cboBillingName_Search.SelectedValue, Nothing, True)
            End If
            If txtInstallationName_Search.Text <> "" Then
                ' The fields are checked in a fixed order, and the first one that fails sets its
                ' error and exits without querying. The grid keeps its old results, and the error
                ' marks of later fields are left as they were. For example, "ab*c" in the
                ' installation name stops the search at this field.
                If HasSpecialChr(txtInstallationName_Search.Text) Then
                    epCardNo.SetError(txtInstallationName_Search, "A search string cannot contain any of the following characters:" & vbNewLine & "',*,[,]")
                    Exit Sub
                Else
                    epCardNo.SetError(txtInstallationName_Search, "")
                    ObjSrchCon.Add("srnInstallationName", ClsConditionBuilder.ComparisionOperator.Contains, _
                    ClsConditionBuilder.DataType.StringType, txtInstallationName_Search.Text, Nothing, True)
                End If
            Else
                ' An empty field clears any error left on it by an earlier search.
                epCardNo.SetError(txtInstallationName_Search, "")
            End If

            If txtAdd_Search.Text <> "" Then
                If HasSpecialChr(txtAdd_Search.Text) Then
                    epCardNo.SetError(txtAdd_Search, "A search string cannot contain any of the following characters:" & vbNewLine & "',*,[,]")
                    Exit Sub
                Else
                    epCardNo.SetError(txtAdd_Search, "")
                    ObjSrchCon.Add("srnInstallationAddress", ClsConditionBuilder.ComparisionOperator.Contains, _
                    ClsConditionBuilder.DataType.StringType, txtAdd_Search.Text, Nothing, True)
                End If
            Else
                epCardNo.SetError(txtAdd_Search, "")
            End If

            If txtTelephone_Search.Text <> "" Then
                If HasSpecialChr(txtTelephone_Search.Text) Then
                    epCardNo.SetError(txtTelephone_Search, "A search string cannot contain any of the following characters:" & vbNewLine & "',*,[,]")
                    Exit Sub
                Else
                    epCardNo.SetError(txtTelephone_Search, "")
                    ObjSrchCon.Add("srnInstallationTelephone", ClsConditionBuilder.ComparisionOperator.Contains, _
                    ClsConditionBuilder.DataType.StringType, txtTelephone_Search.Text, Nothing, True)
                End If
            Else
                epCardNo.SetError(txtTelephone_Search, "")
            End If

            If txtModel_Search.Text <> "" Then
                If HasSpecialChr(txtModel_Search.Text) Then
                    epCardNo.SetError(txtModel_Search, "A search string cannot contain any of the following characters:" & vbNewLine & "',*,[,]")
                    Exit Sub
                Else
                    epCardNo.SetError(txtModel_Search, "")
                    ObjSrchCon.Add("srnModelName", ClsConditionBuilder.ComparisionOperator.Contains, _
                    ClsConditionBuilder.DataType.StringType, txtModel_Search.Text, Nothing, True)
                End If
            Else
                epCardNo.SetError(txtModel_Search, "")
            End If

            If txtBrand_Search.Text <> "" Then
                If HasSpecialChr(txtBrand_Search.Text) Then
                    epCardNo.SetError(txtBrand_Search, "A search string cannot contain any of the following characters:" & vbNewLine & "',*,[,]")
                    Exit Sub
                Else
                    epCardNo.SetError(txtBrand_Search, "")
                    ObjSrchCon.Add("srnBrandName", ClsConditionBuilder.ComparisionOperator.Contains, _
                    ClsConditionBuilder.DataType.StringType, txtBrand_Search.Text, Nothing, True)
                End If
            Else
                epCardNo.SetError(txtBrand_Search, "")
            End If

            If txtTon_Search.Text <> "" Then
                If HasSpecialChr(txtTon_Search.Text) Then
                    epCardNo.SetError(txtTon_Search, "A search string cannot contain any of the following characters:" & vbNewLine & "',*,[,]")
                    Exit Sub
                Else
                    epCardNo.SetError(txtTon_Search, "")
                    ObjSrchCon.Add("srnTon", ClsConditionBuilder.ComparisionOperator.Contains, _
                    ClsConditionBuilder.DataType.StringType, txtTon_Search.Text, Nothing, True)
                End If
            Else
                epCardNo.SetError(txtTon_Search, "")
            End If

            If txtSerialNo_Search.Text <> "" Then
                If HasSpecialChr(txtSerialNo_Search.Text) Then
                    epCardNo.SetError(txtSerialNo_Search, "A search string cannot contain any of the following characters:" & vbNewLine & "',*,[,]")
                    Exit Sub
                Else
                    epCardNo.SetError(txtSerialNo_Search, "")
                    ObjSrchCon.Add("srnSerialNumber", ClsConditionBuilder.ComparisionOperator.Contains, _
                    ClsConditionBuilder.DataType.StringType, txtSerialNo_Search.Text, Nothing, True)
                End If
            Else
                epCardNo.SetError(txtSerialNo_Search, "")
            End If

            If txtInstalledAt_Search.Text <> "" Then
                If HasSpecialChr(txtInstalledAt_Search.Text) Then
                    epCardNo.SetError(txtInstalledAt_Search, "A search string cannot contain any of the following characters:" & vbNewLine & "',*,[,]")
                    Exit Sub
                Else
                    epCardNo.SetError(txtInstalledAt_Search, "")
                    ObjSrchCon.Add("srnInstalledAt", ClsConditionBuilder.ComparisionOperator.Contains, _
                    ClsConditionBuilder.DataType.StringType, txtInstalledAt_Search.Text, Nothing, True)
                End If
            Else
                epCardNo.SetError(txtInstalledAt_Search, "")
            End If

            If txtRemarks_Search.Text <> "" Then
                If HasSpecialChr(txtRemarks_Search.Text) Then
                    epCardNo.SetError(txtRemarks_Search, "A search string cannot contain any of the following characters:" & vbNewLine & "',*,[,]")
                    Exit Sub
                Else
                    epCardNo.SetError(txtRemarks_Search, "")
                    ObjSrchCon.Add("srnRemarks", ClsConditionBuilder.ComparisionOperator.Contains, _
                    ClsConditionBuilder.DataType.StringType, txtRemarks_Search.Text, Nothing, True)
                End If
            Else
                epCardNo.SetError(txtRemarks_Search, "")
            End If

            ' With the checkbox unchecked, rows that have a srnCancelledDate are left out. With it
            ' checked, cancelled and active cards are both listed.
            If chkbxCancelCard_Search.CheckState = CheckState.Unchecked Then
                lSql = ObjSrchCon.GetQuery()
                lSql = lSql & " AND srnCancelledDate IS NULL"
            Else
                lSql = ObjSrchCon.GetQuery()
            End If

            lSql = lSql & " ORDER BY srnCardNo"
            ' The query is run by clsDataStore.Access.FillStatement, and its result is bound
            ' straight to the grid before wp_AddtblCardNo runs.
            grdCardNo.DataSource = clsDataStore.Access.FillStatement(lSql)

            wp_AddtblCardNo()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            lSql = Nothing
            ObjSrchCon = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' The Exit button only collapses the search group box. The form itself stays open.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Try
            uegbCardSearch.Expanded = False

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Unlike the typed-number path, a grid click skips the rights check when bg_Laptop is True.
    ''' The card number comes from the srnCardNo cell of the current row.
    ''' </summary>
    Private Sub grdCardNo_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdCardNo.CellClick
        Me.Cursor = Cursors.WaitCursor
        Try
            If grdCardNo.RowCount > 0 Then
                If bg_Laptop = False Then
                    wp_CheckRightsOnGridClick()
                End If
                wl_CardNo = CLng(grdCardNo.Item("srnCardNo", grdCardNo.CurrentRow.Index).Value)
                wp_Retrieve()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Repeats the grid-click load on every key release, so moving through rows with the arrow keys
    ''' loads each newly selected card. Keys that do not move the selection still cause a reload.
    ''' </summary>
    Private Sub grdCardNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdCardNo.KeyUp
        Me.Cursor = Cursors.WaitCursor
        Try
            If grdCardNo.RowCount > 0 Then
                If bg_Laptop = False Then
                    wp_CheckRightsOnGridClick()
                End If
                wl_CardNo = CLng(grdCardNo.Item("srnCardNo", grdCardNo.CurrentRow.Index).Value)
                wp_Retrieve()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub txtAMCExpiryDate_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAMCExpiryDate.TextChanged
        ' Blank text leaves the colour and font from the last non-blank value unchanged.
        If Trim(txtAMCExpiryDate.Text) <> "" Then
            ' An expiry strictly before today is shown bold red, and any other expiry is shown
            ' regular black.
            If CDate(txtAMCExpiryDate.Text) < Date.Today Then
                txtAMCExpiryDate.ForeColor = Color.Red
                ' A new Font object is made on every change rather than shared, each time with the
                ' same face and size and only the style changed.
                txtAMCExpiryDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Else
                txtAMCExpiryDate.ForeColor = Color.Black
                txtAMCExpiryDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            End If
        End If
    End Sub

    ''' <summary>
    ''' The button and the toolbar item both use objfrmNewAMC, so either opens the one instance or
    ''' focuses it.
    ''' </summary>
    Private Sub btnCreateNewCard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreateNewCard.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If IsNothing(objfrmNewAMC) Then
                objfrmNewAMC = New frmNewAMC
                objfrmNewAMC.MdiParent = ow_Main
                objfrmNewAMC.Show()
            Else
                objfrmNewAMC.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Clearing objfrmCardNo on close means an IsNothing check on it, like the ones in this file
    ''' for other windows, creates a new form instead of focusing this closed one.
    ''' </summary>
    Private Sub frmCardNo_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            objfrmCardNo = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Toolbar twin of btnCreateNewCard_Click, kept to one window through the same shared
    ''' objfrmNewAMC variable.
    ''' </summary>
    Private Sub tsbnewcard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbnewcard.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If IsNothing(objfrmNewAMC) Then
                objfrmNewAMC = New frmNewAMC
                objfrmNewAMC.MdiParent = ow_Main
                objfrmNewAMC.Show()
            Else
                objfrmNewAMC.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
End Class
End Namespace
