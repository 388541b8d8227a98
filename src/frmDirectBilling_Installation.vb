' Lists directly billed serial numbers that have been delivered but not yet installed for the
' current department, and opens an installation-details dialog for the one the user picks.
' Selecting a grid row by click or key-up copies the row's hidden IDs, card number and remarks
' into private fields. The install button hands those fields to the dialog, reloads the list and
' resets the fields to zero, so each install needs a fresh selection. On load, rights are checked,
' the grid is filled, then its columns are styled, then the product combo is filled. The product
' combo feeds a filtered search, and toolbar buttons export the grid to Excel or open a single
' report window.
Option Explicit On

Imports Microsoft.Office.Interop
Imports CrystalDecisions.CrystalReports.Engine


Namespace Organizer
Public Class frmDirectBilling_Installation
    Implements ITransaction

    'Declaration of Variables
    Private wl_SrnID As Long
    ''' <summary>
    ''' Together with wl_SrnID, these hold the selected row's values from grid columns 0, 1, 2, 7
    ''' and 8. A wl_SrnID of zero means nothing is selected.
    ''' </summary>
    Private wl_proID As Long
    Private wl_cusID As Long
    Private wl_CardNo As Long
    Private ws_Remarks As String
    ''' <summary>
    ''' Set by wp_CheckRightsOnLoad through wf_CheckModuleRights and then read to enable buttons;
    ''' they stay False when that check is skipped.
    ''' </summary>
    Private wb_Add As Boolean
    Private wb_Edit As Boolean
    Private wb_Print As Boolean

    ''' <summary>
    ''' The interface members below have empty bodies, so wf_Isvalid returns the Boolean default
    ''' False.
    ''' </summary>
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

    Private Sub wp_Fill() Implements ITransaction.wp_Fill
        Dim ls_sql As String

        Try
            ' Keeps rows with a nonzero card number, billing type list ID 1, a delivered date and
            ' no installed date. Because oh.depID is compared in the WHERE, serials with no
            ' matching order header fail the test, which makes that LEFT JOIN behave like an inner
            ' join. Unlike the retrieve and search queries, this one has no YearID filter. The
            ' select order matters: the grid handlers read columns 0, 1, 2, 7 and 8 by index.
            ls_sql = "SELECT s.srnID, od.proID, oh.cusId, oh.orhNumber, oh.orhDate, oh.orhBillingName, " & _
                "p.proName, s.srnCardNo, s.srnRemarks " & _
                "FROM ((SerialNo AS s LEFT JOIN Product AS p ON s.proID = p.proID) LEFT JOIN OrderDetail AS od ON s.ordID = od.ordID)" & _
                    " LEFT JOIN OrderHeader AS oh ON od.orhID = oh.orhID " & _
                "WHERE s.srnCardNo <> 0 AND s.srnBillingType_lstID = 1 AND s.srnDelivedDate Is Not Null" & _
                    " AND s.srnInstalledDate Is Null AND oh.depID = " & comm_lw_depID & "  ORDER BY srnCardNo ASC"

            ' Rebinding replaces the rows but leaves the selection fields untouched.
            grdDBInstallation.DataSource = clsDataStore.Access.FillStatement(ls_sql)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")

        Finally
            ls_sql = Nothing
        End Try

    End Sub

    Private Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
        Dim ls_sql As String
        Dim ldt_DBInstall As New DataTable

        Try
            ' This is the wp_Fill query narrowed to the selected wl_SrnID and the current YearID,
            ' and it is used only to show the billing name.
            ls_sql = "SELECT s.srnID, od.proID, oh.cusId, oh.orhNumber, oh.orhDate, oh.orhBillingName, " & _
                 "p.proName, s.srnCardNo, s.srnRemarks " & _
                 "FROM ((SerialNo AS s LEFT JOIN Product AS p ON s.proID = p.proID) LEFT JOIN OrderDetail AS od ON s.ordID = od.ordID)" & _
                     " LEFT JOIN OrderHeader AS oh ON od.orhID = oh.orhID " & _
                 "WHERE s.srnCardNo <> 0 AND s.srnBillingType_lstID = 1 AND s.srnDelivedDate Is Not Null" & _
                     " AND s.srnInstalledDate Is Null AND oh.depID = " & comm_lw_depID & _
                     " AND srnID = " & Me.wl_SrnID & _
                     " AND oh.YearID= " & comm_lw_YearID & " ORDER BY srnCardNo ASC"

            clsDataStore.Access.FillStatement(ls_sql, ldt_DBInstall)
            ' If the serial falls outside the current year, no row comes back and lblDisplay keeps
            ' its previous text.
            If ldt_DBInstall.Rows.Count > 0 Then

                ' A null billing name from the LEFT JOIN clears the label instead of failing in
                ' CStr.
                If ldt_DBInstall.Rows(0).IsNull("orhBillingName") Then
                    lblDisplay.Text = ""
                Else
                    lblDisplay.Text = CStr(ldt_DBInstall.Rows(0)("orhBillingName"))
                End If

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")

        Finally
            ldt_DBInstall = Nothing
            ls_sql = Nothing
        End Try

    End Sub


    Private Sub frmDirectBilling_Installation_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Me.Icon = My.Resources.GalbetiaLogo


            ' The rights check runs only off-laptop. On a laptop, install is disabled, while print
            ' and Excel keep their designer state.
            If Not bg_Laptop Then
                Call wp_CheckRightsOnLoad()
            Else
                If bg_Laptop Then
                    btnInstall.Enabled = False
                End If
            End If

            ' wp_Fill must run before wp_AddTableStyles, which indexes columns 0–8 that exist only
            ' once the table is bound. If the fill fails, styling throws and shows its own
            ' message.
            Call wp_Fill()
            Call wp_AddTableStyles()
            Call wp_FillComboPro()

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

    Private Sub btnInstall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInstall.Click
        Dim objFrmInstall As New frmInstallationDetails

        Try
            ' The Finally block below resets wl_SrnID after every attempt, so a second click
            ' without reselecting lands here.
            If wl_SrnID = 0 Then
                MsgBox("Please select an item to install", MsgBoxStyle.Exclamation, "ORGANiZER")
            Else
                'Pass Values
                objFrmInstall.SerialID = wl_SrnID
                objFrmInstall.ProductID = wl_proID
                objFrmInstall.CustomerID = wl_cusID
                objFrmInstall.CardNo = wl_CardNo
                objFrmInstall.Remarks = ws_Remarks

                ' The dialog is modal, so the reload below runs only after it closes. The reload
                ' drops any serial that now has an installed date.
                objFrmInstall.ShowDialog()
                Call wp_Fill()
                lblDisplay.Text = ""
            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")

        Finally
            ' These resets run on success, cancel or exception alike, and leave the form with no
            ' selection.
            objFrmInstall = Nothing
            wl_SrnID = 0
            wl_cusID = 0
            wl_CardNo = 0
            wl_proID = 0
            ws_Remarks = Nothing

        End Try
    End Sub

    Private Sub grdDBInstallation_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdDBInstallation.CellClick

        Try
            If grdDBInstallation.RowCount > 0 Then
                ' Values come from the current row by column position. A DBNull in any of these
                ' cells makes CLng or CStr throw, for example cusId from the LEFT JOIN or an empty
                ' remark. The message box then shows, and the fields set before the failing cell
                ' keep their new values.
                wl_SrnID = CLng(grdDBInstallation.Item(0, grdDBInstallation.CurrentRow.Index).Value)
                wl_proID = CLng(grdDBInstallation.Item(1, grdDBInstallation.CurrentRow.Index).Value)
                wl_cusID = CLng(grdDBInstallation.Item(2, grdDBInstallation.CurrentRow.Index).Value)
                wl_CardNo = CLng(grdDBInstallation.Item(7, grdDBInstallation.CurrentRow.Index).Value)
                ws_Remarks = CStr(grdDBInstallation.Item(8, grdDBInstallation.CurrentRow.Index).Value)
                ' Only the click path refreshes lblDisplay. Moving by keyboard updates the fields
                ' but leaves the previous billing name shown.
                Call wp_Retrieve()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")

        End Try

    End Sub

    Private Sub grdDBInstallation_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdDBInstallation.KeyUp
        Try
            If grdDBInstallation.RowCount > 0 Then
                ' Same capture as the click handler, so arrow-key moves also change which serial
                ' is installed or printed.
                wl_SrnID = CLng(grdDBInstallation.Item(0, grdDBInstallation.CurrentRow.Index).Value)
                wl_proID = CLng(grdDBInstallation.Item(1, grdDBInstallation.CurrentRow.Index).Value)
                wl_cusID = CLng(grdDBInstallation.Item(2, grdDBInstallation.CurrentRow.Index).Value)
                wl_CardNo = CLng(grdDBInstallation.Item(7, grdDBInstallation.CurrentRow.Index).Value)
                ws_Remarks = CStr(grdDBInstallation.Item(8, grdDBInstallation.CurrentRow.Index).Value)

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")

        End Try

    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Dim lobjClassFilter As New ClsConditionBuilder
        Dim ls_sql As String

        Try
            ' The base query adds the YearID filter but no ORDER BY. The conditions added below go
            ' through ClsConditionBuilder and come back from GetQuery.
            ls_sql = " SELECT s.srnID, od.proID, oh.cusId, oh.orhNumber, oh.orhDate, oh.orhBillingName, " & _
                "p.proName, s.srnCardNo, s.srnRemarks " & _
                "FROM ((SerialNo AS s LEFT JOIN Product AS p ON s.proID = p.proID) LEFT JOIN OrderDetail AS od ON s.ordID = od.ordID)" & _
                    " LEFT JOIN OrderHeader AS oh ON od.orhID = oh.orhID " & _
                "WHERE s.srnCardNo <> 0 AND s.srnBillingType_lstID = 1 AND s.srnDelivedDate Is Not Null" & _
                    " AND s.srnInstalledDate Is Null AND oh.depID = " & comm_lw_depID & " AND oh.YearID =  " & comm_lw_YearID & ""

            lobjClassFilter.BaseQuery = ls_sql

            ' An empty box adds no condition and clears its error marker.
            If Me.txtSDeliveryName.Text <> "" Then
                ' On a rejected character, the error provider marks the box and Exit Sub leaves
                ' the grid as it was. The Finally block still runs.
                If BasCommon.HasSpecialChr(Me.txtSDeliveryName.Text) = True Then
                    Me.epDBInstallation.SetError(Me.txtSDeliveryName, "A search string cannot contain any of the following characters:" & vbNewLine & "',*,[,]")
                    Exit Sub
                Else
                    Me.epDBInstallation.SetError(Me.txtSDeliveryName, "")
                    lobjClassFilter.Add("oh.orhDeliveryName", ClsConditionBuilder.ComparisionOperator.Contains, _
                                        ClsConditionBuilder.DataType.StringType, txtSDeliveryName.Text, Nothing, True)
                End If
            Else
                Me.epDBInstallation.SetError(Me.txtSDeliveryName, "")
            End If

            If Me.txtSBillingName.Text <> "" Then
                If BasCommon.HasSpecialChr(Me.txtSBillingName.Text) = True Then
                    Me.epDBInstallation.SetError(Me.txtSBillingName, "A search string cannot contain any of the following characters:" & vbNewLine & "',*,[,]")
                    Exit Sub
                Else
                    Me.epDBInstallation.SetError(Me.txtSBillingName, "")
                    lobjClassFilter.Add("oh.orhBillingName", ClsConditionBuilder.ComparisionOperator.Contains, _
                                        ClsConditionBuilder.DataType.StringType, txtSBillingName.Text, Nothing, True)
                End If
            Else
                Me.epDBInstallation.SetError(Me.txtSBillingName, "")
            End If
            ' SelectedIndex -1 means no product filter. wp_FillComboPro leaves the combo in that
            ' state after loading.
            If cboSProduct.SelectedIndex <> -1 Then
                lobjClassFilter.Add("od.proID", ClsConditionBuilder.ComparisionOperator.Equals, _
                ClsConditionBuilder.DataType.NumericType, cboSProduct.SelectedValue, Nothing, True)
            End If

            ls_sql = lobjClassFilter.GetQuery()

            grdDBInstallation.DataSource = clsDataStore.Access.FillStatement(ls_sql)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")

        Finally
            ls_sql = Nothing
            lobjClassFilter = Nothing
        End Try


    End Sub

    Private Sub btnShowAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowAll.Click
        Try
            ' Reloads the unfiltered, all-year list and clears the error markers. The search text
            ' boxes and product combo keep their values.
            Call wp_Fill()
            Me.epDBInstallation.SetError(Me.txtSDeliveryName, "")
            Me.epDBInstallation.SetError(Me.txtSBillingName, "")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub tsbExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbExcel.Click
        ' The cursor is restored after the Try block, so a failed export does not leave the wait
        ' cursor showing.
        Me.Cursor = Cursors.WaitCursor

        Try
            Call wp_ExportToExcel()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")

        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsbPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsbPrint.Click
        Try
            ' objfrmDBInstallationReport keeps the report to one open instance; a second click
            ' only focuses it.
            If IsNothing(objfrmDBInstallationReport) Then
                Dim frmIns As New frmDB_InstallationReport
                objfrmDBInstallationReport = frmIns
                ' This passes whatever serial is selected now, which is 0 if none was chosen or an
                ' install has just reset the fields.
                frmIns.wl_SrnID_DB_Installation = Me.wl_SrnID
                frmIns.MdiParent = My.Forms.frmMain
                frmIns.Show()
            Else
                objfrmDBInstallationReport.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")

        End Try
    End Sub

    Private Sub frmDirectBilling_Installation_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            ' This clears the objfrmDBInstallation reference when the form closes.
            objfrmDBInstallation = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

#Region "Private Methods"

    Private Sub wp_AddTableStyles()
        Try
            With Me.grdDBInstallation
                ' Columns 0–2 hold srnID, proID and cusId. They stay hidden but are still read by
                ' position in the selection handlers.
                .Columns(0).Visible = False

                .Columns(1).Visible = False

                .Columns(2).Visible = False

                .Columns(3).HeaderText = "Order No."
                .Columns(3).Width = 87
                .Columns(3).Resizable = DataGridViewTriState.True
                .Columns(3).ReadOnly = True
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(4).HeaderText = "Order Date"
                .Columns(4).Width = 120
                .Columns(4).Resizable = DataGridViewTriState.True
                .Columns(4).ReadOnly = True
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(5).HeaderText = "Billing Name"
                .Columns(5).Width = 160
                .Columns(5).Resizable = DataGridViewTriState.True
                .Columns(5).ReadOnly = True
                .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(6).HeaderText = "Product"
                .Columns(6).Width = 155
                .Columns(6).Resizable = DataGridViewTriState.True
                .Columns(6).ReadOnly = True
                .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(7).HeaderText = "Card No."
                .Columns(7).Width = 95
                .Columns(7).Resizable = DataGridViewTriState.True
                .Columns(7).ReadOnly = True
                .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                ' srnRemarks is hidden in the grid but still captured for the install dialog and
                ' exported to Excel.
                .Columns(8).Visible = False
            End With

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub wp_FillComboPro()
        Dim ls_sql As String

        Try
            ' ClsValueParser.BooleanValue supplies the True literal for the proIsActive test, so
            ' inactive products are not offered for search.
            ls_sql = "SELECT proID, proName FROM Product Where proIsActive = " & ClsValueParser.BooleanValue(True) & "  ORDER BY proName"
            cboSProduct.DataSource = clsDataStore.Access.FillStatement(ls_sql)
            cboSProduct.DisplayMember = "proName"
            cboSProduct.ValueMember = "proID"

            ' Binding a non-empty list selects the first item in WinForms. Resetting to -1 stops
            ' the search from silently filtering on that product.
            If cboSProduct.Items.Count > 0 Then
                cboSProduct.SelectedIndex = -1
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")

        Finally
            ls_sql = Nothing
        End Try
    End Sub

    Private Sub wp_ExportToExcel()

        Try
            ' With an empty grid, nothing happens and no message is shown.
            If grdDBInstallation.RowCount <> 0 Then

                Dim l_app As New Excel.Application
                Dim li_Row As Integer
                Dim l_workbook As Excel.Workbook
                Dim l_Worksheet As Excel.Worksheet

                l_workbook = l_app.Workbooks.Add
                l_Worksheet = l_workbook.Worksheets(1)

                ' Width and AutoFit are applied while the sheet is still empty, before any data is
                ' written.
                With l_Worksheet.Columns
                    .ColumnWidth = 21.71
                    .AutoFit()
                End With

                With l_Worksheet
                    .Range("A1").Value = "Order No."
                    .Range("A1").Font.Bold = True
                    .Range("B1").Value = "Order Date"
                    .Range("B1").Font.Bold = True
                    .Range("C1").Value = "Billing Name"
                    .Range("C1").Font.Bold = True
                    .Range("D1").Value = "Product"
                    .Range("D1").Font.Bold = True
                    .Range("E1").Value = "Card No."
                    .Range("E1").Font.Bold = True
                    .Range("F1").Value = "Remarks"
                    .Range("F1").Font.Bold = True

                    li_Row = 2
                    ' Cells are read by column name, so grid visibility and order do not matter
                    ' here. Row 1 is the header, so three grid rows land in rows 2–4.
                    For Each DGV_row As DataGridViewRow In grdDBInstallation.Rows
                        .Range("A" & li_Row.ToString).Value = DGV_row.Cells("orhNumber").Value
                        .Range("B" & li_Row.ToString).Value = DGV_row.Cells("orhDate").Value
                        .Range("C" & li_Row.ToString).Value = DGV_row.Cells("orhBillingName").Value
                        .Range("D" & li_Row.ToString).Value = DGV_row.Cells("proName").Value
                        .Range("E" & li_Row.ToString).Value = DGV_row.Cells("srnCardNo").Value
                        .Range("F" & li_Row.ToString).Value = DGV_row.Cells("srnRemarks").Value

                        li_Row += 1
                    Next

                End With
                MsgBox("Data exported to Excel !", MsgBoxStyle.Information, "Export to Excel")

                ' Excel is shown only after the message box. The references are then dropped,
                ' leaving the workbook open for the user.
                l_app.Visible = True

                l_app = Nothing
                l_workbook = Nothing
                l_Worksheet = Nothing
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub wp_CheckRightsOnLoad()
        '--------------------------
        'check User' rights
        'about the activities on this form
        '--------------------------

        Dim llo_cash As Long = 9
        ' These two receive the e-mail and delete rights, which this form does not use.
        Dim lb_delete As Boolean = False
        Dim lb_Email As Boolean = False

        Try

            'call the function that checks the rights
            If log_ProfileID <> -1 Then
                ' When log_ProfileID is -1 this block is skipped, and the install, print and Excel
                ' controls keep their designer state.
                Call wf_CheckModuleRights(llo_cash, wb_Add, wb_Edit, wb_Print, lb_Email, lb_delete)

                ' Either the add or the edit right is enough to install.
                If wb_Add = True Or wb_Edit = True Then
                    btnInstall.Enabled = True
                Else
                    btnInstall.Enabled = False
                End If

                ' Toolbar items are addressed by position (0 print, 6 Excel), so reordering or
                ' inserting toolbar items changes which buttons this toggles.
                If wb_Print = True Then
                    tsDBInstallation.Items(0).Enabled = True 'print
                    tsDBInstallation.Items(6).Enabled = True 'excel

                ElseIf wb_Print = False Then
                    tsDBInstallation.Items(0).Enabled = False
                    tsDBInstallation.Items(6).Enabled = False

                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")

        End Try

    End Sub

#End Region

End Class
End Namespace
