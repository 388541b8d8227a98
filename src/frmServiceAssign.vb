' Lists open service reminders in grdAssign and hands a chosen one to frmAssignDetails for
' assignment. wp_Fill and btnSearch_Click build an SQL UNION ALL of complaint-linked reminders and
' plain service reminders, number the rows in a StaticCount column and bind the resulting
' odt_Service table to the grid, whose columns wp_AddTblStyles then labels by position.
' grdAssign_CellClick copies the current row's ids and date into form fields. btnAssign_Click
' passes these to the dialog and, if assignDate holds a non-empty value once the dialog closes,
' removes that row from odt_Service. Module rights, the laptop flag and ModLogin.lg_Edition decide
' which buttons, search controls, grid columns and Excel export columns are shown.
Namespace Organizer
''' <summary>
''' Of the ITransaction members implemented below, wp_Fill is the one this form calls, from the Load
''' handler and from btnShowAll_Click.
''' </summary>
Public Class frmServiceAssign
    Implements ITransaction

    'TO HOLD THE USERDEFINED VALUES OF SELECTED ROW IN GRID 
    Dim wl_SvrID As Long
    ''' <summary>
    ''' grdAssign_CellClick copies these and wl_SvrID from the grid's current row, and
    ''' btnAssign_Click hands them to frmAssignDetails. wl_SvrID = 0 is the only test for "nothing
    ''' selected", and btnAssign_Click's Finally block resets all four ids to 0, so a row must be
    ''' clicked again before the next assignment.
    ''' </summary>
    Dim wl_CusID As Long
    Dim wl_SrnID As Long
    ''' <summary>
    ''' Rows from the service half of the query carry 0 here because that SELECT emits 0 as compID,
    ''' while complaint rows carry the reminder's linked complaint id.
    ''' </summary>
    Dim wl_CompID As Long
    ''' <summary>
    ''' Holds the svrDate cell converted to String. Unlike the ids, it is not reset after an
    ''' assignment, so it keeps the date of the last clicked row.
    ''' </summary>
    Dim ws_ServiceDate As String

    'TO HOLD VALUES FROM THE ALLOCATED TABLE
    Dim odt_Service As New DataTable

    'MODULE RIGHTS
    Dim wb_Add As Boolean
    ''' <summary>
    ''' wp_CheckRightsOnLoad passes these to ModLogin.wf_CheckModuleRights and then reads them: add
    ''' or edit rights enable btnAssign, and print rights enable toolstrip item 6. They stay False
    ''' whenever that check is skipped.
    ''' </summary>
    Dim wb_Edit As Boolean
    Dim wb_Print As Boolean

    'CHECK PUBLIC PROPERTY IN FRMASSIGN DETAILS -WHETHER DATA ENTERED IN ASSIGN FORM
    Dim ws_AssignDate As String
    'VALUES PASSED FROM FORM ASSIGNDETAILS
    Public Property assignDate() As String
        Get
            Return ws_AssignDate
        End Get
        Set(ByVal Value As String)
            ' btnAssign_Click treats any non-empty value present after the frmAssignDetails dialog
            ' closes as a finished assignment, and clears it back to Nothing in its Finally block.
            ws_AssignDate = Value
        End Set
    End Property

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Is Valid
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    Private Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid

    End Function

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Adds this instance.
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    Private Sub wp_Add() Implements ITransaction.wp_Add

    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Clears this instance.
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    Private Sub wp_Clear() Implements ITransaction.wp_Clear

    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Deletes this instance.
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    Private Sub wp_Delete() Implements ITransaction.wp_Delete

    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Edits this instance.
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    Private Sub wp_Edit() Implements ITransaction.wp_Edit

    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Fills this instance.
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    Private Sub wp_Fill() Implements ITransaction.wp_Fill

        'Variable as Long to keep the for loop running
        Dim wl_Count As Long

        'String variable that will be holding the SQL query
        Dim ws_SQLQuery As String

        Try

            ' The two halves share one column list whose names come from the first SELECT, so
            ' service rows show installation name, address, telephone and card number under
            ' compName, compAddress, compTelNo and compCardNo. The first half takes reminders with
            ' non-zero compId plus their complaint; the second takes reminders whose compId passes
            ' the FieldIsNull check against 0. Both keep rows whose srnCancelledDate is null,
            ' which includes reminders with no matching SerialNo, since the left join leaves that
            ' column null. Only the service half is limited to svrDate on or before GetdbDate;
            ' ORDER BY sorts the combined rows.
            ws_SQLQuery = "SELECT ServiceReminder.svrID, ServiceReminder.cusId, com.srnId, com.compID, 0 as StaticCount, ServiceReminder.svrDate,'Complaint' as Type, com.compNumber, srn.srnBrandName+'-'+srn.SrnModelName+'-'+srn.srnTon AS Make, com.compName, com.compAddress, com.compTelNo, com.compCardNo, reg.regName, com.compComplainType " & _
             "FROM Complain AS com " & _
             " LEFT JOIN ((((SerialNo AS srn LEFT JOIN Region AS reg ON srn.RegID = reg.regId) LEFT JOIN Product AS pro ON srn.proID = pro.proID) LEFT JOIN ParentCompany AS pco ON pro.pcoID = pco.pcoID) RIGHT JOIN ServiceReminder ON srn.srnID = ServiceReminder.srnID) ON com.compId = ServiceReminder.compId" & _
             " WHERE srn.srnCancelledDate Is Null " & _
             " AND ServiceReminder.compId <> 0 " & _
             " UNION ALL " & _
             "SELECT svr.svrID, svr.cusId, svr.srnID, 0 as compID, 0 as StaticCount, svr.svrDate,'Service' as Type, 0 AS compNumber, " & _
             " srn.srnBrandName+'-'+srn.SrnModelName+'-'+srn.srnTon AS Make, srn.srnInstallationName, srn.srnInstallationAddress, " & _
             " srn.srnInstallationTelephone, srn.srnCardNo, reg.regName, '' AS compComplainType " & _
             " FROM (((ServiceReminder AS svr" & _
             " LEFT JOIN  SerialNo AS srn ON svr.srnID = srn.srnID) " & _
             " LEFT JOIN Region AS reg ON srn.RegID = reg.regId)" & _
             " LEFT JOIN Product AS pro ON srn.proID = pro.proID) " & _
             " LEFT JOIN ParentCompany AS pco ON pro.pcoID = pco.pcoID" & _
             " WHERE srn.srnCancelledDate Is Null" & _
             " AND svr.svrDate<=" & ClsValueParser.GetdbDate() & _
             " AND " & ClsFieldParser.FieldIsNull("svr.compId", "'0'") & " = 0 ORDER BY svrDate ASC"


            ' Fills the form-level odt_Service, which both the grid and btnAssign_Click's row
            ' removal work from.
            clsDataStore.Access.FillStatement(ws_SQLQuery, odt_Service)

            ' The query selects 0 as StaticCount only to create the column. This loop overwrites
            ' it with a running number in the sorted order, so three rows get 1, 2 and 3, which
            ' the grid shows as Sr No.
            For wl_Count = 0 To odt_Service.Rows.Count - 1
                odt_Service.Rows(wl_Count)("StaticCount") = wl_Count + 1
            Next

            ' Binding generates the grid columns that wp_AddTblStyles later styles by index.
            Me.grdAssign.DataSource = odt_Service

        Catch ex As Exception
            ' Errors are shown, not rethrown, so the Load handler goes on to its next step even if
            ' the grid was not filled.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ws_SQLQuery = Nothing
            wl_Count = Nothing
        End Try

    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Retrieves this instance.
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    Private Sub wp_Retrieve() Implements ITransaction.wp_Retrieve

    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Handles the Load event of the frmServiceAssign control.
    ''' </summary>
    ''' <param name="sender">The source of the event.</param>
    ''' <param name="e">The <see cref="System.EventArgs" /> instance containing the event data.</param>
    ''' -----------------------------------------------------------------------------
    Private Sub frmServiceAssign_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try

            Me.Icon = My.Resources.GalbetiaLogo

            ' On a laptop login the rights check is skipped and btnAssign is disabled; otherwise
            ' wp_CheckRightsOnLoad decides the button states.
            If ModLogin.bg_Laptop = False Then
                'CHECK MODULE RIGHTS
                wp_CheckRightsOnLoad()
            Else
                If ModLogin.bg_Laptop = True Then
                    Me.btnAssign.Enabled = False
                End If
            End If

            'TO POPULATE THE GRID
            wp_Fill()

            'TO STYLIZE GRID
            wp_AddTblStyles()

            ' This leaves the region combo with no selection, so the first search applies no
            ' region filter. It runs after wp_Fill and wp_AddTblStyles, because the grid must be
            ' bound before its columns can be styled by index.
            wp_FillComboRegion()

            'TO SET THE CONTROLS AS PER THE EDITION
            wp_SetControlEdition()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Handles the Click event of the tsbExcel control.
    ''' </summary>
    ''' <param name="sender">The source of the event.</param>
    ''' <param name="e">The <see cref="System.EventArgs" /> instance containing the event data.</param>
    ''' -----------------------------------------------------------------------------
    Private Sub tsbExcel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbExcel.Click

        ' The wait cursor is restored below in every case, because wp_ExportToExcel catches its
        ' own exceptions and this Try catches any others.
        Me.Cursor = Cursors.WaitCursor

        Try

            wp_ExportToExcel()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Handles the Click event of the tsbClose control.
    ''' </summary>
    ''' <param name="sender">The source of the event.</param>
    ''' <param name="e">The <see cref="System.EventArgs" /> instance containing the event data.</param>
    ''' -----------------------------------------------------------------------------
    Private Sub tsbClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbClose.Click
        Try
            ' Closing raises the Closing event, whose handler clears
            ' ObjectForm.objfrmServiceAssign.
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Handles the CellClick event of the grdAssign control.
    ''' </summary>
    ''' <param name="sender">The source of the event.</param>
    ''' <param name="e">The <see cref="System.Windows.Forms.DataGridViewCellEventArgs" /> instance containing the event data.</param>
    ''' -----------------------------------------------------------------------------
    Private Sub grdAssign_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdAssign.CellClick

        Try


            ' Values come from grdAssign.CurrentRow, not from e.RowIndex, so a click on a column
            ' header cell still reads the current row.
            If grdAssign.RowCount > 0 Then

                ' Each cell is converted implicitly to Long. A DBNull id cell makes the conversion
                ' throw, which the Catch reports, and the fields assigned before it keep their new
                ' values.
                wl_SvrID = grdAssign.Item("svrID", Me.grdAssign.CurrentRow.Index).Value
                wl_CusID = grdAssign.Item("cusId", Me.grdAssign.CurrentRow.Index).Value
                wl_SrnID = grdAssign.Item("srnId", Me.grdAssign.CurrentRow.Index).Value
                wl_CompID = grdAssign.Item("compID", Me.grdAssign.CurrentRow.Index).Value
                ' The date is stored as text in the current culture's format and later passed to
                ' the dialog as ServiceDate.
                ws_ServiceDate = grdAssign.Item("svrDate", Me.grdAssign.CurrentRow.Index).Value

                Dim ws_CustomerName As String
                ' compName holds the complaint name for complaint rows and the installation name
                ' for service rows, because the UNION names the column after the first SELECT. A
                ' null name shows as an empty label.
                ws_CustomerName = IIf(IsDBNull(grdAssign.Item("compName", Me.grdAssign.CurrentRow.Index).Value), "", grdAssign.Item("compName", Me.grdAssign.CurrentRow.Index).Value)

                lblDisplay.Text = ws_CustomerName

            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Handles the Click event of the btnAssign control.
    ''' </summary>
    ''' <param name="sender">The source of the event.</param>
    ''' <param name="e">The <see cref="System.EventArgs" /> instance containing the event data.</param>
    ''' -----------------------------------------------------------------------------
    Private Sub btnAssign_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAssign.Click

        Dim objfrmAssignDetails As New frmAssignDetails
        Dim objRow As DataRow
        Dim index As Long

        Try

            'ENSURE THAT A RECORD HAS BEEN SELECTED
            If wl_SvrID = 0 Then
                ' wl_SvrID is 0 on a fresh form, after a search or Show All, and after each
                ' assignment, so a row must be clicked first. The error provider marks the grid
                ' instead of opening the dialog.
                Me.epServiceAssign.SetError(Me.grdAssign, "Please select a Record")
                Exit Sub
            End If

            ' Clears any earlier "Please select a Record" mark once a row has been chosen.
            Me.epServiceAssign.SetError(Me.grdAssign, "")

            'TO PASS VALUES FROM THIS FORM TO FORM FRMASSIGN DETAILS
            objfrmAssignDetails.SerialNoID = wl_SrnID
            objfrmAssignDetails.CustomerID = wl_CusID
            objfrmAssignDetails.ServiceReminderID = wl_SvrID
            objfrmAssignDetails.ComplainID = wl_CompID 'used to check complain or service entry
            objfrmAssignDetails.ServiceDate = ws_ServiceDate
            ' ShowDialog blocks until frmAssignDetails closes, so ws_AssignDate is tested only
            ' after the dialog has finished.
            objfrmAssignDetails.ShowDialog()


            'WHEN DATA HAS BEEN ENTERED IN FORM FRMASSIGNDETAILS
            'THEN DELETE SELECTED RECORD AND REFILL THE GRID 
            If ws_AssignDate <> "" Then
                ' Rows.Find needs a primary key, so svrID is made the key here. If two rows shared
                ' an svrID, setting the key would throw, and the Catch would show the message
                ' without removing anything.
                Dim dtCol(0) As DataColumn

                dtCol(0) = odt_Service.Columns("svrID")
                odt_Service.PrimaryKey = dtCol
                objRow = odt_Service.Rows.Find(wl_SvrID)
                ' Find returns Nothing for an svrID that is not in the table, and IndexOf(Nothing)
                ' gives -1, which skips the removal.
                index = odt_Service.Rows.IndexOf(objRow)

                If index = -1 Then
                    'Row Not Found in the Data table
                Else
                    'Row Found in the Data table and Delete current row
                    objRow.Delete()

                    ' Accept Changes
                    odt_Service.AcceptChanges()

                    ' Delete followed by AcceptChanges removes the row from odt_Service only; no
                    ' database call is made here. The remaining Sr No. values are not renumbered,
                    ' so removing row 2 of 3 leaves 1 and 3.
                    Me.grdAssign.DataSource = odt_Service

                    'AFTER ASSIGNING DATA CLEAR SELECTION
                    Me.grdAssign.ClearSelection()
                    lblDisplay.Text = ""

                End If
            Else
                'Do Nothing
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ' Resetting the ids to 0 forces a new row click before the next assignment. Clearing
            ' ws_AssignDate means the next dialog must set assignDate again before its row is
            ' removed.
            objfrmAssignDetails = Nothing 'is deallocated
            wl_CompID = Nothing 'deallocated
            wl_CusID = Nothing 'deallocated
            wl_SrnID = Nothing 'deallocated
            wl_SvrID = Nothing 'deallocated
            ws_AssignDate = Nothing 'deallocated
        End Try
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Handles the Click event of the btnSearch control.
    ''' </summary>
    ''' <param name="sender">The source of the event.</param>
    ''' <param name="e">The <see cref="System.EventArgs" /> instance containing the event data.</param>
    ''' -----------------------------------------------------------------------------
    Private Sub btnSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearch.Click

        Dim ws_Search As String = ""
        Dim ws_ComSearch As String
        Dim objCGBDetailsCard As New ClsConditionBuilder
        Dim objCGBDetailsCustomer As New ClsConditionBuilder
        Dim ws_SerSearch As String
        Dim dt_SearchData As New DataTable

        Try

            ' A search discards the current selection. With wl_SvrID at 0, btnAssign_Click will
            ' not proceed until a row of the new results is clicked.
            grdAssign.ClearSelection()
            Me.lblDisplay.Text = ""
            wl_SvrID = 0

            ' This is the complaint half of the query. It has no date limit unless the From date
            ' picker is checked.
            ws_ComSearch = "SELECT ServiceReminder.svrID, ServiceReminder.cusId, com.srnId, com.compID, 0 as StaticCount, ServiceReminder.svrDate,'Complaint' as Type, com.compNumber, srn.srnBrandName+'-'+srn.SrnModelName+'-'+srn.srnTon AS Make, com.compName, com.compAddress, com.compTelNo, com.compCardNo, reg.regName, com.compComplainType " & _
                      "FROM Complain AS com " & _
                      " LEFT JOIN ((((SerialNo AS srn LEFT JOIN Region AS reg ON srn.RegID = reg.regId) LEFT JOIN Product AS pro ON srn.proID = pro.proID) LEFT JOIN ParentCompany AS pco ON pro.pcoID = pco.pcoID) RIGHT JOIN ServiceReminder ON srn.srnID = ServiceReminder.srnID) ON com.compId = ServiceReminder.compId" & _
                      " WHERE srn.srnCancelledDate Is Null " & _
                      " AND ServiceReminder.compId <> 0 "

            ' A checked From date picker drops the service half's "svrDate on or before GetdbDate"
            ' limit. It adds a Between condition from the From and To pickers to both halves
            ' instead, so service reminders of any date inside that range can be returned.
            If Me.dtpFromDate_Search.Checked Then

                ws_SerSearch = "SELECT svr.svrID, svr.cusId, svr.srnID, 0 as compID, 0 as StaticCount, svr.svrDate,'Service' as Type, 0 AS compNumber, " & _
                        " srn.srnBrandName+'-'+srn.SrnModelName+'-'+srn.srnTon AS Make, srn.srnInstallationName, srn.srnInstallationAddress, " & _
                        " srn.srnInstallationTelephone, srn.srnCardNo, reg.regName, '' AS compComplainType " & _
                        " FROM (((ServiceReminder AS svr" & _
                        " LEFT JOIN  SerialNo AS srn ON svr.srnID = srn.srnID) " & _
                        " LEFT JOIN Region AS reg ON srn.RegID = reg.regId)" & _
                        " LEFT JOIN Product AS pro ON srn.proID = pro.proID) " & _
                        " LEFT JOIN ParentCompany AS pco ON pro.pcoID = pco.pcoID" & _
                        " WHERE srn.srnCancelledDate Is Null" & _
                        " AND " & ClsFieldParser.FieldIsNull("svr.compId", "'0'") & " = 0"

                objCGBDetailsCard.BaseQuery = ws_SerSearch
                objCGBDetailsCustomer.BaseQuery = ws_ComSearch

                objCGBDetailsCustomer.Add("ServiceReminder.svrDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, Me.dtpFromDate_Search.Value, Me.dtpToDate_Search.Value, True)
                objCGBDetailsCard.Add("svr.svrDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, Me.dtpFromDate_Search.Value, Me.dtpToDate_Search.Value, True)
            Else

                ws_SerSearch = "SELECT svr.svrID, svr.cusId, svr.srnID, 0 as compID, 0 as StaticCount, svr.svrDate,'Service' as Type, 0 AS compNumber, " & _
                        " srn.srnBrandName+'-'+srn.SrnModelName+'-'+srn.srnTon AS Make, srn.srnInstallationName, srn.srnInstallationAddress, " & _
                        " srn.srnInstallationTelephone, srn.srnCardNo, reg.regName, '' AS compComplainType " & _
                        " FROM (((ServiceReminder AS svr" & _
                        " LEFT JOIN  SerialNo AS srn ON svr.srnID = srn.srnID) " & _
                        " LEFT JOIN Region AS reg ON srn.RegID = reg.regId)" & _
                        " LEFT JOIN Product AS pro ON srn.proID = pro.proID) " & _
                        " LEFT JOIN ParentCompany AS pco ON pro.pcoID = pco.pcoID" & _
                        " WHERE srn.srnCancelledDate Is Null" & _
                        " AND svr.svrDate<=" & ClsValueParser.GetdbDate() & _
                        " AND " & ClsFieldParser.FieldIsNull("svr.compId", "'0'") & " = 0"

                objCGBDetailsCard.BaseQuery = ws_SerSearch
                objCGBDetailsCustomer.BaseQuery = ws_ComSearch

            End If

            ' Each text filter is checked with BasCommon.HasSpecialChr. A rejected value marks its
            ' box and ends the search before any query runs, so the grid keeps the previous
            ' results, but its selection and wl_SvrID are already cleared.
            If Not Me.txtSeachCardNo.Text = "" Then
                If BasCommon.HasSpecialChr(Me.txtSeachCardNo.Text) = True Then
                    Me.epServiceAssign.SetError(Me.txtSeachCardNo, "A search string cannot contain any of the following characters:" & vbNewLine & "',*,[,]")
                    Exit Sub
                Else
                    Me.epServiceAssign.SetError(Me.txtSeachCardNo, "")
                    ' Both halves filter on srn.srnCardNo, so complaint rows are matched by the
                    ' serial's card number rather than by com.compCardNo, which is the value the
                    ' grid shows.
                    objCGBDetailsCustomer.Add("srn.srnCardNo", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, Me.txtSeachCardNo.Text, , True)
                    objCGBDetailsCard.Add("srn.srnCardNo", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, Me.txtSeachCardNo.Text, , True)
                End If

            Else
                Me.epServiceAssign.SetError(Me.txtSeachCardNo, "")
            End If

            If Not Me.txtSearchCompNo.Text = "" Then
                If BasCommon.HasSpecialChr(Me.txtSearchCompNo.Text) = True Then
                    Me.epServiceAssign.SetError(Me.txtSearchCompNo, "A search string cannot contain any of the following characters:" & vbNewLine & "',*,[,]")
                    Exit Sub
                Else
                    Me.epServiceAssign.SetError(Me.txtSearchCompNo, "")
                    objCGBDetailsCustomer.Add("com.compNumber ", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, Me.txtSearchCompNo.Text, , True)
                    ' Service rows have no complaint number, so a complaint-number filter blanks
                    ' ws_SerSearch. That later makes the query choice use the complaint half
                    ' alone.
                    ws_SerSearch = ""
                End If
            Else
                Me.epServiceAssign.SetError(Me.txtSearchCompNo, "")
            End If

            If Not Me.txtSearchCustomerName.Text = "" Then
                If BasCommon.HasSpecialChr(Me.txtSearchCustomerName.Text) = True Then
                    Me.epServiceAssign.SetError(Me.txtSearchCustomerName, "A search string cannot contain any of the following characters:" & vbNewLine & "',*,[,]")
                    Exit Sub
                Else
                    Me.epServiceAssign.SetError(Me.txtSearchCustomerName, "")
                    ' The name lives in a different column in each half: com.compName for
                    ' complaints and srn.srnInstallationName for services.
                    objCGBDetailsCustomer.Add("com.compName ", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, Me.txtSearchCustomerName.Text, , True)
                    objCGBDetailsCard.Add("srn.srnInstallationName", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, Me.txtSearchCustomerName.Text, , True)
                End If
            Else
                Me.epServiceAssign.SetError(Me.txtSearchCustomerName, "")
            End If

            ' SelectedValue is Nothing while no region is chosen, because wp_FillComboRegion sets
            ' SelectedIndex to -1. In that case no region condition is added.
            If Not IsNothing(Me.cboRegionSearch.SelectedValue) Then
                objCGBDetailsCustomer.Add("reg.regID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, Me.cboRegionSearch.SelectedValue, , True)
                objCGBDetailsCard.Add("reg.regID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, Me.cboRegionSearch.SelectedValue, , True)
            End If

            ' The complaint half alone runs when the box is ticked. The UNION ALL of both halves
            ' runs when it is unticked and no complaint number was given; otherwise the complaint
            ' half runs alone. For example, an unticked box with complaint number 12 entered takes
            ' the last branch.
            If Me.chkbxComplaintSearch.Checked = True Then
                ws_Search = ws_ComSearch
                ws_Search = objCGBDetailsCustomer.GetQuery()
                ws_Search += " ORDER BY svrDate ASC"

            ElseIf Me.chkbxComplaintSearch.Checked = False And ws_SerSearch <> "" Then
                ' ORDER BY is appended once after the UNION ALL, so it sorts the combined rows by
                ' the first SELECT's svrDate column.
                ws_Search = objCGBDetailsCustomer.GetQuery() & " UNION ALL " & objCGBDetailsCard.GetQuery()
                ws_Search += " ORDER BY svrDate ASC"
            Else
                ws_Search = ws_ComSearch
                ws_Search = objCGBDetailsCustomer.GetQuery()
                ws_Search += " ORDER BY svrDate ASC"
            End If

            ' odt_Service is replaced by a new table here. A later assignment's row removal and a
            ' Show All refill then work on this search result table.
            Me.odt_Service = clsDataStore.Access.FillStatement(ws_Search)
            clsDataStore.Access.FillStatement(ws_Search, dt_SearchData)

            Dim wl_int As Integer
            ' Applies the same running Sr No. numbering as wp_Fill to the search results.
            For wl_int = 0 To Me.odt_Service.Rows.Count - 1
                Me.odt_Service.Rows(wl_int)("StaticCount") = wl_int + 1
            Next

            Me.grdAssign.DataSource = Me.odt_Service

            grdAssign.ClearSelection()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            objCGBDetailsCustomer = Nothing 'is deallocated
            objCGBDetailsCard = Nothing 'is deallocated
            ws_ComSearch = Nothing 'deallocated
            ws_Search = Nothing 'deallocated
            ws_SerSearch = Nothing 'deallocated
        End Try

    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Handles the Click event of the btnShowAll control.
    ''' </summary>
    ''' <param name="sender">The source of the event.</param>
    ''' <param name="e">The <see cref="System.EventArgs" /> instance containing the event data.</param>
    ''' -----------------------------------------------------------------------------
    Private Sub btnShowAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnShowAll.Click
        Try

            ' Show All clears the selection and wl_SvrID, then refills through wp_Fill with the
            ' default filters: every complaint row, and service rows dated on or before GetdbDate.
            ' The search boxes keep their text, but their error marks are removed.
            grdAssign.ClearSelection()
            Me.lblDisplay.Text = ""
            wl_SvrID = 0
            wp_Fill()
            Me.epServiceAssign.SetError(Me.txtSeachCardNo, "")
            Me.epServiceAssign.SetError(Me.txtSearchCompNo, "")
            Me.epServiceAssign.SetError(Me.txtSearchCustomerName, "")
            grdAssign.ClearSelection()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Handles the Closing event of the frmServiceAssign control.
    ''' </summary>
    ''' <param name="sender">The source of the event.</param>
    ''' <param name="e">The <see cref="System.ComponentModel.CancelEventArgs" /> instance containing the event data.</param>
    ''' -----------------------------------------------------------------------------
    Private Sub frmServiceAssign_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try
            ' Clears the reference held in ObjectForm.objfrmServiceAssign so that it no longer
            ' points to this closing form.
            ObjectForm.objfrmServiceAssign = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Styles
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    Private Sub wp_AddTblStyles()

        Dim wcs_Calls As DataGridView = Me.grdAssign

        Try


            ' Indexes follow the SELECT column order shared by wp_Fill and btnSearch_Click.
            ' Columns 0-3 are the hidden ids, 4 is StaticCount, 5 svrDate, 6 Type, 7 compNumber, 8
            ' Make, 9-12 name, address, telephone and card number, 13 regName and 14
            ' compComplainType. Reordering the query's columns would put these headers on the
            ' wrong data.
            wcs_Calls.Columns.Item(0).Visible = False
            wcs_Calls.Columns.Item(1).Visible = False
            wcs_Calls.Columns.Item(2).Visible = False
            wcs_Calls.Columns.Item(3).Visible = False


            wcs_Calls.Columns.Item(4).HeaderText = "Sr No."
            wcs_Calls.Columns.Item(4).Width = 88
            wcs_Calls.Columns.Item(4).Resizable = DataGridViewTriState.True
            wcs_Calls.Columns.Item(4).ReadOnly = True
            wcs_Calls.Columns.Item(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            wcs_Calls.Columns.Item(6).HeaderText = "Call Type"
            wcs_Calls.Columns.Item(6).Width = 100
            wcs_Calls.Columns.Item(6).Resizable = DataGridViewTriState.True
            wcs_Calls.Columns.Item(6).ReadOnly = True
            wcs_Calls.Columns.Item(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            wcs_Calls.Columns.Item(7).HeaderText = "Complaint No."
            wcs_Calls.Columns.Item(7).Width = 100
            wcs_Calls.Columns.Item(7).Resizable = DataGridViewTriState.True
            wcs_Calls.Columns.Item(7).ReadOnly = True
            wcs_Calls.Columns.Item(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            wcs_Calls.Columns.Item(8).HeaderText = "Model"
            wcs_Calls.Columns.Item(8).Width = 100
            wcs_Calls.Columns.Item(8).Resizable = DataGridViewTriState.True
            wcs_Calls.Columns.Item(8).ReadOnly = True
            wcs_Calls.Columns.Item(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            wcs_Calls.Columns.Item(9).HeaderText = "Name"
            wcs_Calls.Columns.Item(9).Width = 100
            wcs_Calls.Columns.Item(9).Resizable = DataGridViewTriState.True
            wcs_Calls.Columns.Item(9).ReadOnly = True
            wcs_Calls.Columns.Item(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            wcs_Calls.Columns.Item(10).HeaderText = "Address"
            wcs_Calls.Columns.Item(10).Width = 100
            wcs_Calls.Columns.Item(10).Resizable = DataGridViewTriState.True
            wcs_Calls.Columns.Item(10).ReadOnly = True
            wcs_Calls.Columns.Item(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            wcs_Calls.Columns.Item(11).HeaderText = "Telephone No"
            wcs_Calls.Columns.Item(11).Width = 100
            wcs_Calls.Columns.Item(11).Resizable = DataGridViewTriState.True
            wcs_Calls.Columns.Item(11).ReadOnly = True
            wcs_Calls.Columns.Item(11).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            wcs_Calls.Columns.Item(12).HeaderText = "Card No."
            wcs_Calls.Columns.Item(12).Width = 100
            wcs_Calls.Columns.Item(12).Resizable = DataGridViewTriState.True
            wcs_Calls.Columns.Item(12).ReadOnly = True
            wcs_Calls.Columns.Item(12).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            wcs_Calls.Columns.Item(13).HeaderText = "Region"
            wcs_Calls.Columns.Item(13).Width = 150
            wcs_Calls.Columns.Item(13).Resizable = DataGridViewTriState.True
            wcs_Calls.Columns.Item(13).ReadOnly = True
            wcs_Calls.Columns.Item(13).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            wcs_Calls.Columns.Item(14).HeaderText = "Complaint Type"
            wcs_Calls.Columns.Item(14).Width = 150
            wcs_Calls.Columns.Item(14).Resizable = DataGridViewTriState.True
            wcs_Calls.Columns.Item(14).ReadOnly = True
            wcs_Calls.Columns.Item(14).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            wcs_Calls.Columns.Item(5).HeaderText = "Service Date"
            wcs_Calls.Columns.Item(5).Width = 100
            wcs_Calls.Columns.Item(5).Resizable = DataGridViewTriState.True
            wcs_Calls.Columns.Item(5).ReadOnly = True
            wcs_Calls.Columns.Item(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            ' Edition 1 also hides Region, Card No. and Model and relabels the date column
            ' Complaint Date. Edition 2 hides only Region, and any other edition keeps every
            ' column styled above.
            Select Case ModLogin.lg_Edition


                Case 1

                    wcs_Calls.Columns.Item(13).Visible = False
                    wcs_Calls.Columns.Item(12).Visible = False
                    wcs_Calls.Columns.Item(8).Visible = False

                    wcs_Calls.Columns.Item(5).HeaderText = "Complaint Date"
                    wcs_Calls.Columns.Item(5).Width = 110
                    wcs_Calls.Columns.Item(5).Resizable = DataGridViewTriState.True
                    wcs_Calls.Columns.Item(5).ReadOnly = True
                    wcs_Calls.Columns.Item(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                Case 2

                    wcs_Calls.Columns.Item(13).Visible = False

            End Select


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            wcs_Calls = Nothing
        End Try

    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Fills the region combo.
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    Private Sub wp_FillComboRegion()

        Dim ws_SQLQuery As String

        Try

            ' Only regions that pass the regIsActive test built by
            ' ClsValueParser.BooleanValue(True) are listed, sorted by name.
            ws_SQLQuery = "SELECT regID,regName FROM Region Where regIsActive = " & ClsValueParser.BooleanValue(True) & " ORDER BY regName"
            Me.cboRegionSearch.DataSource = clsDataStore.Access.FillStatement(ws_SQLQuery)
            ' DisplayMember and ValueMember make SelectedValue the regID that btnSearch_Click uses
            ' in its reg.regID filter.
            Me.cboRegionSearch.DisplayMember = "regName"
            Me.cboRegionSearch.ValueMember = "regID"

            If Me.cboRegionSearch.Items.Count > 0 Then
                Me.cboRegionSearch.SelectedIndex = -1 'TO ENSURE COMBO REGION IS EMPTY WHEN FORM IS OPENED
            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ws_SQLQuery = Nothing
        End Try

    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Exports the excel.
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    Private Sub wp_ExportToExcel()
        Try
            ' Nothing is exported while the grid is empty. Otherwise a new Excel instance and
            ' workbook are created, and the first worksheet is filled from the grid.
            If Me.grdAssign.RowCount > 0 Then
                ' Creating the Application object starts Excel through COM interop, so Excel must
                ' be installed for the export to run.
                Dim objApp As New Microsoft.Office.Interop.Excel.Application
                Dim objBook As Microsoft.Office.Interop.Excel.Workbook
                Dim objSheet As Microsoft.Office.Interop.Excel.Worksheet
                Dim row As DataGridViewRow

                objBook = objApp.Workbooks.Add

                objSheet = objBook.Worksheets.Item(1)

                ' Each edition exports the same set of columns that wp_AddTblStyles shows for it,
                ' in a different order. wp_SetControlEdition hides tsbExcel for editions 1 and 2.
                Select Case ModLogin.lg_Edition


                    Case 1


                        With objSheet
                            .Columns.ColumnWidth = 21.71
                            .Columns.AutoFit()
                            .Range("A1").Value = "Sr No."
                            .Range("A1").Font.Bold = True

                            .Range("B1").Value = "Call Type"
                            .Range("B1").Font.Bold = True

                            .Range("C1").Value = "Complaint No."
                            .Range("C1").Font.Bold = True

                            .Range("D1").Value = "Complaint Date"
                            .Range("D1").Font.Bold = True

                            .Range("E1").Value = "Name"
                            .Range("E1").Font.Bold = True

                            .Range("F1").Value = "Address"
                            .Range("F1").Font.Bold = True

                            .Range("G1").Value = "Telephone No."
                            .Range("G1").Font.Bold = True

                            .Range("H1").Value = "Complaint Type"
                            .Range("H1").Font.Bold = True

                            ' Row 1 holds the bold headers and data starts at row 2, so lnt_Count
                            ' is the sheet row; the third grid row goes to row 4.
                            Dim lnt_Count As Integer = 2
                            ' Cells are read from the grid rows by column name, so the sheet
                            ' follows the grid's current row order.
                            For Each row In Me.grdAssign.Rows
                                .Range("A" & lnt_Count.ToString).Value = row.Cells("StaticCount").Value
                                .Range("B" & lnt_Count.ToString).Value = row.Cells("Type").Value
                                .Range("C" & lnt_Count.ToString).Value = row.Cells("compNumber").Value
                                .Range("D" & lnt_Count.ToString).Value = row.Cells("svrDate").Value
                                .Range("E" & lnt_Count.ToString).Value = row.Cells("compName").Value
                                .Range("F" & lnt_Count.ToString).Value = row.Cells("compAddress").Value
                                .Range("G" & lnt_Count.ToString).Value = row.Cells("compTelNo").Value
                                .Range("H" & lnt_Count.ToString).Value = row.Cells("compComplainType").Value
                                ' Wrapping is turned off for the address column, which is F in
                                ' this layout and G in the other two.
                                .Range("F" & lnt_Count.ToString).WrapText = False
                                lnt_Count = lnt_Count + 1
                            Next
                        End With

                    Case 2


                        With objSheet
                            .Columns.ColumnWidth = 21.71
                            .Columns.AutoFit()
                            .Range("A1").Value = "Sr No."
                            .Range("A1").Font.Bold = True

                            .Range("B1").Value = "Call Type"
                            .Range("B1").Font.Bold = True

                            .Range("C1").Value = "Complaint No."
                            .Range("C1").Font.Bold = True

                            .Range("D1").Value = "Card No."
                            .Range("D1").Font.Bold = True

                            .Range("E1").Value = "Complaint Date"
                            .Range("E1").Font.Bold = True

                            .Range("F1").Value = "Name"
                            .Range("F1").Font.Bold = True

                            .Range("G1").Value = "Address"
                            .Range("G1").Font.Bold = True

                            .Range("H1").Value = "Telephone No."
                            .Range("H1").Font.Bold = True

                            .Range("I1").Value = "Make"
                            .Range("I1").Font.Bold = True

                            .Range("J1").Value = "Complaint Type"
                            .Range("J1").Font.Bold = True

                            Dim lnt_Count As Integer = 2
                            For Each row In Me.grdAssign.Rows
                                .Range("A" & lnt_Count.ToString).Value = row.Cells("StaticCount").Value
                                .Range("B" & lnt_Count.ToString).Value = row.Cells("Type").Value
                                .Range("C" & lnt_Count.ToString).Value = row.Cells("compNumber").Value
                                ' Card No. reads compCardNo, which for service rows holds the
                                ' serial's card number because of the UNION column naming.
                                .Range("D" & lnt_Count.ToString).Value = row.Cells("compCardNo").Value
                                .Range("E" & lnt_Count.ToString).Value = row.Cells("svrDate").Value
                                .Range("F" & lnt_Count.ToString).Value = row.Cells("compName").Value
                                .Range("G" & lnt_Count.ToString).Value = row.Cells("compAddress").Value
                                .Range("H" & lnt_Count.ToString).Value = row.Cells("compTelNo").Value
                                .Range("I" & lnt_Count.ToString).Value = row.Cells("Make").Value
                                .Range("J" & lnt_Count.ToString).Value = row.Cells("compComplainType").Value
                                .Range("G" & lnt_Count.ToString).WrapText = False
                                lnt_Count = lnt_Count + 1
                            Next
                        End With

                    ' Any other edition also exports Region in column H, giving 11 columns from A
                    ' to K.
                    Case Else


                        With objSheet
                            .Columns.ColumnWidth = 21.71
                            .Columns.AutoFit()
                            .Range("A1").Value = "Sr No."
                            .Range("A1").Font.Bold = True

                            .Range("B1").Value = "Call Type"
                            .Range("B1").Font.Bold = True

                            .Range("C1").Value = "Complaint No."
                            .Range("C1").Font.Bold = True

                            .Range("D1").Value = "Card No."
                            .Range("D1").Font.Bold = True

                            .Range("E1").Value = "Complaint Date"
                            .Range("E1").Font.Bold = True

                            .Range("F1").Value = "Name"
                            .Range("F1").Font.Bold = True

                            .Range("G1").Value = "Address"
                            .Range("G1").Font.Bold = True

                            .Range("H1").Value = "Region"
                            .Range("H1").Font.Bold = True

                            .Range("I1").Value = "Telephone No."
                            .Range("I1").Font.Bold = True

                            .Range("J1").Value = "Make"
                            .Range("J1").Font.Bold = True

                            .Range("K1").Value = "Complaint Type"
                            .Range("K1").Font.Bold = True

                            Dim lnt_Count As Integer = 2
                            For Each row In Me.grdAssign.Rows
                                .Range("A" & lnt_Count.ToString).Value = row.Cells("StaticCount").Value
                                .Range("B" & lnt_Count.ToString).Value = row.Cells("Type").Value
                                .Range("C" & lnt_Count.ToString).Value = row.Cells("compNumber").Value
                                .Range("D" & lnt_Count.ToString).Value = row.Cells("compCardNo").Value
                                .Range("E" & lnt_Count.ToString).Value = row.Cells("svrDate").Value
                                .Range("F" & lnt_Count.ToString).Value = row.Cells("compName").Value
                                .Range("G" & lnt_Count.ToString).Value = row.Cells("compAddress").Value
                                .Range("H" & lnt_Count.ToString).Value = row.Cells("regName").Value
                                .Range("I" & lnt_Count.ToString).Value = row.Cells("compTelNo").Value
                                .Range("J" & lnt_Count.ToString).Value = row.Cells("Make").Value
                                .Range("K" & lnt_Count.ToString).Value = row.Cells("compComplainType").Value
                                .Range("G" & lnt_Count.ToString).WrapText = False
                                lnt_Count = lnt_Count + 1
                            Next
                        End With


                End Select

                ' The workbook is left unsaved. Making the Excel application visible hands it to
                ' the user, and the local references are then released.
                MsgBox("Data exported to Excel !", MsgBoxStyle.Information, "Export to Excel")
                objApp.Visible = True

                objApp = Nothing
                objBook = Nothing
                objSheet = Nothing
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try


    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Checks the rights on load
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    Private Sub wp_CheckRightsOnLoad()

        ' The check runs only when log_ProfileID is not -1; otherwise btnAssign and toolstrip item
        ' 6 keep their designer state.
        If ModLogin.log_ProfileID <> -1 Then
            ' Module number 29 is passed together with the three rights fields, which are read on
            ' the following lines.
            ModLogin.wf_CheckModuleRights(29, wb_Add, wb_Edit, wb_Print, False)
            If wb_Add = True Or wb_Edit = True Then
                ' Either add or edit rights enables Assign; print rights alone do not.
                Me.btnAssign.Enabled = True
            Else
                Me.btnAssign.Enabled = False
            End If

            If wb_Print = True Then
                Me.tsServiceAssign.Items(6).Enabled = True
            ElseIf wb_Print = False Then
                Me.tsServiceAssign.Items(6).Enabled = False
            End If

        End If

    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Sets the control edition.
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    Private Sub wp_SetControlEdition()

        Try

            ' Edition 1 hides the card number, region and complaint-only controls, moves the
            ' remaining search fields and buttons up, and shrinks the group box. Edition 2 hides
            ' only the region controls. Both hide tsbExcel.
            Select Case ModLogin.lg_Edition


                Case 1


                    Me.lblSCardNo.Visible = False
                    Me.lblRegionSearch.Visible = False
                    Me.lblSearchComplaintNo.Location = New Point(3, 53)
                    Me.lblSearchCustomerName.Location = New Point(3, 88)
                    Me.txtSearchCompNo.Location = New Point(100, 50)
                    Me.txtSearchCustomerName.Location = New Point(100, 85)
                    Me.txtSeachCardNo.Visible = False
                    Me.txtSeachCardNo.Visible = False
                    Me.chkbxComplaintSearch.Visible = False
                    Me.cboRegionSearch.Visible = False
                    Me.btnSearch.Location = New Point(100, 127)
                    Me.btnShowAll.Location = New Point(200, 127)
                    ' ExpandedSize shrinks the search group box to fit the rearranged controls.
                    Me.uegbServiceAssign.ExpandedSize = New Size(309, 197)
                    Me.tsbExcel.Visible = False

                Case 2


                    Me.lblRegionSearch.Visible = False
                    Me.cboRegionSearch.Visible = False
                    Me.chkbxComplaintSearch.Location = New Point(100, 155)
                    Me.btnSearch.Location = New Point(100, 197)
                    Me.btnShowAll.Location = New Point(200, 197)
                    Me.uegbServiceAssign.ExpandedSize = New Size(309, 267)
                    Me.tsbExcel.Visible = False

                Case Else
                    ' Other editions only make sure tsbExcel is visible and keep the designer
                    ' layout.
                    Me.tsbExcel.Visible = True


            End Select

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

End Class
End Namespace
