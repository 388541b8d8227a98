' Lists one department's serial-numbered items that have a card number and a delivery date, have
' no installation date, and use billing type 7. The user can filter that list, pick an item and
' finish its installation in a separate details dialog. On load the form checks rights, fills the
' grid and the product combo, and then styles the grid columns by position, so the SELECT column
' order must match those indexes and the cell names read elsewhere. Selecting a row copies its
' values into form fields, and the Install button passes them to the dialog and then resets them.
' Export copies the grid to a new Excel workbook, and Print opens one shared report window.
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports System.Runtime.InteropServices.Marshal
Imports System.Reflection.Assembly

Namespace Organizer
Public Class frmRetailBilling_Installation
    Implements ITransaction

#Region "Declarations"
    ''' <summary>
    ''' These five fields hold the row the user last selected, copied by the grid click and key
    ''' handlers. A zero wl_SrnID is how the Install button tells that no row has been picked.
    ''' </summary>
    Dim wl_SrnID As Long            'Serial Number ID
    Dim wl_ProID As Long            'Product ID
    Dim wl_CusID As Long            'Customer ID
    Dim wl_CardNo As Long           'Card No.
    Dim ws_Remarks As String        'Remarks
    ''' <summary>
    ''' These three flags are handed to the rights check in wp_CheckRightsOnLoad and read right
    ''' after it to enable the Install button and two toolstrip items.
    ''' </summary>
    Dim wb_Add As Boolean
    Dim wb_Edit As Boolean
    Dim wb_Print As Boolean
#End Region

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
    ''' Each helper catches its own errors and shows a message, so a failed grid query does not stop
    ''' the product combo from being filled.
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
    ''' Runs the grid's filter again, narrowed to the selected wl_SrnID, and uses only the billing
    ''' name to fill lblDisplay. If the record no longer matches, for example because it has since
    ''' been installed, no row comes back and the label keeps its earlier text.
    ''' </summary>
    Private Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
        Dim ls_sql As String
        Dim ldt_Data As New DataTable

        Try
            ls_sql = "SELECT s.srnID, s.proID, s.cusID, ph.pohDate, ph.pohBillingName, " & _
                    "p.proName, s.srnSerialNumber, s.srnCardNo, s.srnRemarks " & _
                    "FROM ((SerialNo AS s LEFT JOIN Product AS p ON s.proID = p.proID) LEFT JOIN poDetail AS pd ON s.podID = pd.podID) LEFT JOIN poHeader AS ph ON pd.pohID = ph.pohID " & _
                    "WHERE s.srnCardNo <> 0 AND s.srnDelivedDate IS NOT Null AND s.srnInstalledDate Is Null AND s.srnBillingType_lstID = 7 AND ph.depID = " & ObjectForm.comm_lw_depID & " AND SrnID = " & wl_SrnID & " " & _
                    "ORDER BY s.srnCardNo ASC"
            clsDataStore.Access.FillStatement(ls_sql, ldt_Data)
            If ldt_Data.Rows.Count > 0 Then
                ' The null check is needed because converting DBNull to the label's String text
                ' would throw.
                If ldt_Data.Rows(0).IsNull("pohBillingName") Then
                    lblDisplay.Text = ""
                Else
                    lblDisplay.Text = ldt_Data.Rows(0).Item("pohBillingName")
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ldt_Data = Nothing
            ls_sql = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' On a laptop the rights check is skipped and Install is simply disabled, so the toolstrip
    ''' items keep their designer state. wp_AddTableStyles must run after wp_Fill because it indexes
    ''' grid columns that only exist once the DataSource is set.
    ''' </summary>
    Private Sub frmRetailBilling_Installation_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Icon = My.Resources.GalbetiaLogo
            If bg_Laptop = False Then
                Call Me.wp_CheckRightsOnLoad()
            ElseIf bg_Laptop = True Then
                btnInstall.Enabled = False
            End If
            Call wp_Fill()
            wp_AddTableStyles()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

#Region "ToolStrip Button click events"
    ''' <summary>
    ''' The cursor is restored after the Try block, so it returns to the arrow even when the report
    ''' call fails, because the exception has already been caught.
    ''' </summary>
    Private Sub tsbPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPrint.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            wp_GetReport()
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
#End Region

#Region "Search"
    ''' <summary>
    ''' Builds the same base filter as wp_FillGridInstallation but without ORDER BY, so search
    ''' results are not sorted by card number. Each optional condition is appended to BaseQuery
    ''' through the builder, and the grid is rebound to the result.
    ''' </summary>
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Dim ls_sql As String
        Dim lo_sqlquery As New ClsConditionBuilder

        Try
            ls_sql = "SELECT s.srnID, s.proID, s.cusID, ph.pohDate, ph.pohBillingName, " & _
                    "p.proName, s.srnSerialNumber, s.srnCardNo, s.srnRemarks " & _
                    "FROM ((SerialNo AS s LEFT JOIN Product AS p ON s.proID = p.proID) LEFT JOIN poDetail AS pd ON s.podID = pd.podID) LEFT JOIN poHeader AS ph ON pd.pohID = ph.pohID " & _
                    "WHERE s.srnCardNo <> 0 AND s.srnDelivedDate IS NOT Null AND s.srnInstalledDate Is Null AND s.srnBillingType_lstID = 7 AND ph.depID = " & ObjectForm.comm_lw_depID & ""
            lo_sqlquery.BaseQuery = ls_sql

            'Product
            If cboSProduct.SelectedIndex <> -1 Then
                ' Only added when a product is chosen. wp_FillComboProduct leaves SelectedIndex at
                ' -1, so by default no product filter applies.
                lo_sqlquery.Add("s.proID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboSProduct.SelectedValue, Nothing, True)
            End If

            'Serial No.
            If txtSSerialNo.Text <> "" Then
                ' A rejected search string shows the error beside the textbox and exits without
                ' touching the grid. A valid or empty string clears any earlier error.
                If HasSpecialChr(txtSSerialNo.Text) = True Then
                    epRBInstallation.SetError(txtSSerialNo, "A search string cannot contain any of the following characters:" & vbCrLf & "',*,[,]")
                    Exit Sub
                Else
                    epRBInstallation.SetError(txtSSerialNo, "")
                    lo_sqlquery.Add("s.srnSerialNumber", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSSerialNo.Text, Nothing, True)
                End If
            Else
                epRBInstallation.SetError(txtSSerialNo, "")
            End If

            ls_sql = lo_sqlquery.GetQuery()
            grdRBInstallation.DataSource = clsDataStore.Access.FillStatement(ls_sql)
            ' Clearing the selection only changes the display. The selection fields keep the
            ' values of the last clicked row until another row is picked.
            grdRBInstallation.ClearSelection()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub
#End Region

#Region "Button Show All Click Events"
    ''' <summary>
    ''' Reloads the unfiltered, card-ordered list and clears the serial error. The product combo and
    ''' search text keep whatever they last held.
    ''' </summary>
    Private Sub btnShowAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowAll.Click
        Try
            Call wp_FillGridInstallation()
            epRBInstallation.SetError(txtSSerialNo, "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub
#End Region

#Region "DatagridView events"
    ''' <summary>
    ''' Reads the grid's current row rather than the clicked cell's row, so a header click re-reads
    ''' whichever row is current. A null ID cell throws when it is converted to Long and ends in the
    ''' message box with the fields only partly updated. Remarks go through Convert.ToString, so a
    ''' null becomes an empty string.
    ''' </summary>
    Private Sub grdRBInstallation_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdRBInstallation.CellClick
        Me.Cursor = Cursors.WaitCursor

        Try
            If grdRBInstallation.RowCount > 0 Then
                'Get the SrnID for Installation Process.
                wl_SrnID = grdRBInstallation.Item("srnID", grdRBInstallation.CurrentRow.Index).Value
                wl_ProID = grdRBInstallation.Item("proID", grdRBInstallation.CurrentRow.Index).Value
                wl_CusID = grdRBInstallation.Item("cusID", grdRBInstallation.CurrentRow.Index).Value
                wl_CardNo = grdRBInstallation.Item("srnCardNo", grdRBInstallation.CurrentRow.Index).Value
                ws_Remarks = Convert.ToString(grdRBInstallation.Item("srnRemarks", grdRBInstallation.CurrentRow.Index).Value)
                wp_Retrieve()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Repeats the click handler's copy so that arrow keys moving the current row also update the
    ''' selection. It runs on every key release, including keys that do not move the row, and each
    ''' time runs the wp_Retrieve query again.
    ''' </summary>
    Private Sub grdRBInstallation_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdRBInstallation.KeyUp
        Me.Cursor = Cursors.WaitCursor

        Try
            If grdRBInstallation.RowCount > 0 Then
                'Get the SrnID for Installation Process.
                wl_SrnID = grdRBInstallation.Item("srnID", grdRBInstallation.CurrentRow.Index).Value
                wl_ProID = grdRBInstallation.Item("proID", grdRBInstallation.CurrentRow.Index).Value
                wl_CusID = grdRBInstallation.Item("cusID", grdRBInstallation.CurrentRow.Index).Value
                wl_CardNo = grdRBInstallation.Item("srnCardNo", grdRBInstallation.CurrentRow.Index).Value
                ws_Remarks = Convert.ToString(grdRBInstallation.Item("srnRemarks", grdRBInstallation.CurrentRow.Index).Value)
                wp_Retrieve()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

#Region "Button Install Click Events"
    ''' <summary>
    ''' The dialog receives the fields copied from the selected row. ShowDialog blocks until it
    ''' closes, and the grid is then reloaded so it reflects whatever the dialog saved.
    ''' </summary>
    Private Sub btnInstall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInstall.Click
        Dim frmDetails As New frmInstallationDetails

        Try
            If wl_SrnID = 0 Then
                MsgBox("Please select a machine to finish Installation Process. ", MsgBoxStyle.Exclamation, "Select Machine. ")
            Else
                frmDetails.SerialID = wl_SrnID
                frmDetails.ProductID = wl_ProID
                frmDetails.CustomerID = wl_CusID
                frmDetails.CardNo = wl_CardNo
                frmDetails.Remarks = ws_Remarks
                frmDetails.ShowDialog()
                wp_FillGridInstallation()
                lblDisplay.Text = ""
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ' The Finally block runs on every path, including cancel and no selection. It resets
            ' all selection fields, and assigning Nothing makes the Long fields zero, so the user
            ' must pick a row again before the next install.
            frmDetails.Dispose()
            frmDetails = Nothing
            wl_CardNo = Nothing
            wl_CusID = Nothing
            wl_ProID = Nothing
            wl_SrnID = Nothing
            ws_Remarks = Nothing
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Clears the shared reference held in ObjectForm so it no longer points to this closed form.
    ''' </summary>
    Private Sub frmRetailBilling_Installation_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            ObjectForm.objfrmRBInstallation = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

#Region "User Defined Functions"
    Private Sub wp_FillGridInstallation()
        Dim ls_sql As String

        Try
            ' The department comes from ObjectForm.comm_lw_depID and is concatenated as a number.
            ' The filter and column list match wp_Retrieve and the search, so all three views
            ' return the same shape of table.
            ls_sql = "SELECT s.srnID, s.proID, s.cusID, ph.pohDate, ph.pohBillingName, p.proName, s.srnSerialNumber, s.srnCardNo, s.srnRemarks " & _
                    "FROM ((SerialNo AS s LEFT JOIN Product AS p ON s.proID = p.proID) LEFT JOIN poDetail AS pd ON s.podID = pd.podID) LEFT JOIN poHeader AS ph ON pd.pohID = ph.pohID " & _
                    "WHERE s.srnCardNo <> 0 AND s.srnDelivedDate IS NOT Null AND s.srnInstalledDate Is Null AND s.srnBillingType_lstID = 7 AND ph.depID = " & ObjectForm.comm_lw_depID & " " & _
                    "ORDER BY s.srnCardNo ASC"
            grdRBInstallation.DataSource = clsDataStore.Access.FillStatement(ls_sql)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ls_sql = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Column indexes follow the SELECT order: 0 srnID, 1 proID, 2 cusID, 3 pohDate, 4
    ''' pohBillingName, 5 proName, 6 srnSerialNumber, 7 srnCardNo, 8 srnRemarks. Adding or
    ''' reordering selected columns shifts every index here.
    ''' </summary>
    Private Sub wp_AddTableStyles()
        Try
            With grdRBInstallation
                'Hide the ID columns
                .Columns(0).Visible = False
                ' Hidden columns still hold their values, which is what lets the row handlers read
                ' proID and cusID by name.
                .Columns(1).Visible = False
                .Columns(2).Visible = False

                ' Set Column Style for DataGridView Property.

                'Column Style for Order Date
                .Columns(3).HeaderText = "Order Date"
                .Columns(3).Width = 87
                .Columns(3).Resizable = DataGridViewTriState.True
                .Columns(3).ReadOnly = True
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                'Column Style for Billing Name
                .Columns(4).HeaderText = "Billing Name"
                .Columns(4).Width = 120
                .Columns(4).Resizable = DataGridViewTriState.True
                .Columns(4).ReadOnly = True
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                'Column Style for Product Name
                .Columns(5).HeaderText = "Product"
                .Columns(5).Width = 160
                .Columns(5).Resizable = DataGridViewTriState.True
                .Columns(5).ReadOnly = True
                .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                'Column Style for Serial No.
                .Columns(6).HeaderText = "Serial No."
                .Columns(6).Width = 155
                .Columns(6).Resizable = DataGridViewTriState.True
                .Columns(6).ReadOnly = True
                .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                'Column Style for Card No.
                .Columns(7).HeaderText = "Card No."
                .Columns(7).Width = 95
                .Columns(7).Resizable = DataGridViewTriState.True
                .Columns(7).ReadOnly = True
                .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                'Column Style for Remarks
                .Columns(8).Visible = False
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub wp_FillComboProduct()
        Dim ls_sql As String
        Try
            ' Only active products are listed. The flag literal is whatever
            ' ClsValueParser.BooleanValue(True) returns, which keeps it in step with how that
            ' value is written elsewhere.
            ls_sql = "SELECT proID, proName " & _
                    "FROM Product " & _
                    "Where ProIsActive = " & ClsValueParser.BooleanValue(True) & " " & _
                    "ORDER BY proName"
            cboSProduct.DataSource = clsDataStore.Access.FillStatement(ls_sql)
            cboSProduct.DisplayMember = "proName"
            cboSProduct.ValueMember = "proID"
            If cboSProduct.Items.Count > 0 Then
                ' Binding a DataSource selects the first item. Resetting the index to -1 leaves
                ' the combo blank, so Search adds no product condition until the user chooses one.
                cboSProduct.SelectedIndex = -1
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ls_sql = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Copies the grid's current rows, which may be a search result rather than the full list, into
    ''' a new workbook. When the grid is empty it does nothing.
    ''' </summary>
    Private Sub wp_ExportToExcel()
        Dim lo_Excel As Excel.Application
        Dim lo_XlWorkBook As Workbook
        Dim lo_XlWorkSheet As Worksheet
        Dim ll_RowCat As Integer
        Dim row As DataGridViewRow

        Try
            If grdRBInstallation.RowCount > 0 Then
                lo_Excel = New Excel.ApplicationClass
                lo_XlWorkBook = lo_Excel.Workbooks.Add

                lo_XlWorkSheet = lo_XlWorkBook.Worksheets(1)

                With lo_XlWorkSheet
                    .Columns.ColumnWidth = 21.71
                    .Columns.AutoFit()
                    'Add Header Text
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

                    ' Row 1 holds the headers, so data starts at row 2. The third grid row, for
                    ' example, lands in row 4.
                    ll_RowCat = 2

                    For Each row In grdRBInstallation.Rows
                        ' Cells are read by column name, not by index, so this loop does not
                        ' depend on the positional styling in wp_AddTableStyles.
                        .Range("A" + ll_RowCat.ToString).Value = row.Cells("pohDate").Value
                        .Range("B" + ll_RowCat.ToString).Value = row.Cells("pohBillingName").Value
                        .Range("C" + ll_RowCat.ToString).Value = row.Cells("proName").Value
                        .Range("D" + ll_RowCat.ToString).Value = row.Cells("srnSerialNumber").Value
                        .Range("E" + ll_RowCat.ToString).Value = row.Cells("srnCardNo").Value
                        .Range("F" + ll_RowCat.ToString).Value = row.Cells("srnRemarks").Value
                        ll_RowCat = ll_RowCat + 1
                    Next

                    MsgBox("Data exported to Excel !", MsgBoxStyle.Information, "Export to Excel")
                    ' Excel is only shown after the confirmation box is dismissed.
                    lo_Excel.Visible = True

                    lo_Excel = Nothing
                    lo_XlWorkBook = Nothing
                    lo_XlWorkSheet = Nothing
                    row = Nothing
                End With
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' A profile ID of -1 skips the check entirely and leaves the Install button and toolstrip at
    ''' their designer state. Module number 20 is passed unchanged to wf_CheckModuleRights.
    ''' </summary>
    Private Sub wp_CheckRightsOnLoad()
        'MasterForm Specific:
        '=> Check "USER PROFILE RIGHTS" in "RBInstallation Module"
        Try
            If log_ProfileID <> -1 Then
                wf_CheckModuleRights(20, wb_Add, wb_Edit, wb_Print, False, False)
                'Add And Edit is considered at Once. So, Install button even if any one is True
                If wb_Add = True Or wb_Edit = True Then
                    btnInstall.Enabled = True
                Else
                    btnInstall.Enabled = False
                End If
                'Print and Excel
                If wb_Print = True Then
                    ' Toolstrip items are addressed by position, so adding or moving items in
                    ' tsRBInstallation changes which buttons these lines control.
                    Me.tsRBInstallation.Items(4).Enabled = True
                    Me.tsRBInstallation.Items(6).Enabled = True
                ElseIf wb_Print = False Then
                    Me.tsRBInstallation.Items(4).Enabled = False
                    Me.tsRBInstallation.Items(6).Enabled = False
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Only one report window is kept, through ObjectForm. The serial ID is passed only when that
    ''' window is created and may be zero if no row is selected. If the window is already open it is
    ''' only focused and keeps the ID it was created with.
    ''' </summary>
    Private Sub wp_GetReport()
        Try
            If IsNothing(ObjectForm.objfrmRBInstallationReport) Then
                ObjectForm.objfrmRBInstallationReport = New frmRB_InstallationReport
                ObjectForm.objfrmRBInstallationReport.wl_SrnID_RB_Installation = wl_SrnID
                ObjectForm.objfrmRBInstallationReport.MdiParent = My.Forms.frmMain
                ObjectForm.objfrmRBInstallationReport.Show()
            Else
                ObjectForm.objfrmRBInstallationReport.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

#End Region

End Class
End Namespace
