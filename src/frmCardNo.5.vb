' Looks up a service card and moves between related cards, lets the user cancel the current card
' through a dialog, and builds the in-memory tables behind the pending and completed service
' grids. The shared fields wl_SrnID and wl_CardNo carry the current record. The card-stepping and
' grid-loading queries all read one of them, so they must be set before those methods run.
' wp_DataTable must create odt_SerReminder and odt_SerHistory before wp_FillGridServiceReminder
' and wp_FillGridServiceHistory load rows into them. Caption text for the serial number labels
' comes from the CompanyType section of CompanyType.ini.
Imports System.data.SqlClient
Imports System.Data.Odbc
Imports System.Data.OleDb
Namespace Organizer
Partial Public Class frmCardNo
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region "Class Member Declarations"


#End Region

#Region "Open Transactions"
    ''' <summary>
    ''' Needs a loaded card, because wl_SrnID = 0 means nothing is selected. The cancel dialog runs
    ''' modally, and its date and remarks controls are read after it closes. That only works because
    ''' the dialog is disposed later, in Finally.
    ''' </summary>
    Private Sub tsbcancelcard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbcancelcard.Click
        Dim frmcanclecard As New frmCancelCard
        Try
            If wl_SrnID = 0 Then
                MsgBox("Please enter Card No. to Cancel", MsgBoxStyle.Exclamation, "ORGANiZER")
                txtCardNo.Focus()
            Else
                frmcanclecard.SerialNoID = wl_SrnID
                frmcanclecard.ShowDialog()

                ' Non-empty remarks are the only sign that a cancellation was entered. If the
                ' dialog is closed with blank remarks, the cancel labels keep whatever they showed
                ' before.
                If frmcanclecard.txtCancelRemarks.Text <> "" Then
                    lblCancelTitle.Visible = True
                    lblCancelRemarks.Visible = True
                    lblCancelRemarks.Text = "Cancelled Date : " & frmcanclecard.dtpCancelDate.Text & vbCrLf & _
                    "Cancelled Reason : " & vbCrLf & frmcanclecard.txtCancelRemarks.Text
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ' Runs even when an exception was shown, so the dialog is always released. Any read of
            ' its controls has to stay above this point.
            frmcanclecard.Dispose()
            frmcanclecard = Nothing
        End Try
    End Sub

#End Region

#Region "Private Filter of SerialNo"
    ''' <summary>
    ''' Returns False as soon as one of the listed punctuation characters appears, and True
    ''' otherwise. For example, "AB12" passes, while "AB-12" stops at the "-" branch and returns
    ''' False. Characters not in the list, such as space, underscore and quotes, are accepted, so
    ''' "AB 12" passes. If SerialNo is Nothing, Contains throws, the message box appears, and the
    ''' function returns the True assigned on the first line.
    ''' </summary>
    Private Function wf_CheckValidSerialNo(ByVal SerialNo As String) As Boolean
        Try
            wf_CheckValidSerialNo = True
            If SerialNo.Contains(".") Then
                wf_CheckValidSerialNo = False
            ElseIf SerialNo.Contains("&") Then
                wf_CheckValidSerialNo = False
            ElseIf SerialNo.Contains("/") Then
                wf_CheckValidSerialNo = False
            ElseIf SerialNo.Contains("*") Then
                wf_CheckValidSerialNo = False
            ElseIf SerialNo.Contains("@") Then
                wf_CheckValidSerialNo = False
            ElseIf SerialNo.Contains("#") Then
                wf_CheckValidSerialNo = False
            ElseIf SerialNo.Contains("$") Then
                wf_CheckValidSerialNo = False
            ElseIf SerialNo.Contains("!") Then
                wf_CheckValidSerialNo = False
            ElseIf SerialNo.Contains("%") Then
                wf_CheckValidSerialNo = False
            ElseIf SerialNo.Contains("^") Then
                wf_CheckValidSerialNo = False
            ElseIf SerialNo.Contains("(") Then
                wf_CheckValidSerialNo = False
            ElseIf SerialNo.Contains(")") Then
                wf_CheckValidSerialNo = False
            ElseIf SerialNo.Contains("-") Then
                wf_CheckValidSerialNo = False
            ElseIf SerialNo.Contains("+") Then
                wf_CheckValidSerialNo = False
            ElseIf SerialNo.Contains("=") Then
                wf_CheckValidSerialNo = False
            ElseIf SerialNo.Contains("[") Then
                wf_CheckValidSerialNo = False
            ElseIf SerialNo.Contains("]") Then
                wf_CheckValidSerialNo = False
            ElseIf SerialNo.Contains("{") Then
                wf_CheckValidSerialNo = False
            ElseIf SerialNo.Contains("}") Then
                wf_CheckValidSerialNo = False
            ElseIf SerialNo.Contains("\") Then
                wf_CheckValidSerialNo = False
            ElseIf SerialNo.Contains("|") Then
                wf_CheckValidSerialNo = False
            ElseIf SerialNo.Contains(";") Then
                wf_CheckValidSerialNo = False
            ElseIf SerialNo.Contains(":") Then
                wf_CheckValidSerialNo = False
            ElseIf SerialNo.Contains(",") Then
                wf_CheckValidSerialNo = False
            ElseIf SerialNo.Contains("<") Then
                wf_CheckValidSerialNo = False
            ElseIf SerialNo.Contains(">") Then
                wf_CheckValidSerialNo = False
            ElseIf SerialNo.Contains("?") Then
                wf_CheckValidSerialNo = False
            ElseIf SerialNo.Contains("`") Then
                wf_CheckValidSerialNo = False
            ElseIf SerialNo.Contains("~") Then
                wf_CheckValidSerialNo = False
            End If
            If wf_CheckValidSerialNo = False Then
                wf_CheckValidSerialNo = False
                Exit Function
            End If

            wf_CheckValidSerialNo = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Function

    ''' <summary>
    ''' Stores SerialName under key SerialNo in the CompanyType section of CompanyType.ini in the
    ''' folder from wf_ReadINI_DBPath. This write always uses that folder. The read in
    ''' wf_ReadINI_CompanyType switches to sl_ApplicationPath for edition 5 or license type 3.
    ''' </summary>
    Private Sub wf_WriteINI_CompanyType(ByVal SerialNo As String, ByVal SerialName As String)
        Try
            INIReadWrite.INIWrite(wf_ReadINI_DBPath() & "\CompanyType.ini ", "CompanyType", SerialNo, SerialName)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")

        End Try
    End Sub

#End Region

#Region "Set Serial No Lables"
    ''' <summary>
    ''' Replaces the designer captions of lblSrNo1 to lblSrNo3 only when the INI holds a real value,
    ''' meaning one that is not the "&lt;&lt;Not Defined&gt;&gt;" sentinel and not blank. Only the
    ''' first caption gets a " *" suffix, so "Model" becomes "Model *". The RecordNo entry is read
    ''' into the shared ws_RecordNo field for use elsewhere in the class.
    ''' </summary>
    Private Sub wp_SetSerialNoLables()

        Dim ls_SrNo1, ls_SrNo2, ls_SrNo3 As String
        Try
            ls_SrNo1 = wf_ReadINI_CompanyType("SrNo1")
            ls_SrNo2 = wf_ReadINI_CompanyType("SrNo2")
            ls_SrNo3 = wf_ReadINI_CompanyType("SrNo3")

            If ls_SrNo1 <> "<<Not Defined>>" And Trim(ls_SrNo1) <> "" Then
                ls_SrNo1 = ls_SrNo1 & " *"
                lblSrNo1.Text = Trim(ls_SrNo1)
            End If

            If ls_SrNo2 <> "<<Not Defined>>" And Trim(ls_SrNo2) <> "" Then
                lblSrNo2.Text = Trim(ls_SrNo2)
            End If

            If ls_SrNo3 <> "<<Not Defined>>" And Trim(ls_SrNo3) <> "" Then
                lblSrNo3.Text = Trim(ls_SrNo3)
            End If

            ws_RecordNo = wf_ReadINI_CompanyType("RecordNo")

            If ws_RecordNo <> "<<Not Defined>>" And Trim(ws_RecordNo) <> "" Then
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ls_SrNo1 = Nothing
            ls_SrNo2 = Nothing
            ls_SrNo3 = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Passes "&lt;&lt;Not Defined&gt;&gt;" as the default to INIReadWrite.INIRead, which is the
    ''' sentinel the callers compare against. If an exception occurs, the function returns the ""
    ''' set on the first line. Callers treat that like the sentinel because they also reject blank
    ''' text.
    ''' </summary>
    Private Function wf_ReadINI_CompanyType(ByVal SerialNo As String) As String
        wf_ReadINI_CompanyType = ""
        Try
            ' Edition 5 or license type 3 reads the file beside the application; every other
            ' combination reads the copy in the database folder.
            If lg_Edition = 5 Or lg_LicenseType = 3 Then
                wf_ReadINI_CompanyType = INIReadWrite.INIRead(sl_ApplicationPath & "\CompanyType.ini", "CompanyType", SerialNo, "<<Not Defined>>")
            Else
                wf_ReadINI_CompanyType = INIReadWrite.INIRead(wf_ReadINI_DBPath() & "\CompanyType.ini", "CompanyType", SerialNo, "<<Not Defined>>")
            End If
            wf_ReadINI_CompanyType = wf_ReadINI_CompanyType
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Function
#End Region

#Region "For check CardNo"
    ''' <summary>
    ''' Binds active regions, sorted by name, with regName shown and regID as the value.
    ''' </summary>
    Private Sub wp_FillComboRegion()
        Dim ls_SQL As String
        Try

            ls_SQL = "SELECT regID, regName FROM Region Where regIsActive = " & ClsValueParser.BooleanValue(True) & " ORDER BY regName"

            cboRegion.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
            cboRegion.DisplayMember = "regName"
            cboRegion.ValueMember = "regID"

            ' Data binding selects the first row, so the index is reset to -1 and the user starts
            ' with no region chosen.
            If cboRegion.Items.Count > 0 Then
                cboRegion.SelectedIndex = -1
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ls_SQL = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Binds the active sysChild rows whose pstID is 3, showing lstName with lstID as the value. No
    ''' ORDER BY is given, so the order is whatever the database returns. As with regions, the
    ''' selection is cleared afterwards.
    ''' </summary>
    Private Sub wp_FillComboType()
        Dim ls_SQL As String
        Try

            ls_SQL = "SELECT lstID, lstName FROM sysChild WHERE pstID = 3 AND lstIsActive = " & ClsValueParser.BooleanValue(True) & " "

            cboType.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
            cboType.DisplayMember = "lstName"
            cboType.ValueMember = "lstID"

            If cboType.Items.Count > 0 Then
                cboType.SelectedIndex = -1
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ls_SQL = Nothing
        End Try

    End Sub


    ''' <summary>
    ''' Turns a bill type ID into label text. ID 0 clears the label. IDs with no Case, such as 3 or
    ''' 5, leave the previous text unchanged instead of clearing it.
    ''' </summary>
    Private Sub wp_GetBillType(ByVal BillTypeID As Long)
        Try
            Select Case BillTypeID
                Case 0
                    lblBillType.Text = ""
                Case 1
                    lblBillType.Text = "Direct Billing"
                Case 2
                    lblBillType.Text = "Local Billing"
                Case 4
                    lblBillType.Text = "3rd Party AMC"
                Case 7
                    lblBillType.Text = "Retail Billing"
            End Select

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub


    ''' <summary>
    ''' Finds the card that the current card's srnold_SrnID points to, using a self-join of
    ''' SerialNo. For example, if card 1002 was created from card 1001, the query returns 1001, and
    ''' that number goes into txtCardNo and then wl_CardNo. If there is no old link, the LEFT JOIN
    ''' gives a null, which becomes "0", and the form is cleared. If the current card is not found
    ''' at all, no row comes back and the text box keeps its value.
    ''' </summary>
    Private Sub wp_RetBwdCardNo()
        Dim ls_SQL As String
        Dim dtCardNo As New System.Data.DataTable
        Try

            ls_SQL = "SELECT Old_SerialNo.srnCardNo FROM SerialNo  LEFT JOIN SerialNo AS Old_SerialNo  ON SerialNo.srnold_SrnID = Old_SerialNo.srnID " & _
                     " WHERE SerialNo.srnCardNo =" & wl_CardNo

            clsDataStore.Access.FillStatement(ls_SQL, dtCardNo)
            If dtCardNo.Rows.Count > 0 Then
                If dtCardNo.Rows(0).IsNull("srnCardNo") = True Then
                    txtCardNo.Text = "0"
                Else
                    txtCardNo.Text = dtCardNo.Rows(0)("srnCardNo")
                End If
            End If

            ' wl_CardNo is always re-derived from the text box, so it follows whatever the query
            ' wrote. Non-numeric text falls back to 0.
            If IsNumeric(txtCardNo.Text) = True Then
                wl_CardNo = Trim(txtCardNo.Text)
            Else
                wl_CardNo = 0
            End If

            If wl_CardNo <> 0 Then
                wp_Retrieve()
            Else
                wp_Clear()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ls_SQL = Nothing
            dtCardNo = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Does the opposite of wp_RetBwdCardNo: it looks for a card whose srnold_SrnID points to the
    ''' current card. If several match, only the first returned row is used. If none match, the text
    ''' box is unchanged, so the card number it still holds is retrieved again.
    ''' </summary>
    Private Sub wp_RetFrdCardNo()
        Dim ls_SQL As String
        Dim dtCardNo As New System.Data.DataTable
        Try


            ls_SQL = "SELECT SerialNo.srnCardNo FROM SerialNo  LEFT JOIN SerialNo AS Old_SerialNo  ON SerialNo.srnold_SrnID = Old_SerialNo.srnID " & _
                     " WHERE Old_SerialNo.srnCardNo = " & wl_CardNo

            clsDataStore.Access.FillStatement(ls_SQL, dtCardNo)
            If dtCardNo.Rows.Count > 0 Then
                If dtCardNo.Rows(0).IsNull("srnCardNo") = True Then
                    txtCardNo.Text = "0"
                Else
                    txtCardNo.Text = dtCardNo.Rows(0)("srnCardNo")
                End If
            End If

            If IsNumeric(txtCardNo.Text) = True Then
                wl_CardNo = Trim(txtCardNo.Text)
            Else
                wl_CardNo = 0
            End If

            If wl_CardNo <> 0 Then
                wl_CardNo = Trim(txtCardNo.Text)
            Else
                ' A zero result leaves the form as it is, whereas wp_RetBwdCardNo clears it in the
                ' same case.
                Exit Sub
            End If

            wp_Retrieve()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ls_SQL = Nothing
            dtCardNo = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Builds the column layout of both grid tables and binds each grid straight after its schema,
    ''' before any rows are loaded. The column names match the aliases in the SELECTs that later
    ''' fill these tables.
    ''' </summary>
    Private Sub wp_DataTable()

        Try
            odt_SerReminder = New DataTable
            odt_SerReminder.Columns.Add().ColumnName = "SvrStaticID"
            odt_SerReminder.Columns("SvrStaticID").DataType = GetType(System.Int64)
            ' The auto-increment key starting at 1 gives every row a local identity. Rows that
            ' come from history entries in the reminder union all carry svrID 0, so that column
            ' cannot tell them apart.
            odt_SerReminder.PrimaryKey = New DataColumn() {odt_SerReminder.Columns("SvrStaticID")}
            odt_SerReminder.Columns("SvrStaticID").AutoIncrement = True
            odt_SerReminder.Columns("SvrStaticID").AutoIncrementSeed = 1

            odt_SerReminder.Columns.Add().ColumnName = "svrID"
            odt_SerReminder.Columns("svrID").DataType = GetType(System.Int64)
            odt_SerReminder.Columns("svrID").DefaultValue = 0

            odt_SerReminder.Columns.Add().ColumnName = "StaticCount"
            odt_SerReminder.Columns("StaticCount").DataType = GetType(System.Int64)
            odt_SerReminder.Columns("StaticCount").DefaultValue = 0

            odt_SerReminder.Columns.Add().ColumnName = "svrDate"
            odt_SerReminder.Columns("svrDate").DataType = GetType(System.DateTime)

            odt_SerReminder.Columns.Add().ColumnName = "compNumber"
            odt_SerReminder.Columns("compNumber").DataType = GetType(System.Int64)

            odt_SerReminder.Columns.Add().ColumnName = "compDate"
            odt_SerReminder.Columns("compDate").DataType = GetType(System.DateTime)

            odt_SerReminder.Columns.Add().ColumnName = "IsDeleted"
            odt_SerReminder.Columns("IsDeleted").DataType = GetType(System.Boolean)
            ' IsDeleted defaults to False, so new and filled rows stay visible until something
            ' sets the flag.
            odt_SerReminder.Columns("IsDeleted").DefaultValue = False

            wp_FillGridSerReminder()


            odt_SerHistory = New DataTable
            odt_SerHistory.Columns.Add().ColumnName = "SvhStaticID"
            odt_SerHistory.Columns("SvhStaticID").DataType = GetType(System.Int64)
            odt_SerHistory.PrimaryKey = New DataColumn() {odt_SerHistory.Columns("SvhStaticID")}
            odt_SerHistory.Columns("SvhStaticID").AutoIncrement = True
            odt_SerHistory.Columns("SvhStaticID").AutoIncrementSeed = 1

            odt_SerHistory.Columns.Add().ColumnName = "svhID"
            odt_SerHistory.Columns("svhID").DataType = GetType(System.Int64)
            odt_SerHistory.Columns("svhID").DefaultValue = 0

            odt_SerHistory.Columns.Add().ColumnName = "svhAssignedDate"
            odt_SerHistory.Columns("svhAssignedDate").DataType = GetType(System.DateTime)

            odt_SerHistory.Columns.Add().ColumnName = "Emp_Assigned"
            odt_SerHistory.Columns("Emp_Assigned").DataType = GetType(System.String)
            odt_SerHistory.Columns("Emp_Assigned").DefaultValue = ""

            odt_SerHistory.Columns.Add().ColumnName = "Emp_AssignedID"
            odt_SerHistory.Columns("Emp_AssignedID").DataType = GetType(System.Int64)
            odt_SerHistory.Columns("Emp_AssignedID").DefaultValue = 0

            odt_SerHistory.Columns.Add().ColumnName = "svhCompletedDate"
            odt_SerHistory.Columns("svhCompletedDate").DataType = GetType(System.DateTime)

            odt_SerHistory.Columns.Add().ColumnName = "Emp_Completed"
            odt_SerHistory.Columns("Emp_Completed").DataType = GetType(System.String)
            odt_SerHistory.Columns("Emp_Completed").DefaultValue = ""

            odt_SerHistory.Columns.Add().ColumnName = "svhRemarks"
            odt_SerHistory.Columns("svhRemarks").DataType = GetType(System.String)
            odt_SerHistory.Columns("svhRemarks").DefaultValue = ""

            odt_SerHistory.Columns.Add().ColumnName = "compNumber"
            odt_SerHistory.Columns("compNumber").DataType = GetType(System.Int64)
            odt_SerHistory.Columns("compNumber").DefaultValue = 0

            odt_SerHistory.Columns.Add().ColumnName = "compDate"
            odt_SerHistory.Columns("compDate").DataType = GetType(System.DateTime)

            odt_SerHistory.Columns.Add().ColumnName = "Emp_CompletedID"
            odt_SerHistory.Columns("Emp_CompletedID").DataType = GetType(System.Int64)
            odt_SerHistory.Columns("Emp_CompletedID").DefaultValue = 0

            odt_SerHistory.Columns.Add().ColumnName = "svhRecordNo"
            odt_SerHistory.Columns("svhRecordNo").DataType = GetType(System.String)
            odt_SerHistory.Columns("svhRecordNo").DefaultValue = ""

            odt_SerHistory.Columns.Add().ColumnName = "IsDeleted"
            odt_SerHistory.Columns("IsDeleted").DataType = GetType(System.Boolean)
            odt_SerHistory.Columns("IsDeleted").DefaultValue = False

            wp_FillGridSerHistory()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub wp_FillGridSerHistory()
        Try
            ' A grid bound to a DataTable shows the table's DefaultView. This filter therefore
            ' hides rows flagged IsDeleted while keeping them in the table.
            odt_SerHistory.DefaultView.RowFilter = "IsDeleted = FALSE"
            grdServiceDone.DataSource = odt_SerHistory
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub wp_FillGridSerReminder()
        Try
            odt_SerReminder.DefaultView.RowFilter = "IsDeleted = FALSE"
            grdServicePending.DataSource = odt_SerReminder
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub


    ''' <summary>
    ''' Loads only finished work for the current wl_SrnID, meaning rows with svhCompletedDate set.
    ''' Employee is joined twice under separate aliases to get both the assigned and the completing
    ''' employee's names. The assigned ID goes through ClsFieldParser.FieldIsNull with "0", but
    ''' Emp_CompletedID is taken raw and can be null when no completing employee matches.
    ''' </summary>
    Private Sub wp_FillGridServiceHistory()
        Dim ls_SQL As String
        Try


            ls_SQL = "SELECT ServiceHistory.svhId,ServiceHistory.svhAssignedDate AS [svhAssignedDate], Employee_Assigned.empName as Emp_Assigned," & ClsFieldParser.FieldIsNull("ServiceHistory.svhAssigned_empId", "0") & " as Emp_AssignedID, " & _
                    "ServiceHistory.svhCompletedDate AS [svhCompletedDate],Employee_Completed.empName as Emp_Completed, ServiceHistory.svhRemarks,Complain.compNumber,Complain.compDate AS [compDate], Employee_Completed.empID as Emp_CompletedID, ServiceHistory.svhRecordNo FROM ((ServiceHistory LEFT JOIN Employee AS Employee_Completed ON ServiceHistory.svhCompleted_EmpID = Employee_Completed.empID) LEFT JOIN Complain " & _
                    "ON ServiceHistory.compID = Complain.compId) LEFT JOIN Employee AS Employee_Assigned ON ServiceHistory.svhAssigned_empId = Employee_Assigned.empID WHERE ServiceHistory.svhCompletedDate Is Not Null AND ServiceHistory.srnID = " & wl_SrnID

            ' Rows are written into the table created by wp_DataTable, so that method must have
            ' run first.
            clsDataStore.Access.FillStatement(ls_SQL, odt_SerHistory)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ls_SQL = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Pending work combines two sources with UNION ALL. The first is scheduled reminders, which
    ''' keep their real svrID. The second is history entries that were assigned but not completed;
    ''' these get svrID 0 and use their assigned date as svrDate. In the second branch the filter is
    ''' on Complain.srnId, so an open history entry without a matching complaint is dropped despite
    ''' the LEFT JOIN.
    ''' </summary>
    Private Sub wp_FillGridServiceReminder()
        Dim ll_Cnt As Long
        Dim ls_SQL As String
        Try

            ls_SQL = "SELECT ServiceReminder.svrID,0 AS StaticCount, ServiceReminder.svrDate AS svrDate, " & _
                                "Complain.compNumber,Complain.compDate AS compDate " & _
                                " FROM  ServiceReminder LEFT JOIN Complain ON ServiceReminder.compId = Complain.compId" & _
                                " WHERE ServiceReminder.srnID = " & wl_SrnID & _
                                " UNION ALL SELECT 0 AS svrID,0 AS StaticCount,ServiceHistory.svhAssignedDate AS svrDate , Complain.compNumber,Complain.compDate AS compDate" & _
                                " FROM ServiceHistory LEFT  JOIN Complain" & _
                                " ON ServiceHistory.compID = Complain.compId" & _
                                " WHERE svhCompletedDate IS NULL AND Complain.srnId= " & wl_SrnID & _
                                ""

            clsDataStore.Access.FillStatement(ls_SQL, odt_SerReminder)


            ' The query sets StaticCount to 0 only so the column exists. It is then numbered 1 to
            ' n in table order; with three rows the values are 1, 2 and 3.
            For ll_Cnt = 0 To odt_SerReminder.Rows.Count - 1
                odt_SerReminder.Rows(ll_Cnt).Item("StaticCount") = ll_Cnt + 1
            Next ll_Cnt

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ls_SQL = Nothing
        End Try
    End Sub
#End Region

End Class
End Namespace
