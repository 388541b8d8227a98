' Lists serial-numbered machines that have been delivered but not installed for the current
' department, and lets the user filter them, pick one and open an installation details dialog for
' it. Picking a grid row, by click or key, copies that row's IDs, card number and remarks into the
' form's fields. The install button hands those fields to frmInstallationDetails, then reloads the
' grid and clears them. The grid fill, the search and the single-row retrieve all share one base
' query, so the grid columns, the column styles and the Excel export depend on its column order
' and names. On load, user rights or the laptop flag decide which buttons are enabled.
Imports Microsoft.Office.Interop
Imports System.ComponentModel

Namespace Organizer
Public Class frmLocalBilling_Installation
    Implements ITransaction

    ''' <summary>
    ''' Selection state copied from the grid's current row by the CellClick and KeyUp handlers and
    ''' cleared in btnInstall_Click's Finally. Because a Long defaults to 0, a zero wl_SrnID means
    ''' no machine is selected.
    ''' </summary>
    Dim wl_SrnID As Long
    Dim wl_ProID As Long
    Dim wl_CusID As Long
    Dim wl_CardNo As Long
    Dim ws_Remarks As String
    ''' <summary>
    ''' Rights flags filled by wf_CheckModuleRights in wp_CheckRightsOnLoad. They keep their default
    ''' False on laptops or when log_ProfileID is -1, because that call is then skipped.
    ''' </summary>
    Dim wb_Add As Boolean
    Dim wb_Edit As Boolean
    Dim wb_Print As Boolean

#Region " Transactions "

    Private Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid


    End Function

    Private Sub wp_Add() Implements ITransaction.wp_Add


    End Sub

    Private Sub wp_Clear() Implements ITransaction.wp_Clear


    End Sub

    Private Sub wp_Delete() Implements ITransaction.wp_Delete


    End Sub

    Private Sub wp_Edit() Implements ITransaction.wp_Edit

    End Sub

    ''' <summary>
    ''' Called from the Load handler before wp_AddTableStyles, which sets up columns by index, so
    ''' the grid must already be bound for that styling to find columns 0 to 8.
    ''' </summary>
    Private Sub wp_Fill() Implements ITransaction.wp_Fill
        Try
            wp_FillGridInstallation()
            wp_FillComboProduct()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    ''' <summary>
    ''' Runs the grid query again, narrowed to wl_SrnID, only to show the row's billing name in
    ''' lblDisplay. If no row matches, the label keeps its previous text. A DBNull billing name
    ''' shows as an empty label.
    ''' </summary>
    Private Sub wp_Retrieve() Implements ITransaction.wp_Retrieve

        Dim dt As New DataTable
        Dim ls_sql As String

        Try
            ' Same filters as the grid: non-zero card number, a delivered date, no installed date,
            ' billing type list ID 2 and the department in comm_lw_depID. Only row 0 is read, so
            ' the ORDER BY has no effect on the result.
            ls_sql = "SELECT s.srnID, s.proID, s.cusID, ph.pohDate, ph.pohBillingName, p.proName, s.srnSerialNumber, s.srnCardNo, s.srnRemarks FROM ((SerialNo AS s LEFT JOIN Product AS p ON s.proID = p.proID) LEFT JOIN poDetail AS pd ON s.podID = pd.podID) LEFT JOIN poHeader AS ph ON pd.pohID = ph.pohID WHERE s.srnCardNo <> 0 AND s.srnDelivedDate IS NOT Null AND s.srnInstalledDate Is Null AND s.srnBillingType_lstID = 2 AND ph.depID = " & comm_lw_depID & " AND SrnID =" & wl_SrnID & " ORDER BY s.srnCardNo ASC"
            clsDataStore.Access.FillStatement(ls_sql, dt)
            If dt.Rows.Count > 0 Then
                If dt.Rows(0).IsNull("pohBillingName") Then
                    lblDisplay.Text = ""
                Else
                    lblDisplay.Text = dt.Rows(0).Item("pohBillingName")

                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            dt = Nothing
            ls_sql = Nothing
        End Try

    End Sub

#End Region

#Region "Form Events"

    ''' <summary>
    ''' On a laptop the install button is always disabled and rights are not checked. Otherwise
    ''' wp_CheckRightsOnLoad sets the buttons. Data is loaded before the styles are applied because
    ''' the styling indexes the bound columns.
    ''' </summary>
    Private Sub frmLocalBilling_Installation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Me.Icon = My.Resources.GalbetiaLogo
            If bg_Laptop = False Then
                wp_CheckRightsOnLoad()
            ElseIf bg_Laptop = True Then
                btnInstall.Enabled = False
            End If
            wp_Fill()
            wp_AddTableStyles()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub tsbPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPrint.Click

        ' The cursor is reset after the Try block, so it returns to the arrow even when the report
        ' fails to open.
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_PrintReports()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsbExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbExcel.Click

        Me.Cursor = Cursors.WaitCursor
        Try
            wp_ExportToExcel()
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
    ''' Starts from the grid's base query without its ORDER BY and lets ClsConditionBuilder append
    ''' the optional product and serial-number conditions. For example, choosing a product and
    ''' typing a partial serial gives rows for that product whose serial number contains the typed
    ''' text.
    ''' </summary>
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click

        Dim lobj_ClsConditionBuilder As New ClsConditionBuilder
        Dim ls_sql As String

        Try
            ls_sql = "SELECT s.srnID, s.proID, s.cusID, ph.pohDate, ph.pohBillingName, p.proName, s.srnSerialNumber, s.srnCardNo, s.srnRemarks FROM ((SerialNo AS s LEFT JOIN Product AS p ON s.proID = p.proID) LEFT JOIN poDetail AS pd ON s.podID = pd.podID) LEFT JOIN poHeader AS ph ON pd.pohID = ph.pohID WHERE s.srnCardNo <> 0 AND s.srnDelivedDate IS NOT Null AND s.srnInstalledDate Is Null AND s.srnBillingType_lstID = 2 AND ph.depID = " & comm_lw_depID & ""
            lobj_ClsConditionBuilder.BaseQuery = ls_sql

            ' SelectedIndex -1 means no product is chosen. wp_FillComboProduct resets the combo to
            ' -1 after binding, so a fresh form searches all products.
            If cboSProduct.SelectedIndex <> -1 Then
                lobj_ClsConditionBuilder.Add("s.proID", ClsConditionBuilder.ComparisionOperator.Equals, _
                                            ClsConditionBuilder.DataType.NumericType, cboSProduct.SelectedValue, Nothing, True)
            End If

            If txtSSerialNo.Text <> "" Then
                ' When the text contains a rejected character, the error provider marks the box
                ' and the handler exits before querying, so the grid keeps its current rows. Valid
                ' or empty text clears that mark.
                If HasSpecialChr(txtSSerialNo.Text) = True Then
                    epLBInstallation.SetError(txtSSerialNo, "A search string cannot contain any of the following characters:" & vbNewLine & "',*,[,]")
                    Exit Sub
                Else
                    epLBInstallation.SetError(txtSSerialNo, "")
                    lobj_ClsConditionBuilder.Add("s.srnSerialNumber", ClsConditionBuilder.ComparisionOperator.Contains, _
                                                 ClsConditionBuilder.DataType.StringType, txtSSerialNo.Text, Nothing, True)
                End If
            Else
                epLBInstallation.SetError(txtSSerialNo, "")
            End If

            ls_sql = lobj_ClsConditionBuilder.GetQuery()
            grdLBInstallation.DataSource = clsDataStore.Access.FillStatement(ls_sql)
            ' Clearing the selection stops the first result row from looking picked. The wl_
            ' fields are only set by CellClick or KeyUp.
            grdLBInstallation.ClearSelection()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    Private Sub btnShowAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowAll.Click

        Try
            wp_FillGridInstallation()
            ' Clears any serial-number error left by an earlier rejected search, since the full
            ' list no longer depends on that text.
            epLBInstallation.SetError(txtSSerialNo, "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    ''' <summary>
    ''' Copies the current row into the selection fields. A DBNull cusID becomes 0 and a DBNull
    ''' srnRemarks becomes Nothing. wp_Retrieve then updates the billing name label.
    ''' </summary>
    Private Sub grdLBInstallation_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdLBInstallation.CellClick
        Me.Cursor = Cursors.WaitCursor
        Try
            If grdLBInstallation.RowCount > 0 Then
                wl_SrnID = grdLBInstallation.Item("srnID", grdLBInstallation.CurrentRow.Index).Value

                wl_ProID = grdLBInstallation.Item("proID", grdLBInstallation.CurrentRow.Index).Value

                wl_CusID = If(IsDBNull(grdLBInstallation.Item("cusID", grdLBInstallation.CurrentRow.Index).Value), 0L, grdLBInstallation.Item("cusID", grdLBInstallation.CurrentRow.Index).Value)

                wl_CardNo = grdLBInstallation.Item("srnCardNo", grdLBInstallation.CurrentRow.Index).Value

                ws_Remarks = If(IsDBNull(grdLBInstallation.Item("srnRemarks", grdLBInstallation.CurrentRow.Index).Value), Nothing, grdLBInstallation.Item("srnRemarks", grdLBInstallation.CurrentRow.Index).Value)

                wp_Retrieve()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Copies the same fields as CellClick so arrow-key moves also change the selection. It does
    ''' not call wp_Retrieve, so lblDisplay is not refreshed by key moves.
    ''' </summary>
    Private Sub grdLBInstallation_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdLBInstallation.KeyUp
        Me.Cursor = Cursors.WaitCursor
        Try
            If grdLBInstallation.RowCount > 0 Then
                wl_SrnID = grdLBInstallation.Item("srnID", grdLBInstallation.CurrentRow.Index).Value

                wl_ProID = grdLBInstallation.Item("proID", grdLBInstallation.CurrentRow.Index).Value

                wl_CusID = If(IsDBNull(grdLBInstallation.Item("cusID", grdLBInstallation.CurrentRow.Index).Value), 0L, grdLBInstallation.Item("cusID", grdLBInstallation.CurrentRow.Index).Value)

                wl_CardNo = grdLBInstallation.Item("srnCardNo", grdLBInstallation.CurrentRow.Index).Value

                ws_Remarks = If(IsDBNull(grdLBInstallation.Item("srnRemarks", grdLBInstallation.CurrentRow.Index).Value), Nothing, grdLBInstallation.Item("srnRemarks", grdLBInstallation.CurrentRow.Index).Value)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub btnInstall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInstall.Click

        Dim lobj_LBInstallationDetails As New frmInstallationDetails

        Try
            ' For a Long, comparing with Nothing is comparing with 0, so this blocks installing
            ' until a row has been picked since load or since the last install.
            If wl_SrnID = Nothing Then
                MsgBox("Please select a machine to finish Installation Process. ", MsgBoxStyle.Exclamation, "Select Machine. ")
                Exit Sub
            End If

            lobj_LBInstallationDetails.SerialID = wl_SrnID
            lobj_LBInstallationDetails.ProductID = wl_ProID
            lobj_LBInstallationDetails.CustomerID = wl_CusID
            lobj_LBInstallationDetails.CardNo = wl_CardNo
            lobj_LBInstallationDetails.Remarks = ws_Remarks

            ' The dialog is modal, so the grid reload below runs only after it closes and shows
            ' whatever the dialog saved.
            lobj_LBInstallationDetails.ShowDialog()

            wp_FillGridInstallation()
            lblDisplay.Text = ""

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ' Runs on success and on error, so every install needs a fresh row selection. This
            ' also resets wl_SrnID to 0 for the install guard.
            lobj_LBInstallationDetails = Nothing
            wl_CardNo = Nothing
            wl_CusID = Nothing
            wl_ProID = Nothing
            wl_SrnID = Nothing
            ws_Remarks = Nothing
        End Try


    End Sub

    Private Sub frmLocalBilling_Installation_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            ' Clearing this shared reference lets the next request create a new form.
            ' wp_PrintReports uses the same IsNothing pattern for its report window.
            objfrmLBInstallation = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Loads the full filtered list, ordered by card number, into the grid. This method is used on
    ''' load, by Show All and after each install.
    ''' </summary>
    Private Sub wp_FillGridInstallation()
        Dim ls_sql As String

        Try
            ls_sql = "SELECT s.srnID, s.proID, s.cusID, ph.pohDate, ph.pohBillingName, p.proName, s.srnSerialNumber, s.srnCardNo, s.srnRemarks FROM ((SerialNo AS s LEFT JOIN Product AS p ON s.proID = p.proID) LEFT JOIN poDetail AS pd ON s.podID = pd.podID) LEFT JOIN poHeader AS ph ON pd.pohID = ph.pohID WHERE s.srnCardNo <> 0 AND s.srnDelivedDate IS NOT Null AND s.srnInstalledDate Is Null AND s.srnBillingType_lstID = 2 AND ph.depID = " & comm_lw_depID & " ORDER BY s.srnCardNo ASC"
            grdLBInstallation.DataSource = clsDataStore.Access.FillStatement(ls_sql)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ls_sql = Nothing
        End Try


    End Sub

    ''' <summary>
    ''' Column indices follow the SELECT order: srnID, proID, cusID, pohDate, pohBillingName,
    ''' proName, srnSerialNumber, srnCardNo, srnRemarks. Any change to that SELECT must be matched
    ''' here. The ID columns and remarks stay bound but hidden so the row handlers and the export
    ''' can still read them by name.
    ''' </summary>
    Private Sub wp_AddTableStyles()

        Try

            With grdLBInstallation

                .Columns(0).Visible = False
                .Columns(1).Visible = False
                .Columns(2).Visible = False

                .Columns(3).HeaderText = "Order Date"
                .Columns(3).Width = 87
                .Columns(3).Resizable = DataGridViewTriState.True
                .Columns(3).ReadOnly = DataGridViewTriState.True
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(4).HeaderText = "Billing Name"
                .Columns(4).Width = 120
                .Columns(4).Resizable = DataGridViewTriState.True
                .Columns(4).ReadOnly = DataGridViewTriState.True
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(5).HeaderText = "Product"
                .Columns(5).Width = 160
                .Columns(5).Resizable = DataGridViewTriState.True
                .Columns(5).ReadOnly = DataGridViewTriState.True
                .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(6).HeaderText = "Serial No."
                .Columns(6).Width = 155
                .Columns(6).Resizable = DataGridViewTriState.True
                .Columns(6).ReadOnly = DataGridViewTriState.True
                .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(7).HeaderText = "Card No."
                .Columns(7).Width = 95
                .Columns(7).Resizable = DataGridViewTriState.True
                .Columns(7).ReadOnly = DataGridViewTriState.True
                .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(8).Visible = False

            End With

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    Private Sub wp_FillComboProduct()
        Dim ls_sql As String

        Try
            ' Only active products are listed. ClsValueParser.BooleanValue(True) supplies the form
            ' of True that is placed into the SQL text.
            ls_sql = "SELECT proID, proName FROM Product Where ProIsActive = " & ClsValueParser.BooleanValue(True) & " ORDER BY proName"
            cboSProduct.DataSource = clsDataStore.Access.FillStatement(ls_sql)
            cboSProduct.DisplayMember = "proName"
            cboSProduct.ValueMember = "proID"
            If cboSProduct.Items.Count > 0 Then
                ' After binding, the combo would show the first product. Resetting the index to -1
                ' keeps btnSearch from applying a product filter the user never chose.
                cboSProduct.SelectedIndex = -1
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ls_sql = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Does nothing when the grid is empty. Otherwise it starts a new Excel instance, writes bold
    ''' headers in row 1 and copies grid rows from row 2 by column name. Remarks are exported even
    ''' though the grid hides them.
    ''' </summary>
    Private Sub wp_ExportToExcel()
        Try
            If grdLBInstallation.RowCount > 0 Then
                Dim app As Excel.Application
                app = New Excel.ApplicationClass()

                Dim book As Excel.Workbook
                book = app.Workbooks.Add

                Dim sheet As Excel.Worksheet
                sheet = CType(book.Worksheets(1), Excel.Worksheet)

                With sheet
                    .Columns.ColumnWidth = 21.71
                    .Columns.AutoFit()

                    .Range("A1").Value = "Order Date"
                    .Range("A1").Font.Bold = True

                    .Range("B1").Value = "Billing Name"
                    .Range("B1").Font.Bold = True

                    .Range("C1").Value = "Product"
                    .Range("C1").Font.Bold = True

                    .Range("D1").Value = "Serial No."
                    .Range("D1").Font.Bold = True

                    .Range("E1").Value = "Card No."
                    .Range("E1").Font.Bold = True

                    .Range("F1").Value = "Remarks"
                    .Range("F1").Font.Bold = True


                    Dim i As Integer
                    ' Worksheet row counter. Headers take row 1, so the first grid row goes to row
                    ' 2 and the third grid row goes to row 4.
                    i = 2
                    Dim dr As DataGridViewRow

                    For Each dr In grdLBInstallation.Rows
                        .Range("A" & i.ToString).Value = dr.Cells("pohDate").Value
                        .Range("B" & i.ToString).Value = dr.Cells("pohBillingName").Value
                        .Range("C" & i.ToString).Value = dr.Cells("proName").Value
                        .Range("D" & i.ToString).Value = dr.Cells("srnSerialNumber").Value
                        .Range("E" & i.ToString).Value = dr.Cells("srnCardNo").Value
                        .Range("F" & i.ToString).Value = dr.Cells("srnRemarks").Value
                        i = i + 1
                    Next

                    MsgBox("Data exported to Excel !", MsgBoxStyle.Information, "Export to Excel")
                    ' Excel is shown only after every row is written and the message is dismissed.
                    ' Clearing the local references leaves the open workbook for the user.
                    app.Visible = True
                    app = Nothing
                    book = Nothing
                    sheet = Nothing
                    dr = Nothing
                End With

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Skipped when log_ProfileID is -1, so every control keeps its designer state. Either the add
    ''' or the edit right enables installing, and the print right gates both toolbar items.
    ''' </summary>
    Private Sub wp_CheckRightsOnLoad()
        Try
            If log_ProfileID <> -1 Then

                wf_CheckModuleRights(16, wb_Add, wb_Edit, wb_Print, False, False)

                If wb_Add = True Or wb_Edit = True Then
                    btnInstall.Enabled = True
                Else
                    btnInstall.Enabled = False
                End If

                If wb_Print = True Then
                    ' Toolbar items are addressed by position, so reordering tsLBInstallation
                    ' changes which buttons the print right controls.
                    tsLBInstallation.Items(4).Enabled = True
                    tsLBInstallation.Items(6).Enabled = True
                ElseIf wb_Print = False Then
                    tsLBInstallation.Items(4).Enabled = False
                    tsLBInstallation.Items(6).Enabled = False
                End If

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    ''' <summary>
    ''' Keeps a single report window open at a time. wl_SrnID is passed only when the window is
    ''' created, so focusing an existing window does not update it to the current selection, and
    ''' with no selection it receives 0.
    ''' </summary>
    Private Sub wp_PrintReports()

        Try
            If IsNothing(objfrmLBInstallationReport) Then
                objfrmLBInstallationReport = New frmLB_InstallationReport
                objfrmLBInstallationReport.wl_SrnID_LB_Installation = wl_SrnID
                objfrmLBInstallationReport.MdiParent = ow_Main
                objfrmLBInstallationReport.Show()
            Else : objfrmLBInstallationReport.Focus()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

End Class
End Namespace
