' Lists open service calls in a grid and lets the user act on the selected one. These are
' ServiceHistory rows with no completion date, and they are either complaint-based or direct
' service records. A cell click stores the row's svhId in wl_SvhID. The Solved, Pending and Change
' Technician buttons pass that ID to a modal dialog, then either drop the row locally or reload
' the grid, and each resets wl_SvhID to 0 in its Finally block. odt_Service is the one table
' shared by the grid, the refresh query and the search. Column styling depends on the fixed column
' order of the UNION ALL queries, and user rights, a laptop flag and the edition value decide
' which buttons, columns and search fields are enabled or shown.
Namespace Organizer
Public Class frmServiceSolved
    Implements ITransaction

#Region "Properties"

    ''' <summary>
    ''' wl_SvhID holds the svhId of the clicked row, and 0 means nothing is selected. The action
    ''' buttons refuse to run on 0, and every action, search and refresh sets it back to 0.
    ''' </summary>
    Private wl_SvhID, wl_CusID As Long
    ''' <summary>
    ''' The three rights flags start False and are only read after wf_CheckModuleRights runs in
    ''' wp_CheckRightsOnLoad.
    ''' </summary>
    Private wb_Add, wb_Edit, wb_Print As Boolean
    ''' <summary>
    ''' odt_Service is the table the grid is bound to. wp_FillGridServiceSolved refills this same
    ''' instance, btnSearch_Click replaces it with a new table, and btnSolved_Click deletes rows
    ''' from it in place.
    ''' </summary>
    Private odt_Service As New DataTable
    Private ws_SolvedDate As String


    ''' <summary>
    ''' btnSolved_Click reads the backing field after the details dialog closes, and a non-empty
    ''' value makes it remove the solved row from the grid without re-querying. Nothing in this form
    ''' clears the field.
    ''' </summary>
    Public Property SolvedDate() As String
        Get
            Return ws_SolvedDate
        End Get
        Set(ByVal Value As String)
            ws_SolvedDate = Value
        End Set
    End Property

#End Region
    
#Region "Methods"

#Region "Interface Implementation"

    ''' <summary>
    ''' Nothing is assigned to the function result, so it returns False, the Boolean default.
    ''' </summary>
    Private Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
        'No Validations
    End Function

    Private Sub wp_Add() Implements ITransaction.wp_Add
        'No Implementation
    End Sub

    Private Sub wp_Clear() Implements ITransaction.wp_Clear
        'No Implementation
    End Sub

    Private Sub wp_Delete() Implements ITransaction.wp_Delete
        'No Implementation
    End Sub

    Private Sub wp_Edit() Implements ITransaction.wp_Edit
        'No Implementation
    End Sub

    Private Sub wp_Fill() Implements ITransaction.wp_Fill
        'No Implementation
    End Sub

    Private Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
        'No Implementation
    End Sub

#End Region

    ''' <summary>
    ''' The grid is filled before wp_AddTblStyles runs because the styling addresses columns by
    ''' index. Those columns only exist once the DataSource is bound. If the order were reversed,
    ''' Columns(0) would throw and the error box would appear.
    ''' </summary>
    Private Sub frmServiceSolved_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Icon = My.Resources.GalbetiaLogo

            'User Rights Management
            If ModLogin.bg_Laptop = False Then
                ' When the machine is not a laptop, user rights decide whether the buttons are
                ' enabled. On a laptop the three action buttons are always disabled and no rights
                ' check is made.
                wp_CheckRightsOnLoad()
            ElseIf ModLogin.bg_Laptop = True Then
                btnSolved.Enabled = False
                btnPending.Enabled = False
                btnChangeTechnician.Enabled = False
            End If

            wp_FillGridServiceSolved()
            wp_AddTblStyles()
            wp_FillComboEmployee()
            ' wp_SetControlEdition runs last so its Visible and Location changes for the lower
            ' editions are applied after the rights check has set Enabled. The two settings are
            ' independent, so a button can be enabled but hidden.
            wp_SetControlEdition()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub tsbCallSlip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbCallSlip.Click
        ' The cursor is reset after the Try block. This is reached even on failure because the
        ' exception is caught and shown rather than rethrown.
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_GetCallSlip()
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
    ''' A cell click records the row's svhId and puts its compName cell in lblDisplay. Because a
    ''' UNION ALL takes its column names from the first SELECT, service rows expose the installation
    ''' name under compName, and that name is what the label shows for them.
    ''' </summary>
    Private Sub grdSolved_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdSolved.CellClick
        Try
            If Me.grdSolved.RowCount > 0 Then
                wl_SvhID = CLng(Me.grdSolved.Item("svhID", Me.grdSolved.CurrentRow.Index).Value)
                Me.lblDisplay.Text = CStr(grdSolved.Item("compName", Me.grdSolved.CurrentRow.Index).Value)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' The dialog receives the selected ID. If SolvedDate is set afterwards, the row is deleted
    ''' locally instead of reloading the whole grid, so any other changes in the database are not
    ''' picked up until the next refresh.
    ''' </summary>
    Private Sub btnSolved_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSolved.Click
        Dim frmSolvedDetails As New frmSolvedDetails
        Try
            If wl_SvhID = 0 Then
                epServiceSolved.SetError(grdSolved, "Please select a Record")
            Else
                epServiceSolved.SetError(grdSolved, "")
                frmSolvedDetails.ServiceHistoryID = wl_SvhID
                frmSolvedDetails.ShowDialog()
                If ws_SolvedDate <> "" Then

                    'To Remove Record from DataTable
                    odt_Service.PrimaryKey = New DataColumn() {odt_Service.Columns("svhId")}
                    ' Find returns Nothing when no row has that key, and IndexOf(Nothing) then
                    ' gives -1, which is the case handled by the empty branch.
                    Dim loRow As DataRow = odt_Service.Rows.Find(wl_SvhID)
                    Dim liRowIndex As Long = odt_Service.Rows.IndexOf(loRow)

                    If liRowIndex = -1 Then
                        'Row not present
                    Else
                        ' Delete only marks the row. AcceptChanges then removes it from the table
                        ' so it disappears from the bound grid.
                        loRow.Delete()
                        odt_Service.AcceptChanges()
                        grdSolved.DataSource = odt_Service
                        grdSolved.ClearSelection()
                        lblDisplay.Text = ""
                    End If

                End If

                'To Make Invisible any selected rows
                Me.grdSolved.ClearSelection()
                Me.lblDisplay.Text = ""
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ' Resetting the ID here means the next button press needs a new cell click, even if
            ' the dialog was cancelled or an error occurred.
            wl_SvhID = 0
            frmSolvedDetails = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' The pending dialog is pre-filled with the current row's svhPendingReason, and a database
    ''' null becomes an empty string. Whatever the dialog does, the grid is then re-queried in full,
    ''' since the row may have changed.
    ''' </summary>
    Private Sub btnPending_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPending.Click
        Dim frmPendDetails As New frmPendingDetails
        Try
            If wl_SvhID = 0 Then
                epServiceSolved.SetError(grdSolved, "Please select a Record")
            Else
                epServiceSolved.SetError(grdSolved, "")
                frmPendDetails.ServiceHistoryID = wl_SvhID
                ' This reads the grid's current row, not the row whose ID is stored in wl_SvhID.
                ' The two match only while the current row has not moved since the last cell
                ' click.
                If IsDBNull(grdSolved.Item("svhPendingReason", Me.grdSolved.CurrentRow.Index).Value) Then
                    frmPendDetails.txtPendingRemarks.Text = ""
                Else
                    frmPendDetails.txtPendingRemarks.Text = CStr(grdSolved.Item("svhPendingReason", Me.grdSolved.CurrentRow.Index).Value)
                End If
                frmPendDetails.ShowDialog()

                'Refill Grid
                wp_FillGridServiceSolved()
                'To Make Invisible any selected rows
                Me.grdSolved.ClearSelection()
                Me.lblDisplay.Text = ""
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            frmPendDetails = Nothing
            wl_SvhID = 0
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as the pending action: pass the ID, show the dialog modally, then reload the grid
    ''' so the technician column reflects any change.
    ''' </summary>
    Private Sub btnChangeTechnician_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChangeTechnician.Click
        Dim frmChangeTechnician As New frmChangeTechnician
        Try
            If wl_SvhID = 0 Then
                epServiceSolved.SetError(grdSolved, "Please select a Record")
            Else
                epServiceSolved.SetError(grdSolved, "")
                frmChangeTechnician.ServiceHistoryID = wl_SvhID
                frmChangeTechnician.ShowDialog()

                'Refill Grid
                wp_FillGridServiceSolved()
                'To Make Invisible any selected rows
                Me.grdSolved.ClearSelection()
                Me.lblDisplay.Text = ""
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            wl_SvhID = 0
            frmChangeTechnician = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' The search builds two filtered queries, one over complaint-based records (compID &lt;&gt; 0)
    ''' and one over direct service records (compID = 0). Each has its own condition builder, and
    ''' every filter the user sets is added to both where a matching column exists. The final SQL is
    ''' then chosen from the checkbox and the complaint-number filter.
    ''' </summary>
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Dim lsSqlstr As String
        Dim lsComplaintSql As String
        Dim lsServiceSql As String
        Dim lsSvhSql As New ClsConditionBuilder
        Dim lsCompSql As New ClsConditionBuilder

        lsSqlstr = ""

        Try
            ' The complaint query has no date limit of its own; the date condition is added below.
            ' It returns '' for the serial number, and Make is built from the parent company,
            ' product and capacity names.
            lsComplaintSql = "SELECT svh.svhId, svh.svhAssigned_empId, svh.svhAssignedDate AS SrvAssignedDate, emp.empName, com.compNumber, com.compDate AS svhDate ,'Complaint' as Type, com.compName, com.compCardNo as CardNo , ParentCompany.pcoName+'-'+Product.proName+'-'+sysChild.lstName AS Make, '' AS srnSerialNumber, svh.svhPendingReason" & _
            " FROM (((((ServiceHistory AS svh LEFT JOIN Complain AS com ON svh.compID = com.compId) LEFT JOIN employee AS emp ON svh.svhAssigned_empId = emp.empID)  LEFT JOIN SerialNo ON svh.srnID = SerialNo.srnID) LEFT JOIN Product ON SerialNo.proID = Product.proID) LEFT JOIN ParentCompany ON Product.pcoID = ParentCompany.pcoID) LEFT JOIN sysChild ON Product.proCapacity_lstID = sysChild.lstID " & _
            " WHERE svh.svhCompletedDate Is Null AND svh.compID <>0 "

            lsServiceSql = " SELECT ServiceHistory.svhId, ServiceHistory.svhAssigned_empId, ServiceHistory.svhAssignedDate AS SrvAssignedDate, Employee.empName, 0 AS compNumber, ServiceHistory.svhDate as svhDate,'Service' as Type, SerialNo.srnInstallationName, SerialNo.srnCardNo, ParentCompany.pcoName+'-'+Product.proName+'-'+sysChild.lstName AS Make, SerialNo.srnSerialNumber, ServiceHistory.svhPendingReason " & _
                            " FROM (((((SerialNo RIGHT JOIN ServiceHistory  ON SerialNo.srnID = ServiceHistory.srnID) LEFT JOIN Product ON SerialNo.proID = Product.proID)  LEFT JOIN Customer ON SerialNo.cusID = Customer.cusID) LEFT JOIN Employee ON ServiceHistory.svhAssigned_empId = Employee.empId) LEFT JOIN sysChild ON Product.proCapacity_lstID = sysChild.lstID) " & _
                            " LEFT JOIN ParentCompany ON Product.pcoID = ParentCompany.pcoID " & _
                            " WHERE (ServiceHistory.compID = 0) AND ServiceHistory.svhCompletedDate Is Null "

            ' The base queries are handed to the builders here. Clearing lsServiceSql later does
            ' not change lsSvhSql; it only acts as a flag for the final choice.
            lsSvhSql.BaseQuery = lsServiceSql
            lsCompSql.BaseQuery = lsComplaintSql

            ' With the box checked, only calls assigned on the picked date are listed. Unchecked,
            ' everything assigned on or before it is listed. For example, picking the 10th
            ' unchecked lists calls assigned on the 1st through the 10th that are still open.
            If Me.chkSelectedDate.Checked = True Then
                Call lsCompSql.Add(" svh.svhAssignedDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, dtpToDate_Search.Value, , True)
                Call lsSvhSql.Add(" svhAssignedDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, dtpToDate_Search.Value, , True)
            ElseIf Me.chkSelectedDate.Checked = False Then
                Call lsCompSql.Add(" svh.svhAssignedDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate_Search.Value, , True)
                Call lsSvhSql.Add(" svhAssignedDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate_Search.Value, , True)
            End If

            ' wp_FillComboEmployee leaves the combo unselected, so SelectedValue is Nothing and no
            ' technician filter is added until the user picks one.
            If Not IsNothing(cboEngineerSearch.SelectedValue) Then
                Call lsCompSql.Add("svh.svhAssigned_empId", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboEngineerSearch.SelectedValue, , True)
                Call lsSvhSql.Add(" ServiceHistory.svhAssigned_empId", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboEngineerSearch.SelectedValue, , True)
            End If

            If txtSeachCardNo.Text <> "" Then
                ' If HasSpecialChr rejects the text, the error icon is set and the sub exits. The
                ' Finally block still runs, and the grid keeps its previous contents.
                If HasSpecialChr(txtSeachCardNo.Text) = True Then
                    epServiceSolved.SetError(txtSeachCardNo, "A search string cannot contain any of the following characters:" & ControlChars.NewLine & "',*,[,]")
                    Exit Sub
                Else
                    epServiceSolved.SetError(txtSeachCardNo, "")
                    Call lsCompSql.Add(" com.compCardNo ", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSeachCardNo.Text, , True)
                    Call lsSvhSql.Add(" SerialNo.srnCardNo", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSeachCardNo.Text, , True)
                End If
            Else
                epServiceSolved.SetError(txtSeachCardNo, "")
            End If

            If txtSearchCompNo.Text <> "" Then
                If HasSpecialChr(txtSearchCompNo.Text) = True Then
                    epServiceSolved.SetError(txtSearchCompNo, "A search string cannot contain any of the following characters:" & ControlChars.NewLine & "',*,[,]")
                    Exit Sub
                Else
                    epServiceSolved.SetError(txtSearchCompNo, "")
                    ' Service rows always carry compNumber 0, so a complaint-number search only
                    ' applies to complaints. Emptying lsServiceSql makes the choice below skip the
                    ' service half.
                    Call lsCompSql.Add(" com.compNumber ", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSearchCompNo.Text, , True)
                    lsServiceSql = ""
                End If
            Else
                epServiceSolved.SetError(txtSearchCompNo, "")
            End If

            If txtSearchCustomerName.Text <> "" Then
                If HasSpecialChr(txtSearchCustomerName.Text) = True Then
                    epServiceSolved.SetError(txtSearchCustomerName, "A search string cannot contain any of the following characters:" & ControlChars.NewLine & "',*,[,]")
                    Exit Sub
                Else
                    epServiceSolved.SetError(txtSearchCustomerName, "")
                    ' On the service side, the customer name filter matches Customer.cusName,
                    ' which is joined through SerialNo.
                    Call lsCompSql.Add(" com.compName ", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSearchCustomerName.Text, , True)
                    Call lsSvhSql.Add(" Customer.cusName", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSearchCustomerName.Text, , True)
                End If
            Else
                epServiceSolved.SetError(txtSearchCustomerName, "")
            End If


            ' The union, ordered by assignment date newest first, is used only when the
            ' complaint-only box is clear and no complaint number was given. The other two paths
            ' run only the filtered complaint query, which has no ORDER BY.
            If Me.chkbxComplaintSearch.Checked = True Then
                lsSqlstr = lsComplaintSql
                lsSqlstr = lsCompSql.GetQuery

            ElseIf Me.chkbxComplaintSearch.Checked = False And lsServiceSql <> "" Then
                lsSqlstr = lsCompSql.GetQuery & " UNION ALL " & lsSvhSql.GetQuery
                lsSqlstr = lsSqlstr & " ORDER BY SrvAssignedDate DESC "
            Else
                lsSqlstr = lsComplaintSql
                lsSqlstr = lsCompSql.GetQuery
            End If

            ' This overload returns a new table, so odt_Service now points at the search result
            ' and later row deletions act on it. wl_SvhID is cleared because the old selection may
            ' no longer be listed.
            odt_Service = clsDataStore.Access.FillStatement(lsSqlstr)
            grdSolved.DataSource = odt_Service

            'To Make Invisible any selected rows
            Me.grdSolved.ClearSelection()
            Me.lblDisplay.Text = ""
            wl_SvhID = 0
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            lsComplaintSql = Nothing
            lsSqlstr = Nothing
            lsServiceSql = Nothing
            lsCompSql = Nothing
            lsSvhSql = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Clears all three search error icons and reloads the default list, the same as at load.
    ''' </summary>
    Private Sub btnShowAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowAll.Click
        Try
            epServiceSolved.SetError(txtSeachCardNo, "")
            epServiceSolved.SetError(txtSearchCompNo, "")
            epServiceSolved.SetError(txtSearchCustomerName, "")

            'FillGridServiceSolved
            wp_FillGridServiceSolved()

            'To Make Invisible any selected rows
            Me.grdSolved.ClearSelection()
            Me.lblDisplay.Text = ""
            wl_SvhID = 0
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub frmServiceSolved_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            ' Clearing this shared reference lets the next request for the form create a fresh
            ' instance instead of reusing the closing one.
            objfrmServiceSolved = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub wp_FillGridServiceSolved()
        Dim lsSql As String
        Try

            ' The columns of both SELECTs line up by position: 0 svhId, 1 technician ID, 2 assign
            ' date, 3 technician name, 4 complaint number, 5 date, 6 type, 7 name, 8 card number,
            ' 9 make, 10 serial number, 11 pending reason. wp_AddTblStyles styles by these
            ' indexes, so reordering a column here shifts every header. Both halves keep only open
            ' calls assigned on or before the date from ClsValueParser.GetdbDate.
            lsSql = "SELECT svh.svhId, svh.svhAssigned_empId, svh.svhAssignedDate AS SrvAssignedDate, emp.empName," & _
             "com.compNumber," & ClsFieldParser.FieldIsNull(" com.compDate", "Null") & " as svhDate  ,'Complaint' as Type, com.compName, com.compCardNo as CardNo, SerialNo.srnBrandName+'-'+SerialNo.SrnModelName+'-'+SerialNo.srnTon AS Make, SerialNo.srnSerialNumber AS srnSerialNumber, svh.svhPendingReason" & _
             " FROM (((((ServiceHistory AS svh LEFT JOIN Complain AS com ON svh.compID = com.compId) LEFT JOIN employee AS emp ON svh.svhAssigned_empId = emp.empID)  LEFT JOIN SerialNo ON svh.srnID = SerialNo.srnID) LEFT JOIN Product ON SerialNo.proID = Product.proID) LEFT JOIN ParentCompany ON Product.pcoID = ParentCompany.pcoID) LEFT JOIN sysChild ON Product.proCapacity_lstID = sysChild.lstID " & _
             " WHERE svh.svhAssignedDate <=" & ClsValueParser.GetdbDate() & _
             " AND svh.svhCompletedDate Is Null AND svh.compID <>0 " & _
             " UNION ALL SELECT ServiceHistory.svhId, ServiceHistory.svhAssigned_empId, " & _
             " ServiceHistory.svhAssignedDate AS SrvAssignedDate, " & _
             "Employee.empName, 0 AS compNumber, " & ClsFieldParser.FieldIsNull(" ServiceHistory.svhDate ", "Null") & "  as svhDate, 'Service' as Type, SerialNo.srnInstallationName, SerialNo.srnCardNo, SerialNo.srnBrandName+'-'+SerialNo.SrnModelName+'-'+SerialNo.srnTon AS Make, SerialNo.srnSerialNumber, ServiceHistory.svhPendingReason " & _
             " FROM (((((SerialNo RIGHT JOIN ServiceHistory ON SerialNo.srnID = ServiceHistory.srnID) LEFT JOIN Product ON SerialNo.proID = Product.proID)  LEFT JOIN Customer ON SerialNo.cusID = Customer.cusID) LEFT JOIN Employee ON ServiceHistory.svhAssigned_empId = Employee.empId) LEFT JOIN sysChild ON Product.proCapacity_lstID = sysChild.lstID) " & _
             " LEFT JOIN ParentCompany ON Product.pcoID = ParentCompany.pcoID " & _
             " WHERE ServiceHistory.svhAssignedDate<=" & ClsValueParser.GetdbDate() & " AND ServiceHistory.compID = 0  AND ServiceHistory.svhCompletedDate Is Null" & _
             " ORDER BY SrvAssignedDate DESC"

            ' The existing table is cleared and refilled rather than replaced, so the grid and the
            ' primary key set in btnSolved_Click keep pointing at the same instance.
            odt_Service.Clear()
            clsDataStore.Access.FillStatement(lsSql, odt_Service)
            grdSolved.DataSource = odt_Service
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            lsSql = Nothing
        End Try
    End Sub

    Private Sub wp_AddTblStyles()
        Try
            With grdSolved
                ' Columns 0 and 1 hold the row and technician IDs. They stay in the grid, hidden,
                ' so the cell click can read svhId.
                .Columns(0).Visible = False
                .Columns(1).Visible = False

                .Columns(2).HeaderText = "Assign Date"
                .Columns(2).Width = 100
                .Columns(2).Resizable = DataGridViewTriState.True
                .Columns(2).ReadOnly = True
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(3).HeaderText = "Technician Name"
                .Columns(3).Width = 115
                .Columns(3).Resizable = DataGridViewTriState.True
                .Columns(3).ReadOnly = True
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(4).HeaderText = "Complaint No."
                .Columns(4).Width = 100
                .Columns(4).Resizable = DataGridViewTriState.True
                .Columns(4).ReadOnly = True
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(5).HeaderText = "Date"
                .Columns(5).Width = 105
                .Columns(5).Resizable = DataGridViewTriState.True
                .Columns(5).ReadOnly = True
                .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(6).HeaderText = "Call Type"
                .Columns(6).Width = 105
                .Columns(6).Resizable = DataGridViewTriState.True
                .Columns(6).ReadOnly = True
                .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(7).HeaderText = "Name"
                .Columns(7).Width = 140
                .Columns(7).Resizable = DataGridViewTriState.True
                .Columns(7).ReadOnly = True
                .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(8).HeaderText = "Card No."
                .Columns(8).Width = 88
                .Columns(8).Resizable = DataGridViewTriState.True
                .Columns(8).ReadOnly = True
                .Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(9).HeaderText = "Model"
                .Columns(9).Width = 150
                .Columns(9).Resizable = DataGridViewTriState.True
                .Columns(9).ReadOnly = True
                .Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(10).HeaderText = "Serial No."
                .Columns(10).Width = 150
                .Columns(10).Resizable = DataGridViewTriState.True
                .Columns(10).ReadOnly = True
                .Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                'Hide Columns for Silver Edition
                Select Case ModLogin.lg_Edition
                    Case 1 To 3 'Silver Edition
                        Select Case ModLogin.lg_Edition
                            Case 1
                                .Columns(10).Visible = False
                                .Columns(9).Visible = False
                                .Columns(8).Visible = False
                                .Columns(6).Visible = False
                                .Columns(11).Visible = False

                            Case 2
                                .Columns(11).Visible = False

                            Case 3
                                .Columns(11).Visible = False

                        End Select
                    Case Else
                        .Columns(11).HeaderText = "Pending Reason"
                        .Columns(11).Width = 150
                        .Columns(11).Resizable = DataGridViewTriState.True
                        .Columns(11).ReadOnly = True
                        .Columns(11).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                End Select

            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub wp_FillComboEmployee()
        Dim lsSql As String
        Try
            ' Only active employees with the designation ID in the WHERE clause are listed, sorted
            ' by name. The active flag comes from ClsValueParser.BooleanValue, which produces the
            ' literal used in the SQL.
            lsSql = "SELECT empID, empName from Employee WHERE dsgID = 193 And  empIsActive = " & ClsValueParser.BooleanValue(True) & " ORDER BY empName"

            cboEngineerSearch.DataSource = clsDataStore.Access.FillStatement(lsSql)
            cboEngineerSearch.DisplayMember = "empName"
            cboEngineerSearch.ValueMember = "empID"
            ' Binding a DataSource selects the first item. Setting -1 clears that selection so a
            ' search is not silently limited to the first technician.
            If cboEngineerSearch.Items.Count > 0 Then
                cboEngineerSearch.SelectedIndex = -1
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            lsSql = Nothing
        End Try
    End Sub

    Private Sub wp_CheckRightsOnLoad()
        Try
            ' A profile ID of -1 skips the check, so the buttons keep the enabled state they had
            ' before.
            If ModLogin.log_ProfileID <> -1 Then
                ' The three flags are read right after this call, so their values come from it or
                ' stay False, in which case every button it governs is disabled.
                ModLogin.wf_CheckModuleRights(30, wb_Add, wb_Edit, wb_Print)

                If Me.wb_Add = True Then
                    btnSolved.Enabled = True
                Else
                    btnSolved.Enabled = False
                End If

                If Me.wb_Edit = True Then
                    btnPending.Enabled = True
                    btnChangeTechnician.Enabled = True
                Else
                    btnPending.Enabled = False
                    btnChangeTechnician.Enabled = False
                End If

                If Me.wb_Print = True Then
                    ' The print right toggles the toolbar item at position 6 by index, so adding
                    ' or reordering toolbar items changes which one is governed.
                    Me.tsServiceSolved.Items(6).Enabled = True
                Else
                    Me.tsServiceSolved.Items(6).Enabled = False
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub wp_GetCallSlip()
        Try
            ' Only one call-slip form is kept through the shared objfrmCallSlip. If one is already
            ' open it is just focused, and the currently selected ID is not passed to it.
            If IsNothing(objfrmCallSlip) Then
                objfrmCallSlip = New frmCallSlip_Report
                ' The ID is passed as it stands; if no row was clicked it is 0.
                objfrmCallSlip.wl_Svh_CallSlip = wl_SvhID
                objfrmCallSlip.MdiParent = ow_Main
                objfrmCallSlip.Show()
                objfrmCallSlip.Focus()
            Else
                objfrmCallSlip.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Edition 1 hides the pending, technician, card-number, complaint-only and call-slip controls,
    ''' moves the remaining search fields and buttons up, and shrinks the search panel to fit.
    ''' Edition 2 hides the two action buttons and the call-slip button. Edition 3 hides only the
    ''' pending button and moves the technician button into its place. Other editions show both
    ''' action buttons.
    ''' </summary>
    Private Sub wp_SetControlEdition()
        Try
            Select Case lg_Edition
                Case 1 To 3 'Silver Edition

                    Select Case lg_Edition
                        Case 1
                            btnChangeTechnician.Visible = False
                            btnPending.Visible = False
                            Me.lblSCardNo.Visible = False
                            Me.lblSearchComplaintNo.Location = New System.Drawing.Point(11, 88)
                            Me.lblSearchCustomerName.Location = New System.Drawing.Point(11, 123)
                            Me.btnSearch.Location = New Point(100, 162)
                            Me.btnShowAll.Location = New Point(200, 162)
                            Me.txtSearchCustomerName.Location = New Point(100, 120)
                            Me.txtSearchCompNo.Location = New Point(100, 85)
                            Me.txtSeachCardNo.Visible = False
                            Me.chkbxComplaintSearch.Visible = False
                            Me.uegbServiceSolved.ExpandedSize = New System.Drawing.Size(309, 232)
                            Me.tsbCallSlip.Visible = False

                        Case 2
                            btnChangeTechnician.Visible = False
                            btnPending.Visible = False
                            Me.tsbCallSlip.Visible = False

                        Case 3
                            btnPending.Visible = False
                            btnChangeTechnician.Location = New System.Drawing.Point(12, 160)

                    End Select

                Case Else
                    btnPending.Visible = True
                    btnChangeTechnician.Visible = True

            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

#End Region

End Class
End Namespace
