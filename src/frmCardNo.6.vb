Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win


Namespace Organizer
Partial Public Class frmCardNo
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region "WorkPlan"

    ''' <summary>
    ''' Sets headers, widths and visibility on the two service grids by column position, so each
    ''' index here must match the column order of the table bound to that grid. Every visible column
    ''' is made read-only and left-aligned. Call it only after both grids are bound, because
    ''' indexing a column that does not exist yet throws and is reported in a message box.
    ''' </summary>
    Private Sub wp_AddTableStyles()
        Try
            With grdServicePending
                .Columns(0).Visible = False 'ID
                .Columns(1).Visible = False 'ID

                .Columns(2).HeaderText = "Sr.No"
                .Columns(2).Width = 90
                .Columns(2).Resizable = DataGridViewTriState.True
                .Columns(2).ReadOnly = True
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(3).HeaderText = "Service Date"
                .Columns(3).Width = 150
                .Columns(3).Resizable = DataGridViewTriState.True
                .Columns(3).ReadOnly = True
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(4).HeaderText = "Complaint No."
                .Columns(4).Width = 150
                .Columns(4).Resizable = DataGridViewTriState.True
                .Columns(4).ReadOnly = True
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(5).HeaderText = "Complaint Date"
                .Columns(5).Width = 150
                .Columns(5).Resizable = DataGridViewTriState.True
                .Columns(5).ReadOnly = True
                .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                ' The last column of the pending grid stays bound but hidden, like the two leading
                ' ID columns.
                .Columns(6).Visible = False
            End With

            ' The done grid shows assignment and solution details. Its hidden columns 0, 1, 4, 10
            ' and 12 keep their values in the bound rows while staying out of view.
            With grdServiceDone
                .Columns(0).Visible = False 'ID
                .Columns(1).Visible = False 'ID

                .Columns(2).HeaderText = "Assigned Date"
                .Columns(2).Width = 120
                .Columns(2).Resizable = DataGridViewTriState.True
                .Columns(2).ReadOnly = True
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(3).HeaderText = "Assigned To"
                .Columns(3).Width = 90
                .Columns(3).Resizable = DataGridViewTriState.True
                .Columns(3).ReadOnly = True
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(4).Visible = False

                .Columns(5).HeaderText = "Solved Date"
                .Columns(5).Width = 150
                .Columns(5).Resizable = DataGridViewTriState.True
                .Columns(5).ReadOnly = True
                .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(6).HeaderText = "Solved By"
                .Columns(6).Width = 90
                .Columns(6).Resizable = DataGridViewTriState.True
                .Columns(6).ReadOnly = True
                .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(7).HeaderText = "Remarks"
                .Columns(7).Width = 90
                .Columns(7).Resizable = DataGridViewTriState.True
                .Columns(7).ReadOnly = True
                .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(8).HeaderText = "Complaint"
                .Columns(8).Width = 90
                .Columns(8).Resizable = DataGridViewTriState.True
                .Columns(8).ReadOnly = True
                .Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(9).HeaderText = "Complaint Date"
                .Columns(9).Width = 150
                .Columns(9).Resizable = DataGridViewTriState.True
                .Columns(9).ReadOnly = True
                .Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(10).Visible = False

                ' The Record No caption comes from ws_RecordNo unless that text is empty or the
                ' literal "<<Not Defined>>". In either of those cases the fixed caption "Record
                ' No" is used.
                If ws_RecordNo = "<<Not Defined>>" Or ws_RecordNo = "" Then
                    .Columns(11).HeaderText = "Record No"
                Else
                    .Columns(11).HeaderText = ws_RecordNo
                End If
                .Columns(11).Width = 90
                .Columns(11).Resizable = DataGridViewTriState.True
                .Columns(11).ReadOnly = True
                .Columns(11).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                ' When lg_Edition equals 2, the record number column is hidden after its header
                ' and width are set. Every other edition value leaves it visible.
                Select Case lg_Edition
                    Case 2
                        .Columns(11).Visible = False
                End Select


                .Columns(12).Visible = False 'Moved to History
            End With

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Resets the form for a new entry. wl_CardNo is zeroed before wp_Clear runs, so wp_Clear
    ''' already sees 0.
    ''' </summary>
    Private Sub wp_New()
        Try
            wl_CardNo = 0
            wp_Clear()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "ORGANiZER")
        End Try
    End Sub

    'Fills grid from SerialID
    Private Sub wp_FillGridCardNo_SerialID(ByVal SerialID As Long)
        Dim ls_Sql As String
        Try
            ' Loads at most the rows whose srnID matches, using the same five columns as
            ' wp_FillGridCardNo_CusID so wp_AddtblCardNo can style the grid after either fill.
            ' Unlike the customer fill, installation names are shown unchanged here.
            ls_Sql = "SELECT srnID, srnCardNo, srnInstallationName,srnInstalledDate, srnAmcDate FROM SerialNo WHERE srnID = " & SerialID
            grdCardNo.DataSource = (clsDataStore.Access.FillStatement(ls_Sql))

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "ORGANiZER")

        Finally
            ls_Sql = Nothing
        End Try
    End Sub

    'Fills grid from customer_ID
    Private Sub wp_FillGridCardNo_CusID(ByVal CusID As Long)
        Dim ls_sql As String
        Dim dt As New DataTable
        Dim row As DataRow

        Try
            ' Lists every SerialNo row for one customer, sorted by card number. The rows are
            ' filled into a local table first so they can be adjusted before binding.
            ls_sql = "SELECT srnID, srnCardNo, srnInstallationName, srnInstalledDate, srnAmcDate FROM SerialNo WHERE cusID = " & CusID & " ORDER BY srnCardNo ASC"
            clsDataStore.Access.FillStatement(ls_sql, dt)
            For Each row In dt.Rows
                ' A row with neither an installed date nor an AMC date has its installation name
                ' replaced by a single space. Such a card therefore shows a blank name in the
                ' grid, while the database row is left as it is.
                If row.IsNull("srnInstalledDate") And row.IsNull("srnAMCDate") Then
                    row.Item("srnInstallationName") = " "
                End If
            Next
            grdCardNo.DataSource = dt

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "ORGANiZER")

        Finally
            ls_sql = Nothing
            dt = Nothing
            row = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Styles grdCardNo after one of the two fill methods has bound it. Column 1 is the card number
    ''' and column 2 the installation name, matching the SELECT order. The ID and both date columns
    ''' stay bound but hidden.
    ''' </summary>
    Private Sub wp_AddtblCardNo()
        Try
            With grdCardNo
                .Columns(0).Visible = False
                .Columns(1).HeaderText = "Card No."
                .Columns(1).Width = 100
                .Columns(1).Resizable = DataGridViewTriState.True
                .Columns(1).ReadOnly = True
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(2).HeaderText = "Installation Name"
                .Columns(2).Width = 320
                .Columns(2).Resizable = DataGridViewTriState.True
                .Columns(2).ReadOnly = True
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(3).Visible = False
                .Columns(4).Visible = False
            End With

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "ORGANiZER")
        End Try
    End Sub

    Private Sub wp_FillComboCusSearch()
        Dim ls_Sql As String
        Try
            ' Only active customers are offered, sorted by name. CusName is displayed and the
            ' customer ID is the selected value.
            ls_Sql = "SELECT cusID,CusName FROM Customer Where cusIsActive = " & ClsValueParser.BooleanValue(True) & " ORDER BY CusName"
            cboBillingName_Search.DataSource = (clsDataStore.Access.FillStatement(ls_Sql))
            cboBillingName_Search.DisplayMember = "CusName"
            cboBillingName_Search.ValueMember = "CusID"
            ' Clearing the selection after binding leaves no customer chosen at first. The count
            ' check skips this step when the query returned no customers.
            If cboBillingName_Search.Items.Count > 0 Then
                cboBillingName_Search.SelectedIndex = -1
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "ORGANiZER")

        Finally
            ls_Sql = Nothing
        End Try
    End Sub

    'Edit the Card
    Private Sub wp_EditCardNo()
        ' Saves every edited field of the current card and its reminder and history changes inside
        ' one transaction on OAccessTrans. The SerialNo row is chosen by wl_SrnID and reassigned
        ' to wl_CusID. Any failure, including a bad date or amount typed into a text box, rolls
        ' back all three steps together.
        Dim ls_Insert, ls_InstallationName, ls_InstallationAddress, ls_InstallationTelephone, ls_BrandName As String
        Dim ls_ModelName, ls_Invoice, ls_Compressor As String
        Dim ls_FanMotorNo, ls_InstalledAt, ls_Tonnage, ls_Note, ls_ParentInvoiceDate As String
        Dim ll_RegID, ll_WarrantyTypeID As Long
        Dim ld_AMCAmount As Double
        Try
            ' The transaction opens before any input is parsed, so a CDate or CDbl failure below
            ' still reaches the rollback in the Catch.
            OAccessTrans.BeginTransaction()
            'AMC Date
            If Trim(txtAMCDate.Text) = "" Then
                ' An empty AMC date is placed unquoted into the SQL text, so the column is written
                ' as null rather than as a quoted date literal. ws_AMCDate is a form-level field
                ' and keeps this value after the method returns.
                ws_AMCDate = vbNull.ToString
            Else
                ' Non-empty dates are parsed with CDate and rewritten as a quoted yyyy/MM/dd
                ' literal. Text that CDate cannot parse throws and rolls back the edit.
                ws_AMCDate = "'" & Format(CDate(txtAMCDate.Text), "yyyy/MM/dd") & "'"
            End If
            'AMC Expiry Date
            If Trim(txtAMCExpiryDate.Text) = "" Then
                ws_AMCExpiryDate = vbNull.ToString
            Else
                ws_AMCExpiryDate = "'" & Format(CDate(txtAMCExpiryDate.Text), "yyyy/MM/dd") & "'"
            End If
            'Parent Invoice Date
            ls_ParentInvoiceDate = "'" & Format(dtpInvoiceDate.Value.Date, "yyyy/MM/dd") & "'"

            'InstallationName
            If Trim(txtName.Text) = "" Then
                ls_InstallationName = ""
            Else
                ' Text values are trimmed and every apostrophe is doubled so it survives inside a
                ' quoted SQL literal. For example, Joe's becomes Joe''s.
                ls_InstallationName = Trim(txtName.Text.Replace("'", "''"))
            End If
            'InstallationAddress
            If Trim(txtAddress.Text) = "" Then
                ls_InstallationAddress = ""
            Else
                ls_InstallationAddress = Trim(txtAddress.Text.Replace("'", "''"))
            End If
            'InstallationTelephone
            If Trim(txtPhone.Text) = "" Then
                ls_InstallationTelephone = ""
            Else
                ls_InstallationTelephone = Trim(txtPhone.Text.Replace("'", "''"))
            End If
            'Serial No
            If Trim(txtSerialNo.Text) = "" Then
                ws_SerialNo = ""
            Else
                ws_SerialNo = Trim(txtSerialNo.Text.Replace("'", "''"))
            End If
            'Region
            If IsNothing(cboRegion.SelectedValue) = True Then
                ' With no region selected, 0 is stored as the region ID. The warranty type below
                ' follows the same rule.
                ll_RegID = 0
            Else
                ll_RegID = CLng(cboRegion.SelectedValue)
            End If
            'Type
            If IsNothing(cboType.SelectedValue) = True Then
                ll_WarrantyTypeID = 0
            Else
                ll_WarrantyTypeID = CLng(cboType.SelectedValue)
            End If
            'Amount AMC
            If Trim(txtAMCAmount.Text) = "" Then
                ld_AMCAmount = 0
            Else
                ' An empty amount stores 0. Non-numeric text makes CDbl throw, which rolls back
                ' the whole edit.
                ld_AMCAmount = CDbl(Trim(txtAMCAmount.Text))
            End If
            'ModelName
            If Trim(txtModelName.Text) = "" Then
                ls_ModelName = ""
            Else
                ls_ModelName = Trim(txtModelName.Text.Replace("'", "''"))
            End If
            'Brand Name
            If Trim(txtBrandName.Text) = "" Then
                ls_BrandName = ""
            Else
                ls_BrandName = Trim(txtBrandName.Text.Replace("'", "''"))
            End If
            'Tonnage
            If Trim(txtTonnage.Text) = "" Then
                ls_Tonnage = ""
            Else
                ls_Tonnage = Trim(txtTonnage.Text.Replace("'", "''"))
            End If
            'Compressor No
            If Trim(txtCompressor.Text) = "" Then
                ls_Compressor = ""
            Else
                ls_Compressor = Trim(txtCompressor.Text.Replace("'", "''"))
            End If
            'Fan Motor No
            If Trim(txtFanMotorNo.Text) = "" Then
                ls_FanMotorNo = ""
            Else
                ls_FanMotorNo = Trim(txtFanMotorNo.Text.Replace("'", "''"))
            End If
            'Installed At
            If Trim(txtInstalledAt.Text) = "" Then
                ls_InstalledAt = ""
            Else
                ls_InstalledAt = Trim(txtInstalledAt.Text.Replace("'", "''"))
            End If
            'Remarks Note
            If Trim(txtNote.Text) = "" Then
                ls_Note = ""
            Else
                ls_Note = Trim(txtNote.Text.Replace("'", "''"))
            End If
            'Invoice
            If Trim(txtInvoice.Text) = "" Then
                ls_Invoice = ""
            Else
                ls_Invoice = Trim(txtInvoice.Text.Replace("'", "''"))
            End If

            ' Dates and numeric IDs are concatenated without quotes, while text fields sit inside
            ' single quotes. The parent invoice date always comes from the date picker, so it is
            ' never null.
            ls_Insert = " UPDATE SerialNo SET cusID = " & wl_CusID & ", srnAmcDate =" & ws_AMCDate & ", srnAmcExpireDate = " & ws_AMCExpiryDate & ", srnInstallationName = '" & ls_InstallationName & "', srnInstallationAddress = '" & ls_InstallationAddress & "', srnInstallationTelephone = '" & ls_InstallationTelephone & "', srnSerialNumber = '" & ws_SerialNo & "', RegID = " & ll_RegID & ", srnWarrantyType_lstID=" & ll_WarrantyTypeID & ", srnAmcAmount = " & ld_AMCAmount & ", srnBrandName = '" & ls_BrandName & "', SrnModelName = '" & ls_ModelName & "', srnTon = '" & ls_Tonnage & "', srnCompressorNo = '" & ls_Compressor & "', srnFanMotorNo = '" & ls_FanMotorNo & "', srnInstalledAT = '" & ls_InstalledAt & "', srnRemarks = '" & ls_Note & "', srnParentInvoiceNo = '" & ls_Invoice & "', srnParentInvoiceDate = " & ls_ParentInvoiceDate & " WHERE srnID = " & wl_SrnID
            OAccessTrans.UpdateStatement(ls_Insert)
            ' Reminder and history changes run on the same transaction after the card update. An
            ' exception rethrown by either one skips the commit and rolls back all three steps
            ' together.
            wp_UpdateServicePending()
            wp_UpdateServiceHistory()

            OAccessTrans.CommitTransaction()

        Catch ex As Exception
            ' Rolls back the card update along with any reminder or history statements already
            ' executed.
            OAccessTrans.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "ORGANiZER")

        Finally
            ls_Insert = Nothing
            ls_InstallationName = Nothing
            ls_InstallationAddress = Nothing
            ls_ModelName = Nothing
            ls_BrandName = Nothing
            ls_Invoice = Nothing
            ls_InstallationTelephone = Nothing
            ls_InstalledAt = Nothing
            ls_Compressor = Nothing
            ls_Note = Nothing
            ls_ParentInvoiceDate = Nothing
            ls_FanMotorNo = Nothing
            ls_Tonnage = Nothing
            ld_AMCAmount = Nothing
            ll_WarrantyTypeID = Nothing
            ll_RegID = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Writes pending reminder edits held in odt_SerReminder back to ServiceReminder, deciding per
    ''' row from IsDeleted and svrID. It runs inside the caller's transaction and does not commit by
    ''' itself.
    ''' </summary>
    Private Sub wp_UpdateServicePending()
        Dim row As DataRow
        Dim ls_Date As String
        Try
            For Each row In odt_SerReminder.Rows
                ' A deleted row is removed from the database only if svrID is positive. A row
                ' added and then deleted before saving has svrID 0 and is simply skipped.
                If row("IsDeleted") = True Then
                    If row("svrID") > 0 Then
                        OAccessTrans.DeleteStatement("DELETE FROM ServiceReminder WHERE svrID = " & row("svrID"))
                    End If
                Else
                    ' svrID 0 marks a reminder not yet saved, so it is inserted for the current
                    ' customer and card. A positive svrID updates only the date, and a negative
                    ' svrID matches neither branch and is ignored.
                    If row("svrID") = 0 Then
                        ls_Date = "'" & Format(CDate(row("svrDate")), "yyyy/MM/dd") & "'"
                        OAccessTrans.InsertStatement("INSERT INTO ServiceReminder(cusId,srnID,svrDate) VALUES(" & wl_CusID & ", " & wl_SrnID & ", " & ls_Date & ")")
                    ElseIf row("svrID") > 0 Then
                        ls_Date = "'" & Format(CDate(row("svrDate")), "yyyy/MM/dd") & "'"
                        OAccessTrans.UpdateStatement("UPDATE ServiceReminder SET svrDate = " & ls_Date & vbNullString & " WHERE svrID = " & row("svrID"))
                    End If
                End If
            Next row
        Catch ex As Exception
            ' The error is passed up so that wp_EditCardNo rolls back and shows the message.
            Throw ex
        Finally
            row = Nothing
            ls_Date = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Applies deletions and edits from odt_SerHistory to ServiceHistory within the caller's
    ''' transaction. Only rows with a positive svhId are touched; rows with svhId 0 or less are
    ''' neither inserted nor deleted here.
    ''' </summary>
    Private Sub wp_UpdateServiceHistory()
        Dim row As DataRow
        Dim ls_DateAssigned, ls_DateCompleted, ls_Record_No, ls_Remarks As String
        Try
            For Each row In odt_SerHistory.Rows
                If row("IsDeleted") = True Then
                    If row("svhId") > 0 Then
                        OAccessTrans.DeleteStatement("DELETE FROM ServiceHistory WHERE svhId = " & row("svhId"))
                    End If
                Else
                    ' Both dates are passed through CDate, so a null assigned or completed date
                    ' throws. That exception rolls back the whole card edit.
                    If row("svhId") > 0 Then
                        'Assigned Date
                        ls_DateAssigned = "'" & Format(CDate(row("svhAssignedDate")), "yyyy/MM/dd") & "'"
                        'Solved Date
                        ls_DateCompleted = "'" & Format(CDate(row("svhCompletedDate")), "yyyy/MM/dd") & "'"
                        'RecordNo
                        If IsDBNull(row("svhRecordNo")) Then
                            ' A null record number or remarks value is written as an empty string
                            ' rather than as null.
                            ls_Record_No = ""
                        Else
                            ls_Record_No = CStr(row("svhRecordNo"))
                            ls_Record_No = ls_Record_No.Replace("'", "''")
                        End If
                        'Remarks
                        If IsDBNull(row("svhRemarks")) Then
                            ls_Remarks = ""
                        Else
                            ls_Remarks = CStr(row("svhRemarks"))
                            ls_Remarks = ls_Remarks.Replace("'", "''")
                        End If
                        ' The employee IDs are inserted unquoted straight from the row. The record
                        ' number and remarks are written as quoted text with apostrophes doubled.
                        OAccessTrans.UpdateStatement("UPDATE ServiceHistory SET svhAssignedDate = " & ls_DateAssigned & "," & " svhAssigned_empId = " & row("Emp_AssignedID") & "," & " svhCompletedDate = " & ls_DateCompleted & "," & " svhCompleted_EmpID = " & row("Emp_CompletedID") & "," & " svhRecordNo='" & ls_Record_No & "'," & " svhRemarks = '" & ls_Remarks & "'" & " WHERE svhID = " & row("svhID"))
                    End If
                End If
            Next row

        Catch ex As Exception
            ' The error is passed up so that wp_EditCardNo rolls back and shows the message.
            Throw ex

        Finally
            row = Nothing
            ls_DateAssigned = Nothing
            ls_DateCompleted = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Enables or disables the form's buttons from the user's rights. The flags set here are also
    ''' read later by wp_CheckRightsOnGridClick.
    ''' </summary>
    Private Sub wp_CheckRightsOnLoad()
        Try
            ' A profile ID of -1 skips every check, so the controls keep whatever state they
            ' already had.
            If Not log_ProfileID = -1 Then
                ' The rights for module 33 are loaded into the add, edit, print, delete and cancel
                ' flags that are tested below.
                ModLogin.wf_CheckModuleRights(33, wb_Add, wb_Edit, wb_Print, wb_Delete, wb_Cancel)

                If Not wb_Add Then
                    btnAdd.Enabled = False
                ElseIf wb_Add Then
                    btnAdd.Enabled = True
                End If

                If Not wb_Edit Then
                    tsCardNo.Items(2).Enabled = False
                    btnChangeCustomer.Enabled = False
                    btnDate.Enabled = False
                    btnChangeDetails.Enabled = False
                    btnEdit.Enabled = False
                ElseIf wb_Edit Then
                    ' On load the third toolbar item is disabled in both branches. Only
                    ' wp_CheckRightsOnGridClick turns it on, when the edit right is held.
                    tsCardNo.Items(2).Enabled = False
                    btnChangeCustomer.Enabled = True
                    btnDate.Enabled = True
                    btnChangeDetails.Enabled = True
                    btnEdit.Enabled = True
                End If

                If Not wb_Delete Then
                    btnDelete.Enabled = False
                ElseIf wb_Delete Then
                    btnDelete.Enabled = True
                End If

                If wb_Cancel Then
                    tsbcancelcard.Enabled = True
                Else
                    tsbcancelcard.Enabled = False
                End If
                ' The new-card button follows the enabled state of the main form's new-AMC menu
                ' item rather than any of the rights flags.
                If My.Forms.frmMain.tsmiNewAMC.Enabled Then 'Add
                    tsbnewcard.Enabled = True
                Else
                    tsbnewcard.Enabled = False
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Re-applies only the edit right to the edit controls when a row is clicked, using the wb_Edit
    ''' value stored by wp_CheckRightsOnLoad. Unlike the load check, this one ignores the profile ID
    ''' and also enables the third toolbar item.
    ''' </summary>
    Private Sub wp_CheckRightsOnGridClick()
        Try
            If Not wb_Edit Then
                tsCardNo.Items(2).Enabled = False
                btnChangeCustomer.Enabled = False
                btnDate.Enabled = False
                btnChangeDetails.Enabled = False
                btnEdit.Enabled = False
            ElseIf wb_Edit Then
                tsCardNo.Items(2).Enabled = True
                btnChangeCustomer.Enabled = True
                btnDate.Enabled = True
                btnChangeDetails.Enabled = True
                btnEdit.Enabled = True
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "ORGANiZER")
        End Try
    End Sub

#End Region

End Class
End Namespace
