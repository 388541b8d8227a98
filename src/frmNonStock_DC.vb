' Maintains non-stock delivery challans (DCs) raised against purchase orders (POs), for the
' current department and year. A header grid lists recent DCs. Picking one loads its header into
' the text boxes and its lines into odt_DCDetails, which is bound to the detail grid. For a new
' DC, choosing a PO fills the grid with the PO lines still owed. On save, the header, the detail
' rows, the PO delivered totals and the DC counter are written together inside the OAccessTrans
' transaction. Delete and cancel are refused while a bill exists for the DC. Toolbar items are
' enabled from module rights, which are checked on load, on a grid click and on New.
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Windows.Forms
Namespace Organizer
Public Class frmNonStock_DC
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    ''' <summary>
    ''' Detail lines of the DC on screen. wp_DataTable builds it once and it stays bound to
    ''' grdNSDCdetails. Save, delete and the cancel dialogs all read the same instance, so its rows
    ''' must match the DC being acted on.
    ''' </summary>
    Dim odt_DCDetails As DataTable

    ''' <summary>
    ''' Set by a PO choice in the combo or by loading a DC. Every PO-based query and the customer
    ''' lookup read it.
    ''' </summary>
    Dim wl_NPohID As Long       'PO ID
    ''' <summary>
    ''' Zero means the form holds a new DC, so save inserts; any other value is the loaded DC, so
    ''' save updates. wp_Add replaces it with the id returned by the header insert, so printing
    ''' right after a save finds the new DC.
    ''' </summary>
    Dim wl_NDchID As Long       'DC ID
    Dim wl_NPoDID As Long       'PODet ID
    ''' <summary>
    ''' Holds two kinds of number: the number wp_GetDCNo reserves for a new DC, and the number typed
    ''' into the DC No. box for a lookup by wp_RetFromOdrNo.
    ''' </summary>
    Dim wl_DCNumber As Long
    Dim wl_CusID As Long

    ''' <summary>
    ''' Rights flags filled by wf_CheckModuleRights in wp_CheckRightsOnLoad. The grid-click and New
    ''' handlers reuse them without asking again.
    ''' </summary>
    Private wb_Add As Boolean
    Private wb_Edit As Boolean
    Private wb_Delete As Boolean
    Private wb_Print As Boolean
    Private wb_Cancel As Boolean

    ''' <summary>
    ''' A single transaction object is shared by every write path. Helpers such as wp_GetDCNo and
    ''' wp_AddDCDetails call it without beginning a transaction themselves, so they must run between
    ''' a caller's BeginTransaction and its Commit or Rollback.
    ''' </summary>
    Dim OAccessTrans As New clsDataStore.Access.Transaction()


    ''' <summary>
    ''' Each failing check sets its own error icon and takes focus, so focus ends on the last
    ''' failing text field. The checks do not stop at the first failure, so every error is marked in
    ''' one pass. The grid check sets no focus.
    ''' </summary>
    Private Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid

        Try

            wf_Isvalid = True

            ' The PO is only required while the combo is enabled. A loaded DC disables the combo,
            ' so an edit passes even though SelectedValue is empty.
            If cboPONumber.Enabled = True And IsNothing(cboPONumber.SelectedValue) Then
                wf_Isvalid = False
                epNSDC.SetError(cboPONumber, "Please select a PO")
                cboPONumber.Focus()
            Else
                epNSDC.SetError(cboPONumber, "")
            End If

            ' The series box is shown only when the department's auto flag is set (see
            ' wp_CheckDCSeries). A hidden box is never required.
            If txtDCSeries.Visible = True And Trim(txtDCSeries.Text) = "" Then
                wf_Isvalid = False
                epNSDC.SetError(txtDCSeries, "Please enter the DC Series")
                txtDCSeries.Focus()
            Else
                epNSDC.SetError(txtDCSeries, "")
            End If

            If Trim(txtDeliveryName.Text) = "" Then
                wf_Isvalid = False
                epNSDC.SetError(txtDeliveryName, "Please enter the Delivery Name")
                txtDeliveryName.Focus()
            Else
                epNSDC.SetError(txtDeliveryName, "")
            End If

            If Trim(txtDeliveryAddress.Text) = "" Then
                wf_Isvalid = False
                epNSDC.SetError(txtDeliveryAddress, "Please enter the Delivery Address")
                txtDeliveryAddress.Focus()
            Else
                epNSDC.SetError(txtDeliveryAddress, "")
            End If

            ' Passes when at least one grid row has a delivered quantity. Rows of a loaded DC
            ' carry their saved quantities, so an existing DC passes here.
            If wf_CheckDeliveredQty() = False Then
                wf_Isvalid = False
                epNSDC.SetError(grdNSDCdetails, "Please enter the Quantity Delivered")
            Else
                epNSDC.SetError(grdNSDCdetails, "")
            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Function

    ''' <summary>
    ''' Saves a new DC as one transaction. The steps run in order: reserve the next number, insert
    ''' the header and keep its id, insert the lines and raise the PO delivered totals, then store
    ''' the new number as the counter's last value. Any error rolls back all of it, including a
    ''' counter row created on the way. Example: if LastNo holds 41, the DC is saved as 42 and
    ''' LastNo becomes 42.
    ''' </summary>
    Private Sub wp_Add() Implements ITransaction.wp_Add

        Dim ls_sql As String
        Dim ls_DeliveryName As String
        Dim ls_DeliveryAddress As String
        Dim ls_DespatchTo As String
        Dim ls_Through As String
        Dim ls_DocThrough As String
        Dim ls_From As String
        Dim ls_Date As String
        Dim Is_DCSeries As String

        Try

            OAccessTrans.BeginTransaction()

            ' Runs inside the transaction, so the counter row it may create is undone on rollback.
            wp_GetDCNo()

            ' The date goes into the SQL as a quoted literal in yyyy/MM/dd form, built from the
            ' date part only.
            ls_Date = "'" & Format(dtpNSDCDate.Value.Date, "yyyy/MM/dd") & "'"
            If Trim(txtDeliveryName.Text) = "" Then
                ls_DeliveryName = ""
            Else
                ' Each single quote is doubled so it stays inside the SQL string literal. For
                ' example, O'Neil becomes O''Neil. Trim runs after the replace.
                ls_DeliveryName = Trim(txtDeliveryName.Text.Replace("'", "''"))
            End If

            If Trim(txtDeliveryAddress.Text) = "" Then
                ls_DeliveryAddress = ""
            Else
                ls_DeliveryAddress = Trim(txtDeliveryAddress.Text.Replace("'", "''"))
            End If

            If Trim(txtDispathTo.Text) = "" Then
                ls_DespatchTo = ""
            Else
                ls_DespatchTo = Trim(txtDispathTo.Text.Replace("'", "''"))
            End If

            If Trim(txtThrough.Text) = "" Then
                ls_Through = ""
            Else
                ls_Through = Trim(txtThrough.Text.Replace("'", "''"))
            End If

            If Trim(txtDocThrough.Text) = "" Then
                ls_DocThrough = ""
            Else
                ls_DocThrough = Trim(txtDocThrough.Text.Replace("'", "''"))
            End If

            If Trim(txtFrom.Text) = "" Then
                ls_From = ""
            Else
                ls_From = Trim(txtFrom.Text.Replace("'", "''"))
            End If

            If Trim(txtDCSeries.Text) = "" Then
                Is_DCSeries = ""
            Else
                Is_DCSeries = Trim(txtDCSeries.Text.Replace("'", "''"))
            End If

            ' The customer comes from the PO header, so the DC is stored under the PO's customer.
            wl_CusID = wf_GetCusIDFrmPONS()

            ' The billing type is written as 2. The header grid, the search and the trial count
            ' all select only rows with this value.
            ls_sql = "INSERT INTO dcHeaderNonStock(ndchNumber,ndchDate,npohID,ndchDeliveryName,ndchDeliveryAddress,ndchDespatchTo,ndchThrough,ndchDocumentThrough,ndchForm,ndchBillingType_lstID,depId,cusID,YearID,ndchDCSeries) " & _
                "VALUES(" & wl_DCNumber & "," & ls_Date & "," & wl_NPohID & ",'" & ls_DeliveryName & "','" & ls_DeliveryAddress & "','" & ls_DespatchTo & "','" & ls_Through & "','" & ls_DocThrough & "','" & ls_From & "',2," & comm_lw_depID & "," & wl_CusID & "," & comm_lw_YearID & ", '" & Is_DCSeries & "')"
            ' The returned id is needed before the detail rows are written, because each detail
            ' row is inserted with wl_NDchID.
            wl_NDchID = OAccessTrans.InsertStatement(ls_sql)

            wp_AddDCDetails()

            ' The counter is updated only after the header and lines are saved. If anything fails
            ' earlier, the rollback leaves LastNo unchanged.
            wp_UpdateDCNo()

            OAccessTrans.CommitTransaction()

            MsgBox("New DC No. " & CStr(wl_DCNumber), MsgBoxStyle.Information, "NS - New Delivery Challan No.")

        Catch ex As Exception
            OAccessTrans.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")

        Finally
            ls_sql = Nothing
            ls_Date = Nothing
            ls_DeliveryName = Nothing
            ls_DeliveryAddress = Nothing
            ls_DespatchTo = Nothing
            ls_Through = Nothing
            ls_DocThrough = Nothing
            ls_From = Nothing
            Is_DCSeries = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Resets the entry fields to the new-DC state. Clearing odt_DCDetails keeps its columns and
    ''' binding and drops only the rows. wl_NDchID and wl_NPohID are left as they are, so callers
    ''' that start a new DC also reset wl_NDchID (see wp_New).
    ''' </summary>
    Private Sub wp_Clear() Implements ITransaction.wp_Clear

        Try
            ''ALways be the first Statement
            If Not IsNothing(odt_DCDetails) Then odt_DCDetails.Clear()
            ' Shows this marker until a DC is saved or loaded. Val of this text is 0, so Page Up
            ' from a new form looks up DC 1.
            txtNSDCNo.Text = "<<NEW>>"
            txtDCSeries.Clear()
            txtDeliveryName.Clear()
            txtDeliveryAddress.Clear()
            txtDispathTo.Clear()
            txtDocThrough.Clear()
            txtFrom.Clear()
            txtThrough.Clear()

            lblCancelRemarks.Visible = False
            lblCancelTitle.Visible = False

            ' A loaded DC disables the combo, so it is enabled again here for the next new DC.
            cboPONumber.Enabled = True
            cboPONumber.Text = ""
            dtpNSDCDate.Value = Today


            If cboPONumber.Items.Count > 0 Then
                cboPONumber.SelectedIndex = -1
            End If

            epNSDC.SetError(cboPONumber, "")
            epNSDC.SetError(grdNSDCdetails, "")
            epNSDC.SetError(txtDeliveryName, "")
            epNSDC.SetError(txtDeliveryAddress, "")
            epNSDC.SetError(txtDCSeries, "")

            lblDisplay.Text = ""

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    ''' <summary>
    ''' Deletes the loaded DC after confirmation. Two bill checks run first: CanDeleteStatements
    ''' with a count of all bills for the DC, then wf_CheckNSBill with a count of bills not
    ''' cancelled. A failure inside the transaction rolls back both the delivered-total changes and
    ''' the row deletes.
    ''' </summary>
    Private Sub wp_Delete() Implements ITransaction.wp_Delete

        Dim lc_Count As New Collection()
        Dim ll_PodID As Long
        Dim ls_sql As String
        Dim dr_Row As DataRow

        Try

            If wl_NDchID = 0 Then
                MsgBox("Please select the DC to Delete", MsgBoxStyle.Exclamation, "ORGANiZER")
            Else
                If MessageBox.Show("Are you sure you want to Delete this DC ?", "About to Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    ' Counts every bill that refers to this DC, cancelled or not.
                    ' CanDeleteStatements decides from this query whether the delete may go on.
                    lc_Count.Add("SELECT count(nbihId) FROM BillHeaderNonStock WHERE ndchID = " & wl_NDchID)
                    If clsDataStore.Access.CanDeleteStatements(lc_Count) = True Then
                        If wf_CheckNSBill() = 0 Then
                            OAccessTrans.BeginTransaction()

                            ' The PO delivered totals lose this DC's saved lines before the header
                            ' and detail rows are removed, all in one transaction. The loop uses
                            ' the lines currently in odt_DCDetails, so the DC must be loaded into
                            ' the grid first. A cancelled DC has given its lines back already.
                            For Each dr_Row In odt_DCDetails.Rows
                                ll_PodID = dr_Row.Item("npodID")
                                ' Rows with ndcdID 0 are open PO lines added by the union fill and
                                ' were never delivered by this DC, so they are skipped.
                                If dr_Row.Item("ndcdID") <> 0 And Not lblCancelRemarks.Visible Then wp_RevertDeliveredQty(ll_PodID, dr_Row.Item("Qty"))
                            Next

                            ls_sql = "DELETE FROM dcHeaderNonStock WHERE ndchID = " & wl_NDchID
                            OAccessTrans.DeleteStatement(ls_sql)

                            ls_sql = "DELETE FROM dcDetailNonStock WHERE ndchID = " & wl_NDchID
                            OAccessTrans.DeleteStatement(ls_sql)

                            OAccessTrans.CommitTransaction()
                            ' After commit the form resets to a new DC, the header list reloads
                            ' without the deleted DC, and the trial counter is refreshed.
                            wp_New()
                            wp_FillGridDCHeader()
                            wp_TrialCount()
                            cboPONumber.Focus()

                        Else
                            MsgBox("Bill is already generated for the selected DC" & vbNewLine & "Please Cancel the Bill.", MsgBoxStyle.Exclamation, "DC cannot be deleted.")
                        End If
                    Else
                        MsgBox("Bill already generated for the selected DC." & vbNewLine & "Please delete the Bill.", MsgBoxStyle.Exclamation, "DC cannot be deleted")
                    End If
                End If
            End If

        Catch ex As Exception
            OAccessTrans.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")

        Finally
            lc_Count = Nothing
            dr_Row = Nothing
            ls_sql = Nothing
            ll_PodID = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Updates the header fields of the loaded DC and adds any newly entered lines in one
    ''' transaction. The DC number, the PO and the lines saved earlier are not rewritten. Only grid
    ''' rows with ndcdID 0 and a delivered quantity are inserted.
    ''' </summary>
    Private Sub wp_Edit() Implements ITransaction.wp_Edit

        Dim ls_sql As String
        Dim ls_DeliveryName As String
        Dim ls_DeliveryAddress As String
        Dim ls_DespatchTo As String
        Dim ls_Through As String
        Dim ls_DocThrough As String
        Dim ls_From As String
        Dim ls_Date As String
        Dim Is_DCSeries As String


        Try
            OAccessTrans.BeginTransaction()

            ls_Date = "'" & Format(dtpNSDCDate.Value.Date, "yyyy/MM/dd") & "'"
            If Trim(txtDeliveryName.Text) = "" Then
                ls_DeliveryName = ""
            Else
                ls_DeliveryName = Trim(txtDeliveryName.Text.Replace("'", "''"))
            End If

            If Trim(txtDeliveryAddress.Text) = "" Then
                ls_DeliveryAddress = ""
            Else
                ls_DeliveryAddress = Trim(txtDeliveryAddress.Text.Replace("'", "''"))
            End If

            If Trim(txtDispathTo.Text) = "" Then
                ls_DespatchTo = ""
            Else
                ls_DespatchTo = Trim(txtDispathTo.Text.Replace("'", "''"))
            End If

            If Trim(txtThrough.Text) = "" Then
                ls_Through = ""
            Else
                ls_Through = Trim(txtThrough.Text.Replace("'", "''"))
            End If

            If Trim(txtDocThrough.Text) = "" Then
                ls_DocThrough = ""
            Else
                ls_DocThrough = Trim(txtDocThrough.Text.Replace("'", "''"))
            End If

            If Trim(txtFrom.Text) = "" Then
                ls_From = ""
            Else
                ls_From = Trim(txtFrom.Text.Replace("'", "''"))
            End If

            If Trim(txtDCSeries.Text) = "" Then
                Is_DCSeries = ""
            Else
                Is_DCSeries = Trim(txtDCSeries.Text.Replace("'", "''"))
            End If

            ' The WHERE clause uses wl_NDchID, so this path relies on a DC having been loaded.
            ' tsbSave_Click calls it only when that id is non-zero.
            ls_sql = "UPDATE dcHeaderNonStock SET ndchDate = " & ls_Date & ",ndchDeliveryName = '" & ls_DeliveryName & "',ndchDeliveryAddress = '" & ls_DeliveryAddress & "',ndchDespatchTo = '" & ls_DespatchTo & "',ndchThrough = '" & ls_Through & "',ndchDocumentThrough = '" & ls_DocThrough & "',ndchForm = '" & ls_From & "',ndchDCSeries = '" & Is_DCSeries & "' WHERE ndchID = " & wl_NDchID
            OAccessTrans.UpdateStatement(ls_sql)

            wp_EditDCDetails()

            OAccessTrans.CommitTransaction()

        Catch ex As Exception
            OAccessTrans.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")

        Finally
            ls_sql = Nothing
            ls_Date = Nothing
            ls_DeliveryName = Nothing
            ls_DeliveryAddress = Nothing
            ls_DespatchTo = Nothing
            ls_Through = Nothing
            ls_DocThrough = Nothing
            ls_From = Nothing
            Is_DCSeries = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Startup order matters. The header grid must be bound before wp_AddTableStyles indexes its
    ''' columns, and wp_DataTable must build odt_DCDetails before any detail fill or Clear uses it.
    ''' </summary>
    Private Sub wp_Fill() Implements ITransaction.wp_Fill

        Try
            wp_CheckDCSeries()
            wp_FillGridDCHeader()
            wp_AddTableStyles()
            wp_FillComboPO()
            wp_DataTable()
            wp_TrialCount()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    ''' <summary>
    ''' Loads the DC in wl_NDchID, within the current department and year, into the form. A DC
    ''' without a cancel date shows its saved lines plus the PO's open lines. A cancelled DC shows
    ''' only its saved lines, so no new lines can be added to it. When no row matches, the form
    ''' stays cleared.
    ''' </summary>
    Private Sub wp_Retrieve() Implements ITransaction.wp_Retrieve

        Dim ls_sql As String
        Dim dt_Get As New DataTable

        Try
            wp_Clear()
            ' Unbinding the combo lets the PO text be shown even when that PO has no open quantity
            ' left and so is missing from the combo's list.
            cboPONumber.DataSource = Nothing

            ls_sql = "SELECT dcHeaderNonStock.ndchNumber, dcHeaderNonStock.ndchDate, dcHeaderNonStock.npohID,dcHeaderNonStock.ndchDeliveryName, dcHeaderNonStock.ndchDeliveryAddress, dcHeaderNonStock.ndchDCSeries, dcHeaderNonStock.ndchDespatchTo, dcHeaderNonStock.ndchThrough, dcHeaderNonStock.ndchDocumentThrough, dcHeaderNonStock.ndchForm, dcHeaderNonStock.ndchCancelledDate, dcHeaderNonStock.ndchCancelledReason, " _
            & ClsFieldParser.ConvertToString("poHeaderNonStock.npohNumber") & "+' '+poHeaderNonStock.npohBillingName as PO " _
                & "FROM dcHeaderNonStock  LEFT JOIN poHeaderNonStock ON dcHeaderNonStock.npohID = poHeaderNonStock.npohID " _
                        & "WHERE dcHeaderNonStock.ndchID = " & wl_NDchID & " AND dcHeaderNonStock.depID = " & comm_lw_depID & " " _
                        & "AND dcHeaderNonStock.YearID = " & comm_lw_YearID
            clsDataStore.Access.FillStatement(ls_sql, dt_Get)

            If dt_Get.Rows.Count > 0 Then
                wl_NPohID = dt_Get.Rows(0).Item("npohID")

                dtpNSDCDate.Value = CDate(dt_Get.Rows(0).Item("ndchDate"))
                If dt_Get.Rows(0).IsNull("ndchNumber") Then
                    txtNSDCNo.Text = 0
                Else
                    txtNSDCNo.Text = dt_Get.Rows(0).Item("ndchNumber")
                End If

                If dt_Get.Rows(0).IsNull("PO") Then
                    cboPONumber.Text = ""
                Else
                    cboPONumber.Text = CStr(dt_Get.Rows(0).Item("PO"))
                    ' Disabling the combo locks the PO of a saved DC and makes wf_Isvalid skip the
                    ' PO check.
                    cboPONumber.Enabled = False
                End If

                If dt_Get.Rows(0).IsNull("ndchDeliveryName") Then
                    txtDeliveryName.Text = ""
                Else
                    txtDeliveryName.Text = CStr(dt_Get.Rows(0).Item("ndchDeliveryName"))
                    ' The delivery name is also echoed in lblDisplay, which wp_Clear empties.
                    lblDisplay.Text = dt_Get.Rows(0).Item("ndchDeliveryName")
                End If

                If dt_Get.Rows(0).IsNull("ndchDeliveryAddress") Then
                    txtDeliveryAddress.Text = ""
                Else
                    txtDeliveryAddress.Text = CStr(dt_Get.Rows(0).Item("ndchDeliveryAddress"))
                End If

                If dt_Get.Rows(0).IsNull("ndchDespatchTo") Then
                    txtDispathTo.Text = ""
                Else
                    txtDispathTo.Text = CStr(dt_Get.Rows(0).Item("ndchDespatchTo"))
                End If

                If dt_Get.Rows(0).IsNull("ndchThrough") Then
                    txtThrough.Text = ""
                Else
                    txtThrough.Text = CStr(dt_Get.Rows(0).Item("ndchThrough"))
                End If

                If dt_Get.Rows(0).IsNull("ndchDocumentThrough") Then
                    txtDocThrough.Text = ""
                Else
                    txtDocThrough.Text = CStr(dt_Get.Rows(0).Item("ndchDocumentThrough"))
                End If

                If dt_Get.Rows(0).IsNull("ndchForm") Then
                    txtFrom.Text = ""
                Else
                    txtFrom.Text = CStr(dt_Get.Rows(0).Item("ndchForm"))
                End If

                If dt_Get.Rows(0).IsNull("ndchDCSeries") Then
                    txtDCSeries.Text = ""
                Else
                    txtDCSeries.Text = CStr(dt_Get.Rows(0).Item("ndchDCSeries"))
                End If

                If dt_Get.Rows(0).IsNull("ndchCancelledDate") Then
                    lblCancelRemarks.Visible = False
                    lblCancelTitle.Visible = False

                    ''FIll the Grid of DC Details
                    wp_FillGridDCDetails(2)
                Else
                    lblCancelTitle.Visible = True
                    lblCancelRemarks.Visible = True
                    lblCancelRemarks.Text = "Cancelled Date: " & dt_Get.Rows(0).Item("ndchCancelledDate") & vbNewLine & "Cancelled Reason: " & vbNewLine & dt_Get.Rows(0).Item("ndchCancelledReason")

                    wp_FillGridDCDetails(3)
                End If

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")

        End Try

    End Sub

#Region "FUNCTIONS in PUBLIC"

#End Region

#Region "FUNCTIONS in PRIVATE"

    ''' <summary>
    ''' Lists the 10 newest DCs of billing type 2 for the current department and year, newest id
    ''' first. wp_AddTableStyles hides and labels the columns by position, so the order of the
    ''' selected columns must not change.
    ''' </summary>
    Private Sub wp_FillGridDCHeader()

        Dim ls_sql As String

        Try
            ls_sql = "SELECT TOP 10 dc.ndchId,dc.npohID,dc.ndchNumber,dc.ndchDate,po.npohNumber, dc.ndchDeliveryName " _
                            & "FROM (dcHeaderNonStock as dc LEFT JOIN PoHeaderNonStock as po on dc.npohID=po.npohID) " _
                             & "WHERE dc.ndchBillingType_LstID = 2 AND dc.DepId = " & comm_lw_depID & " AND dc.YearID = " & comm_lw_YearID & " Order By dc.ndchId DESC"

            grdNSDCHeader.DataSource = clsDataStore.Access.FillStatement(ls_sql)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally

            ls_sql = Nothing

        End Try

    End Sub

    ''' <summary>
    ''' Reads the department's auto flag through CBool and shows or hides the series field to match.
    ''' Because wf_Isvalid checks the field's visibility, this flag also decides whether a series is
    ''' required.
    ''' </summary>
    Private Sub wp_CheckDCSeries()

        Dim lb_Status As Boolean
        Dim ls_Sql As String

        Try
            ls_Sql = "SELECT depNSDC_IsAuto FROM Department WHERE depID = " & comm_lw_depID
            lb_Status = CBool(clsDataStore.Access.GetSingleValue(ls_Sql))
            If lb_Status = True Then
                lblDCSeries.Visible = True
                txtDCSeries.Visible = True
            ElseIf lb_Status = False Then
                lblDCSeries.Visible = False
                txtDCSeries.Visible = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")

        Finally
            ls_Sql = Nothing
            lb_Status = False
        End Try

    End Sub

    ''' <summary>
    ''' Positions follow the select list in wp_FillGridDCHeader. The two ids (0, 1) and the PO
    ''' number (4) are hidden, but the ndchID column is still read by name on a grid click.
    ''' </summary>
    Private Sub wp_AddTableStyles()

        Try
            With grdNSDCHeader
                .Columns(0).Visible = False
                .Columns(1).Visible = False

                .Columns(2).HeaderText = "DC No."
                .Columns(2).Width = 70
                .Columns(2).Resizable = DataGridViewTriState.True
                .Columns(2).ReadOnly = True
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(3).HeaderText = "DC Date"
                .Columns(3).Width = 100
                .Columns(3).Resizable = DataGridViewTriState.True
                .Columns(3).ReadOnly = True
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(4).Visible = False

                .Columns(5).HeaderText = "Delivery Name"
                .Columns(5).Width = 262
                .Columns(5).Resizable = DataGridViewTriState.True
                .Columns(5).ReadOnly = True
                .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            End With

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")

        End Try

    End Sub


    ''' <summary>
    ''' Lists POs of billing type 2 that are not cancelled and have at least one line where the
    ''' ordered and delivered quantities differ. The detail join gives one row per line, so DISTINCT
    ''' cuts the list to one entry per PO. The shown text is the PO number joined to the billing
    ''' name, and the value is npohID.
    ''' </summary>
    Private Sub wp_FillComboPO()
        Dim ls_Sql As String

        Try

            ls_Sql = "SELECT DISTINCT p.npohID," & ClsFieldParser.ConvertToString("p.npohNumber") & "+' '+p.npohBillingName as BillingName " _
                            & "FROM ((poHeaderNonStock AS p LEFT JOIN poDetailNonStock  AS pod ON p.npohID = pod.npohID) LEFT JOIN Department AS  d ON p.depID = d.depID) " _
                            & "LEFT JOIN SysChild AS sc ON p.npohPaymentType_lstID = sc.lstID WHERE p.npohBillingType_lstID = 2 " _
                            & "AND pod.npodQty <> [pod].[npodQtyDelivered] AND p.npohCancelledDate Is Null " _
                            & "ORDER BY " & ClsFieldParser.ConvertToString("p.npohNumber") & "+' '+p.npohBillingName"
            cboPONumber.DataSource = clsDataStore.Access.FillStatement(ls_Sql)
            cboPONumber.DisplayMember = "BillingName"
            cboPONumber.ValueMember = "npohID"


            ' Starting with no selection leaves SelectedValue empty, so wf_Isvalid flags a missing
            ' PO until the user picks one.
            If cboPONumber.Items.Count > 0 Then
                cboPONumber.SelectedIndex = -1
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ls_Sql = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Builds the detail table. nDcdStaticID is an auto-increment key starting at 1, which the fill
    ''' queries do not supply. ndcdID defaults to 0, and 0 is how save and delete tell unsaved lines
    ''' from saved ones. DeliveredQuantity is a string column: empty or DBNull means nothing has
    ''' been entered for that line yet.
    ''' </summary>
    Private Sub wp_DataTable()
        Try
            ''Create the Data Table for the Grid
            odt_DCDetails = New DataTable

            ' The column order sets the grid's column indexes: 0 nDcdStaticID, 1 ndcdID, 2 nPodID,
            ' 3 ndchID, 4 nProID, 5 nProName, 6 Qty, 7 DeliveredQuantity. wp_AddTblStyles depends
            ' on this order.
            odt_DCDetails.Columns.Add.ColumnName = "nDcdStaticID"
            odt_DCDetails.Columns("nDcdStaticID").DataType = GetType(Long)
            odt_DCDetails.PrimaryKey = New DataColumn() {odt_DCDetails.Columns("nDcdStaticID")}
            odt_DCDetails.Columns("nDcdStaticID").AutoIncrement = True
            odt_DCDetails.Columns("nDcdStaticID").AutoIncrementSeed = 1

            odt_DCDetails.Columns.Add.ColumnName = "ndcdID"
            odt_DCDetails.Columns("ndcdID").DataType = GetType(Long)
            odt_DCDetails.Columns("ndcdID").DefaultValue = 0

            odt_DCDetails.Columns.Add.ColumnName = "nPodID"
            odt_DCDetails.Columns("nPodID").DataType = GetType(Long)
            odt_DCDetails.Columns("nPodID").DefaultValue = 0

            odt_DCDetails.Columns.Add.ColumnName = "ndchID"
            odt_DCDetails.Columns("ndchID").DataType = GetType(Long)
            odt_DCDetails.Columns("ndchID").DefaultValue = 0

            odt_DCDetails.Columns.Add.ColumnName = "nProID"
            odt_DCDetails.Columns("nProID").DataType = GetType(Long)
            odt_DCDetails.Columns("nProID").DefaultValue = 0

            odt_DCDetails.Columns.Add.ColumnName = "nProName"
            odt_DCDetails.Columns("nProName").DataType = GetType(String)
            odt_DCDetails.Columns("nProName").DefaultValue = 0

            odt_DCDetails.Columns.Add.ColumnName = "Qty"
            odt_DCDetails.Columns("Qty").DataType = GetType(Long)
            odt_DCDetails.Columns("Qty").DefaultValue = 0

            odt_DCDetails.Columns.Add.ColumnName = "DeliveredQuantity"
            odt_DCDetails.Columns("DeliveredQuantity").DataType = GetType(String)
            odt_DCDetails.Columns("DeliveredQuantity").DefaultValue = ""
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Fills odt_DCDetails by mode. Mode 1: open lines of the PO. Mode 2: the DC's saved lines plus
    ''' the PO's open lines. Mode 3: saved lines only. Every caller clears the table first, so it
    ''' holds only the rows from this fill.
    ''' </summary>
    Private Sub wp_FillGridDCDetails(ByVal SelectQuery As Long)
        Dim ls_Sql As String = ""

        Try

            '''' 1 = FROM poDetail 
            ''' 2 = FROM poDetail and dcDetail
            '''' 3 = FRom dcDetail
            Select Case SelectQuery
                Case 1
                    ' Qty is the quantity still owed and DeliveredQuantity starts as null, so the
                    ' line waits for entry. Example: ordered 10 and delivered 4 gives Qty 6. Lines
                    ' with nothing owed are left out.
                    ls_Sql = "SELECT 0 as ndcdID,pd.npodID, pd.nproId, p.nproName, pd.npodQty-pd.npodQtyDelivered AS Qty, " & ClsFieldParser.FieldIsNull("Null", "Null") & " as DeliveredQuantity " _
                             & "FROM poDetailNonStock AS pd LEFT JOIN ProductNonStock AS p ON pd.nproId = p.nproID " _
                             & "WHERE [pd].[npodQty]-[pd].[npodQtyDelivered]>0 AND pd.npohID = " & wl_NPohID
                Case 2
                    ' Saved lines show their delivered quantity in both Qty and DeliveredQuantity
                    ' and keep their real ndcdID. The second half adds the open PO lines with
                    ' ndcdID 0, and only those can be saved by wp_EditDCDetails.
                    ls_Sql = "SELECT dd.ndcdID,dd.npodID, dd.nproId, p.nproName, dd.ndcdDeliveredQty as Qty, dd.ndcdDeliveredQty as DeliveredQuantity " _
                            & "FROM (dcDetailNonStock as dd LEFT JOIN ProductNonStock as p on dd.nproId = p.nproId) " _
                            & "WHERE dd.ndchId = " & wl_NDchID & " " _
                            & "UNION ALL SELECT 0 as ndcdID,pd.npodID, pd.nproId, p.nproName, pd.npodQty-pd.npodQtyDelivered AS Qty," & ClsFieldParser.FieldIsNull("Null", "Null") & " as DeliveredQuantity " _
                             & "FROM poDetailNonStock AS pd LEFT JOIN ProductNonStock AS p ON pd.nproId = p.nproID " _
                             & "WHERE [pd].[npodQty]-[pd].[npodQtyDelivered]>0 AND pd.npohID = " & wl_NPohID
                Case 3
                    ' Used for cancelled DCs, so only what the DC delivered is shown and no open
                    ' PO lines are offered.
                    ls_Sql = "SELECT dd.ndcdID,dd.npodID, dd.nproId, p.nproName, dd.ndcdDeliveredQty as Qty, dd.ndcdDeliveredQty as DeliveredQuantity " _
                            & "FROM (dcDetailNonStock as dd LEFT JOIN ProductNonStock as p on dd.nproId = p.nproId) " _
                            & "WHERE dd.ndchId = " & wl_NDchID & ""

            End Select

            clsDataStore.Access.FillStatement(ls_Sql, odt_DCDetails)
            grdNSDCdetails.DataSource = odt_DCDetails

            ' Column styles are applied after every fill because the grid is rebound to the table
            ' each time.
            wp_AddTblStyles()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    ''' <summary>
    ''' Copies the delivery name and address from the chosen PO into the text boxes, replacing
    ''' anything typed. If the PO row is missing, the fields are left as they were.
    ''' </summary>
    Private Sub wp_RetNameNAddress()

        Dim ls_Sql As String
        Dim dt_Get As New DataTable

        Try

            ls_Sql = "SELECT poHeaderNonStock.npohDeliveryName, poHeaderNonStock.npohDeliveryAddress " _
                        & "FROM poHeaderNonStock WHERE npohID = " & wl_NPohID
            clsDataStore.Access.FillStatement(ls_Sql, dt_Get)

            If dt_Get.Rows.Count > 0 Then
                If dt_Get.Rows(0).IsNull("npohDeliveryName") Then
                    txtDeliveryName.Text = ""
                Else
                    txtDeliveryName.Text = CStr(dt_Get.Rows(0).Item("npohDeliveryName"))
                End If


                If dt_Get.Rows(0).IsNull("npohDeliveryAddress") Then
                    txtDeliveryAddress.Text = ""
                Else
                    txtDeliveryAddress.Text = CStr(dt_Get.Rows(0).Item("npohDeliveryAddress"))
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")

        Finally

            ls_Sql = Nothing
            dt_Get = Nothing

        End Try

    End Sub

    ''' <summary>
    ''' Hides the five id columns (0 to 4) and labels product, remaining quantity and delivered
    ''' quantity. All three are read-only, so quantities change only through the quantity dialog
    ''' opened from the cell click.
    ''' </summary>
    Private Sub wp_AddTblStyles()

        Try

            With grdNSDCdetails
                .Columns(0).Visible = False
                .Columns(1).Visible = False
                .Columns(2).Visible = False
                .Columns(3).Visible = False
                .Columns(4).Visible = False

                .Columns(5).HeaderText = "Product"
                .Columns(5).Width = 209
                .Columns(5).Resizable = DataGridViewTriState.True
                .Columns(5).ReadOnly = True
                .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(6).HeaderText = "Qty."
                .Columns(6).Width = 100
                .Columns(6).Resizable = DataGridViewTriState.True
                .Columns(6).ReadOnly = True
                .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(7).HeaderText = "Delivered Qty."
                .Columns(7).Width = 120
                .Columns(7).Resizable = DataGridViewTriState.True
                .Columns(7).ReadOnly = True
                .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            End With

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")

        End Try

    End Sub

    ''' <summary>
    ''' Returns True as soon as any row has a non-null DeliveredQuantity. If every row is null, or
    ''' the table has no rows and the loop never runs, the function returns its default of False.
    ''' </summary>
    Private Function wf_CheckDeliveredQty() As Boolean

        Dim ldr_DeliveredQty As DataRow

        Try

            For Each ldr_DeliveredQty In odt_DCDetails.Rows
                If IsDBNull(ldr_DeliveredQty.Item("DeliveredQuantity")) Then
                    wf_CheckDeliveredQty = False
                Else
                    wf_CheckDeliveredQty = True
                    Exit For
                End If
            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ldr_DeliveredQty = Nothing
        End Try

    End Function


    ''' <summary>
    ''' Works out the next DC number inside the open transaction. If no counter row exists for type
    ''' 9 in this department and year, one is created at 0 first, so the first DC of a year gets
    ''' number 1. The result is only held in wl_DCNumber; wp_UpdateDCNo stores it later.
    ''' </summary>
    Private Sub wp_GetDCNo()

        Dim ls_sql As String

        Try

            'check if the Counter record exists
            If wf_CheckDCNO() = 0 Then
                wp_InitNSDCNo()
            End If

            ls_sql = "SELECT lnoLastNumber from LastNo WHERE lnoType_lstID = " & 9 & " AND YearID = " & comm_lw_YearID & " AND depID = " & comm_lw_depID
            ' The read goes through OAccessTrans, so it can see a counter row just inserted in the
            ' same transaction.
            wl_DCNumber = OAccessTrans.GetSingleValue(ls_sql)

            wl_DCNumber = wl_DCNumber + 1

        Catch ex As Exception
            Throw ex
        Finally
            ls_sql = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Returns the id of the counter row for this department and year. It is used only as a test
    ''' for whether that row exists.
    ''' </summary>
    Private Function wf_CheckDCNO() As Long

        Dim ls_sql As String

        Try
            ''NUMBER 9 For DC No for NSDC
            ls_sql = "SELECT lnoID FROM LastNo WHERE lnoType_lstID = " & 9 & " AND depID = " & comm_lw_depID & " AND YearID = " & comm_lw_YearID
            Return OAccessTrans.GetSingleValue(ls_sql)
        Catch ex As Exception
            Throw ex
        Finally
            ls_sql = Nothing
        End Try

    End Function

    ''' <summary>
    ''' Seeds the counter at 0. wp_GetDCNo adds 1 right after, so the new DC gets number 1.
    ''' </summary>
    Private Sub wp_InitNSDCNo()

        Dim ls_sql As String

        Try

            ls_sql = "INSERT INTO LastNo(depID,lnoType_lstID,lnoLastNumber,lnoDescription,YearID) " _
                            & "VALUES(" & comm_lw_depID & ", " & 9 & ", 0,'Non - Stock - Delivery Challan'," & comm_lw_YearID & ")"

            OAccessTrans.InsertStatement(ls_sql)

        Catch ex As Exception
            Throw ex

        Finally
            ls_sql = Nothing

        End Try

    End Sub

    ''' <summary>
    ''' Reads the PO's customer through the transaction object, so the lookup runs inside the save
    ''' transaction.
    ''' </summary>
    Private Function wf_GetCusIDFrmPONS() As Long

        Dim ls_sql As String

        Try
            ls_sql = "SELECT cusID FROM poHeaderNonStock WHERE npohID = " & wl_NPohID
            Return OAccessTrans.GetSingleValue(ls_sql)
        Catch ex As Exception
            Throw ex
        Finally
            ls_sql = Nothing
        End Try

    End Function

    ''' <summary>
    ''' Used for a new DC. For each row with a delivered quantity, it inserts a detail line, then
    ''' adds that quantity to the PO line's running delivered total. Rows left blank are skipped,
    ''' and a row's open quantity is not changed by this method.
    ''' </summary>
    Private Sub wp_AddDCDetails()

        Dim ldr_DCDetailRow As DataRow
        Dim ll_PodID As Long
        Dim ll_ProID As Long
        Dim ls_sql As String
        Dim ll_DeliveredQty As Long

        Try

            For Each ldr_DCDetailRow In odt_DCDetails.Rows

                If ldr_DCDetailRow.Item("DeliveredQuantity").ToString <> "" Then

                    ll_PodID = ldr_DCDetailRow.Item("npodID")
                    ll_ProID = ldr_DCDetailRow.Item("nProID")
                    ' CLng turns the entered text into a number. Text that is not numeric throws,
                    ' and wp_Add rolls back the whole save.
                    ll_DeliveredQty = CLng(ldr_DCDetailRow.Item("DeliveredQuantity"))

                    ls_sql = "INSERT INTO dcDetailNonStock(ndchID,nproID,npodID,ndcdDeliveredQty) VALUES (" & wl_NDchID & "," & ll_ProID & "," & ll_PodID & "," & ll_DeliveredQty & ")"
                    OAccessTrans.InsertStatement(ls_sql)


                    ls_sql = "SELECT npodQtyDelivered FROM poDetailNonStock Where npodID = " & ll_PodID
                    ' A null delivered total counts as 0. Example: 4 already delivered plus 3 on
                    ' this DC writes 7, so the PO line now owes 3 of an order of 10.
                    ll_DeliveredQty = ll_DeliveredQty + IIf(IsDBNull(OAccessTrans.GetSingleValue(ls_sql)), 0, OAccessTrans.GetSingleValue(ls_sql))

                    ls_sql = "UPDATE poDetailNonStock SET npodQtyDelivered = " & ll_DeliveredQty & " WHERE npodID = " & ll_PodID
                    OAccessTrans.UpdateStatement(ls_sql)

                End If

            Next

        Catch ex As Exception
            Throw ex
        Finally
            ldr_DCDetailRow = Nothing
            ls_sql = Nothing
            ll_PodID = Nothing
            ll_ProID = Nothing
            ll_DeliveredQty = Nothing

        End Try

    End Sub

    ''' <summary>
    ''' Stores the number used by the new DC as the counter's last value, keyed by the same type,
    ''' year and department as wp_GetDCNo.
    ''' </summary>
    Private Sub wp_UpdateDCNo()
        '''Updates the DC No. in the Last No Table
        Dim ls_sql As String

        Try

            ls_sql = "UPDATE LastNo SET lnoLastNumber = " & wl_DCNumber & " WHERE lnoType_lstID = " & 9 & " AND YearID = " & comm_lw_YearID & " AND depID = " & comm_lw_depID
            OAccessTrans.UpdateStatement(ls_sql)

        Catch ex As Exception
            Throw ex
        Finally
            ls_sql = Nothing
        End Try


    End Sub

    ''' <summary>
    ''' Starts a new DC. Rights are reapplied unless bg_Laptop is set, and wl_NDchID returns to 0 so
    ''' the next save inserts. The PO list is reloaded, so POs that are now fully delivered drop out
    ''' of it.
    ''' </summary>
    Private Sub wp_New()
        Try
            If Not bg_Laptop Then
                wp_CheckRightsOnNew()
                wp_CheckRightsOnLoad()
            End If
            wl_NDchID = 0
            wp_Clear()
            wp_FillComboPO()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Used when editing. Only rows with ndcdID 0 that have a delivered quantity are inserted, and
    ''' each one raises the PO line's delivered total through wp_UpdateStock. Saved lines are never
    ''' updated or removed here.
    ''' </summary>
    Private Sub wp_EditDCDetails()

        Dim ldr_DCDetailRow As DataRow
        Dim ll_PodID As Long
        Dim ll_ProID As Long
        Dim ls_sql As String
        Dim ll_DeliveredQty As Long

        Try

            For Each ldr_DCDetailRow In odt_DCDetails.Rows

                If ldr_DCDetailRow.Item("DeliveredQuantity").ToString <> "" And ldr_DCDetailRow.Item("ndcdID") = 0 Then

                    ll_PodID = ldr_DCDetailRow.Item("npodID")
                    ll_ProID = ldr_DCDetailRow.Item("nProID")
                    ll_DeliveredQty = CLng(ldr_DCDetailRow.Item("DeliveredQuantity"))

                    ls_sql = "INSERT INTO dcDetailNonStock(ndchID,nproID,npodID,ndcdDeliveredQty) VALUES (" & wl_NDchID & "," & ll_ProID & "," & ll_PodID & ", " & ll_DeliveredQty & ")"
                    OAccessTrans.InsertStatement(ls_sql)

                    wp_UpdateStock(ll_PodID, ll_DeliveredQty)
                End If

            Next

        Catch ex As Exception
            Throw ex
        Finally
            ldr_DCDetailRow = Nothing
            ll_PodID = Nothing
            ll_ProID = Nothing
            ls_sql = Nothing
            ll_DeliveredQty = Nothing

        End Try

    End Sub


    ''' <summary>
    ''' Read-add-write on the PO line's delivered total, done inside the open transaction. Example:
    ''' a stored value of 5 and QtyDelivered of 2 writes 7.
    ''' </summary>
    Private Sub wp_UpdateStock(ByVal PodID As Long, ByVal QtyDelivered As Long)

        Dim ll_QtyDeliveredDB As Long
        Dim ls_sql As String

        Try
            ls_sql = "SELECT npodQtyDelivered FROM poDetailNonStock WHERE npodID = " & PodID
            ll_QtyDeliveredDB = OAccessTrans.GetSingleValue(ls_sql)

            ll_QtyDeliveredDB = ll_QtyDeliveredDB + QtyDelivered
            ls_sql = "UPDATE poDetailNonStock SET npodQtyDelivered = " & ll_QtyDeliveredDB & "  WHERE npodID = " & PodID

            OAccessTrans.UpdateStatement(ls_sql)
        Catch ex As Exception
            Throw ex
        Finally
            ll_QtyDeliveredDB = 0
            ls_sql = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Counts bills for the DC that have no cancel date. Delete and cancel are allowed only when
    ''' this is 0, so a DC whose bills are all cancelled passes this check.
    ''' </summary>
    Private Function wf_CheckNSBill() As Long

        Dim ls_sql As String

        Try
            ls_sql = "SELECT count(nbihID) FROM BillHeaderNonStock  WHERE nbihCancelledDate IS NULL AND ndchID = " & wl_NDchID
            Return clsDataStore.Access.GetSingleValue(ls_sql)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ls_sql = Nothing
        End Try

    End Function

    '' Takes Qty off the delivered Qty of a NPODID
    Private Sub wp_RevertDeliveredQty(ByVal NPodID As Long, ByVal Qty As Long)

        Dim ls_sql As String

        Try

            ls_sql = "UPDATE poDetailNonStock SET npodQtyDelivered = npodQtyDelivered - ? WHERE npodID = ?"
            OAccessTrans.UpdateStatement(ls_sql, Qty, NPodID)
        Catch ex As Exception
            Throw ex
        Finally
            ls_sql = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Finds a DC by the number in wl_DCNumber, within the current department and year, and loads
    ''' it like wp_Retrieve. wl_NDchID is reset to 0 first, so a failed lookup shows as 0. In that
    ''' case the form returns to a new DC with the PO list reloaded and wl_NPohID set to 0 before
    ''' the detail fill.
    ''' </summary>
    Private Sub wp_RetFromOdrNo()

        Dim ls_sql As String
        Dim dt_Get As New DataTable()

        Try


            wl_NDchID = 0

            ls_sql = "SELECT dcHeaderNonStock.ndchID,dcHeaderNonStock.npohID,dcHeaderNonStock.ndchNumber, dcHeaderNonStock.ndchDate, dcHeaderNonStock.ndchDeliveryName, dcHeaderNonStock.ndchDeliveryAddress, dcHeaderNonStock.ndchDCSeries, dcHeaderNonStock.ndchDespatchTo, dcHeaderNonStock.ndchThrough, dcHeaderNonStock.ndchDocumentThrough, dcHeaderNonStock.ndchForm, dcHeaderNonStock.ndchCancelledDate, dcHeaderNonStock.ndchCancelledReason," _
                     & ClsFieldParser.ConvertToString("poHeaderNonStock.npohNumber") & "+' '+poHeaderNonStock.npohBillingName as PO " _
             & "FROM dcHeaderNonStock LEFT JOIN poHeaderNonStock ON dcHeaderNonStock.npohID = poHeaderNonStock.npohID "
            ls_sql = ls_sql & "WHERE dcHeaderNonStock.ndchNumber = " & wl_DCNumber & " AND dcHeaderNonStock.depID = " & comm_lw_depID & _
                " AND dcHeaderNonStock.YearID = " & comm_lw_YearID

            clsDataStore.Access.FillStatement(ls_sql, dt_Get)
            ' The form is cleared after the query and before the fields are filled. The cancel
            ' labels wp_Clear hides are then set again from this DC's row.
            wp_Clear()

            If dt_Get.Rows.Count > 0 Then
                wl_NDchID = dt_Get.Rows(0).Item("ndchID")
                wl_NPohID = dt_Get.Rows(0).Item("npohID")
                dtpNSDCDate.Value = dt_Get.Rows(0).Item("ndchDate")

                If dt_Get.Rows(0).IsNull("ndchNumber") Then
                    txtNSDCNo.Text = 0
                Else
                    txtNSDCNo.Text = dt_Get.Rows(0).Item("ndchNumber")
                End If

                If dt_Get.Rows(0).IsNull("PO") Then
                    cboPONumber.Text = ""
                Else
                    cboPONumber.Text = dt_Get.Rows(0).Item("PO")
                    cboPONumber.Enabled = False
                End If

                If dt_Get.Rows(0).IsNull("ndchDeliveryName") Then
                    txtDeliveryName.Text = ""
                Else
                    txtDeliveryName.Text = dt_Get.Rows(0).Item("ndchDeliveryName")
                End If

                If dt_Get.Rows(0).IsNull("ndchDeliveryAddress") Then
                    txtDeliveryAddress.Text = ""
                Else
                    txtDeliveryAddress.Text = dt_Get.Rows(0).Item("ndchDeliveryAddress")
                End If

                If dt_Get.Rows(0).IsNull("ndchDespatchTo") Then
                    txtDispathTo.Text = ""
                Else
                    txtDispathTo.Text = dt_Get.Rows(0).Item("ndchDespatchTo")
                End If

                If dt_Get.Rows(0).IsNull("ndchThrough") Then
                    txtThrough.Text = ""
                Else
                    txtThrough.Text = dt_Get.Rows(0).Item("ndchThrough")
                End If

                If dt_Get.Rows(0).IsNull("ndchDocumentThrough") Then
                    txtDocThrough.Text = ""
                Else
                    txtDocThrough.Text = dt_Get.Rows(0).Item("ndchDocumentThrough")
                End If

                If dt_Get.Rows(0).IsNull("ndchForm") Then
                    txtFrom.Text = ""
                Else
                    txtFrom.Text = dt_Get.Rows(0).Item("ndchForm")
                End If

                If dt_Get.Rows(0).IsNull("ndchDCSeries") Then
                    txtDCSeries.Text = ""
                Else
                    txtDCSeries.Text = dt_Get.Rows(0).Item("ndchDCSeries")
                End If

                If dt_Get.Rows(0).IsNull("ndchCancelledDate") Then
                    lblCancelRemarks.Visible = False
                    lblCancelTitle.Visible = False
                Else
                    lblCancelTitle.Visible = True
                    lblCancelRemarks.Visible = True
                    lblCancelRemarks.Text = "Cancelled Date: " & dt_Get.Rows(0).Item("ndchCancelledDate") & vbNewLine & "Cancelled Reason: " & vbNewLine & dt_Get.Rows(0).Item("ndchCancelledReason")
                End If

            End If

            If wl_NDchID = 0 Then
                MsgBox("DC No. does not exists !", MsgBoxStyle.Exclamation, "Invalid DC No.")
                wp_Clear()
                wp_FillComboPO()
                wl_NPohID = 0
                wp_FillGridDCDetails(1)
            Else

                ''Fill the Grid
                If lblCancelTitle.Visible = True Then
                    wp_FillGridDCDetails(3)
                Else
                    wp_FillGridDCDetails(2)
                End If

            End If

            txtNSDCNo.SelectAll()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")

        Finally

            dt_Get = Nothing
            ls_sql = Nothing
        End Try

    End Sub


    ''' <summary>
    ''' A profile id of -1 skips every rights check and leaves the toolbar as it is. Otherwise the
    ''' rights for module 23 are fetched into the wb_ flags. Toolbar items are set by index. Later
    ''' blocks can override earlier ones: item 4 ends up enabled only when both Edit and Print are
    ''' granted.
    ''' </summary>
    Private Sub wp_CheckRightsOnLoad()
        Try
            If log_ProfileID = -1 Then
                Exit Sub
            Else
                wf_CheckModuleRights(23, wb_Add, wb_Edit, wb_Print, wb_Delete, wb_Cancel)

                If wb_Add = False Then
                    tsNSDC.Items(0).Enabled = False
                    tsNSDC.Items(2).Enabled = False

                ElseIf wb_Add Then
                    tsNSDC.Items(0).Enabled = True
                    tsNSDC.Items(2).Enabled = True

                End If

                If wb_Edit = False And wb_Add = False Then
                    tsNSDC.Items(2).Enabled = False

                ElseIf wb_Edit And wb_Add Then
                    tsNSDC.Items(2).Enabled = True

                End If

                If wb_Add And wb_Print Then
                    tsNSDC.Items(6).Enabled = True
                    tsNSDC.Items(4).Enabled = True
                Else
                    tsNSDC.Items(6).Enabled = False
                    tsNSDC.Items(4).Enabled = False
                End If

                If wb_Edit And wb_Print Then
                    tsNSDC.Items(4).Enabled = True
                Else
                    tsNSDC.Items(4).Enabled = False
                End If

                If wb_Delete = False Then
                    tsNSDC.Items(8).Enabled = False
                Else
                    tsNSDC.Items(8).Enabled = True
                End If

                If wb_Cancel = True Then
                    tsbnoncanceldc.Enabled = True
                ElseIf wb_Cancel = False Then
                    tsbnoncanceldc.Enabled = False
                End If

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")

        End Try
    End Sub

    ''' <summary>
    ''' Runs when a saved DC is picked from the list and uses the cached wb_ flags. The second print
    ''' block overwrites items 4 and 6, so in the end both depend only on Edit together with Print.
    ''' </summary>
    Private Sub wp_CheckRightsOnGridClick()
        Try
            If log_ProfileID = -1 Then
                Exit Sub
            Else
                If wb_Edit Then
                    tsNSDC.Items(2).Enabled = True
                ElseIf wb_Edit = False Then
                    tsNSDC.Items(2).Enabled = False
                End If

                If wb_Add And wb_Print Then
                    tsNSDC.Items(6).Enabled = True
                    tsNSDC.Items(4).Enabled = True
                Else
                    tsNSDC.Items(6).Enabled = False
                    tsNSDC.Items(4).Enabled = False
                End If

                If wb_Edit And wb_Print Then
                    tsNSDC.Items(6).Enabled = True
                    tsNSDC.Items(4).Enabled = True
                Else
                    tsNSDC.Items(6).Enabled = False
                    tsNSDC.Items(4).Enabled = False
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Applied when the form returns to a new DC. Item 2 stays enabled only if Add and Print are
    ''' both granted, because the else branch turns it off no matter what the Edit check set.
    ''' </summary>
    Private Sub wp_CheckRightsOnNew()
        Try
            If log_ProfileID = -1 Then
                Exit Sub
            Else
                If wb_Edit Then
                    tsNSDC.Items(2).Enabled = True
                ElseIf wb_Edit = False And wb_Add = True Then
                    tsNSDC.Items(2).Enabled = True
                End If

                If wb_Add And wb_Print Then
                    tsNSDC.Items(6).Enabled = True
                Else
                    tsNSDC.Items(6).Enabled = False
                    tsNSDC.Items(2).Enabled = False
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the report dialog for the DC in wl_NDchID under the report name Non-StockDC, and waits
    ''' until it closes.
    ''' </summary>
    Private Sub wp_GetReport()

        Try
            Dim ofrmReport As New frmReportLB_PO
            ofrmReport.wl_ID = wl_NDchID
            ofrmReport.ws_POName = "Non-StockDC"
            ofrmReport.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Runs only for license type 0. It counts every billing-type-2 DC with no department or year
    ''' filter, the same count the save buttons check against log_DataLock.
    ''' </summary>
    Private Sub wp_TrialCount()

        Dim ll_RecordCount As Long
        Dim ls_sql As String

        Try
            If lg_LicenseType = 0 Then
                lblTrialCount.Visible = True

                ls_sql = "SELECT COUNT(1) FROM dcHeaderNonStock WHERE ndchBillingType_lstID = 2"

                ll_RecordCount = clsDataStore.Access.GetSingleValue(ls_sql)

                lblTrialCount.Text = "Trial Version Total : " & ll_RecordCount & "/10"
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' UseShellExecute passes the string to the shell, so a mailto link opens in the default mail
    ''' handler. The process object is disposed right after starting, without waiting.
    ''' </summary>
    Private Sub wp_ProcessInfo(ByVal ProcessName As String)
        Try

            Dim oProcess As New System.Diagnostics.Process()
            Dim oStartInfo As New System.Diagnostics.ProcessStartInfo(ProcessName)

            oStartInfo.UseShellExecute = True
            oStartInfo.WindowStyle = ProcessWindowStyle.Maximized
            oProcess.StartInfo = oStartInfo
            oProcess.Start()
            oProcess.Dispose()
            oStartInfo = Nothing
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

#End Region

#Region "EVENTS OF THE FORM"

    ''' <summary>
    ''' bg_Laptop mode skips the rights check and switches off toolbar items 2, 6 and 8 and both
    ''' cancel controls. License types other than 0 and 4 cannot pick a DC date after the license
    ''' expiry. wp_Fill runs last, after the controls are configured.
    ''' </summary>
    Private Sub frmNonStock_DC_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Icon = My.Resources.GalbetiaLogo
            If bg_Laptop = False Then
                wp_CheckRightsOnLoad()
            ElseIf bg_Laptop Then
                tsNSDC.Items(2).Enabled = False
                tsNSDC.Items(6).Enabled = False
                tsNSDC.Items(8).Enabled = False
                btnCancelNSDC.Enabled = False
                tsbnoncanceldc.Enabled = False
            End If

            If lg_LicenseType <> 4 And lg_LicenseType <> 0 Then
                dtpNSDCDate.MaxDate = og_License.ExpiryDate
            End If

            wp_Fill()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub tsbNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbNew.Click

        Try

            wp_New()
            grdNSDCHeader.ClearSelection()
            cboPONumber.Focus()


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")

        End Try

    End Sub

    ''' <summary>
    ''' With license type 0, saving is blocked once the DC count reaches log_DataLock. The user is
    ''' offered a mail link and the handler exits without saving. Otherwise a valid form is inserted
    ''' or updated depending on wl_NDchID. wp_Add and wp_Edit report and roll back their own errors,
    ''' so the refresh steps here run whether or not the save succeeded.
    ''' </summary>
    Private Sub tsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSave.Click
        Dim ll_RecordCount As Long
        Dim ll_Status As Long
        Dim ls_url As String
        Dim ls_sql As String

        Try

            If lg_LicenseType = 0 Then
                ls_sql = "SELECT COUNT(1) FROM dcHeaderNonStock WHERE ndchBillingType_lstID = 2"
                ll_RecordCount = clsDataStore.Access.GetSingleValue(ls_sql)
                If ll_RecordCount >= log_DataLock Then
                    ll_Status = MsgBox("You have reached the maximum limit of 10 trial entries." & vbNewLine & "If you wish to purchase kindly mail us at sales@vendor.example" & _
                        vbNewLine & vbNewLine & "Do you wish to mail now ?", vbCritical + vbYesNo, "ORGANiZER")
                    If ll_Status = vbYes Then

                        ls_url = "mailto:sales@vendor.example support@vendor.example?subject=Intersted to buy Organizer " & Product_Edition & " Edition"
                        Cursor = Cursors.WaitCursor
                        wp_ProcessInfo(ls_url)
                        Cursor = Cursors.Arrow

                    End If
                    Exit Sub
                End If
            End If


            If wf_Isvalid() Then

                If wl_NDchID = 0 Then

                    wp_Add()

                Else

                    wp_Edit()

                End If

                ''Refill the Grid
                wp_FillGridDCHeader()

                ' Resets to a new DC after the save, so the next save inserts rather than editing
                ' the DC just written.
                wp_New()

                wp_TrialCount()

                grdNSDCHeader.ClearSelection()

                cboPONumber.Focus()

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    Private Sub tsbPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPrint.Click
        Cursor = Cursors.WaitCursor

        Try
            ''Open the Report
            wp_GetReport()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Same flow as Save, with the report opened between the grid refresh and wp_New. At that point
    ''' wl_NDchID still holds the saved DC's id, so the print shows the DC just saved.
    ''' </summary>
    Private Sub tsbSavePrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSavePrint.Click

        Cursor = Cursors.WaitCursor
        Dim ll_RecordCount As Long
        Dim ll_Status As Long
        Dim ls_url As String
        Dim ls_sql As String

        Try

            If lg_LicenseType = 0 Then
                ls_sql = "SELECT COUNT(1) FROM dcHeaderNonStock WHERE ndchBillingType_lstID = 2"
                ll_RecordCount = clsDataStore.Access.GetSingleValue(ls_sql)
                If ll_RecordCount >= log_DataLock Then
                    ll_Status = MsgBox("You have reached the maximum limit of 10 trial entries." & vbNewLine & "If you wish to purchase kindly mail us at sales@vendor.example" & _
                        vbNewLine & vbNewLine & "Do you wish to mail now ?", vbCritical + vbYesNo, "ORGANiZER")
                    If ll_Status = vbYes Then

                        ls_url = "mailto:sales@vendor.example support@vendor.example?subject=Intersted to buy Organizer " & Product_Edition & " Edition"
                        Cursor = Cursors.WaitCursor
                        wp_ProcessInfo(ls_url)
                        Cursor = Cursors.Arrow

                    End If
                    Exit Sub
                End If
            End If

            If wf_Isvalid() Then

                If wl_NDchID = 0 Then

                    wp_Add()

                Else

                    wp_Edit()

                End If

                ''Refill the Grid
                wp_FillGridDCHeader()

                wp_GetReport()

                wp_New()

                wp_TrialCount()

                grdNSDCHeader.ClearSelection()

                cboPONumber.Focus()

            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

        Cursor = Cursors.Arrow

    End Sub

    Private Sub tsbDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbDelete.Click
        Try
            wp_Delete()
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

    ''' <summary>
    ''' SelectionChangeCommitted fires only on a user pick, so the programmatic reset of
    ''' SelectedIndex in wp_Clear does not reload the grid. Old lines are cleared before the new
    ''' PO's open lines are filled, and then the PO's delivery name and address replace the text
    ''' boxes.
    ''' </summary>
    Private Sub cboPONumber_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboPONumber.SelectionChangeCommitted

        Try

            odt_DCDetails.Clear()

            wl_NPohID = cboPONumber.SelectedValue

            ''Fill the Grid
            wp_FillGridDCDetails(1)

            wp_RetNameNAddress()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the quantity dialog only for rows whose DeliveredQuantity is still DBNull. It passes
    ''' the product name and the remaining quantity. Rows that already have a value, including saved
    ''' lines, do not open it.
    ''' </summary>
    Private Sub grdNSDCdetails_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdNSDCdetails.CellClick


        Dim ofrmQtyDlvd As New frmNSQtyDelivered

        Try

            If grdNSDCdetails.RowCount > 0 Then
                If IsDBNull(grdNSDCdetails.Item("DeliveredQuantity", grdNSDCdetails.CurrentRow.Index).Value) Then

                    ofrmQtyDlvd.ProName = grdNSDCdetails.Item("nProName", grdNSDCdetails.CurrentRow.Index).Value
                    ofrmQtyDlvd.Quantity = grdNSDCdetails.Item("Qty", grdNSDCdetails.CurrentRow.Index).Value

                    ofrmQtyDlvd.ShowDialog()
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")

        Finally
            ofrmQtyDlvd = Nothing
        End Try


    End Sub

    ''' <summary>
    ''' Reapplies the cached rights (unless bg_Laptop is set), then loads the clicked DC by its
    ''' hidden ndchID.
    ''' </summary>
    Private Sub grdNSDCHeader_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdNSDCHeader.CellClick

        Cursor = Cursors.WaitCursor

        Try

            If bg_Laptop = False Then wp_CheckRightsOnGridClick()

            If grdNSDCHeader.RowCount > 0 Then

                wl_NDchID = grdNSDCHeader.Item("ndchID", grdNSDCHeader.CurrentRow.Index).Value
                wp_Retrieve()


            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")

        End Try

        Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Also reloads on key release, so moving through the list with the keyboard keeps the form on
    ''' the current row's DC.
    ''' </summary>
    Private Sub grdNSDCHeader_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdNSDCHeader.KeyUp


        Cursor = Cursors.WaitCursor

        Try

            If bg_Laptop = False Then wp_CheckRightsOnGridClick()

            If grdNSDCHeader.RowCount > 0 Then

                wl_NDchID = grdNSDCHeader.Item("ndchID", grdNSDCHeader.CurrentRow.Index).Value
                wp_Retrieve()


            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")

        End Try

        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Cancels the loaded DC through frmCancelNSDC, passing the DC id, the PO id and the current
    ''' odt_DCDetails. After the dialog closes, non-empty remarks in it are taken to mean a cancel
    ''' was entered, and the cancel date and reason are shown on this form.
    ''' </summary>
    Private Sub btnCancelNSDC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelNSDC.Click

        Dim ofrmCancelNSDC As New frmCancelNSDC

        Try

            If wl_NDchID = 0 Then
                MsgBox("Please select a DC to cancel", MsgBoxStyle.Exclamation, "ORGANiZER")
            Else
                If wf_CheckNSBill() = 0 Then

                    ''check If bill no ot raised against the DC

                    ofrmCancelNSDC.NDCHeaderID = wl_NDchID
                    ofrmCancelNSDC.NPOID = wl_NPohID
                    ofrmCancelNSDC.NDCDetails = odt_DCDetails
                    ofrmCancelNSDC.ShowDialog()

                    If ofrmCancelNSDC.txtCancelRemarks.Text <> "" Then
                        lblCancelTitle.Visible = True
                        lblCancelRemarks.Visible = True
                        lblCancelRemarks.Text = "Cancelled Date : " & ofrmCancelNSDC.dtpCancelDate.Text & vbNewLine & "Cancelled Reason : " & vbNewLine & ofrmCancelNSDC.txtCancelRemarks.Text
                    End If

                Else
                    MsgBox("Bill already generated for the selected DC." & vbNewLine & "Please Cancel the Bill.", MsgBoxStyle.Exclamation, "DC cannot be cancelled.")
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ofrmCancelNSDC = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Searches all DCs of billing type 2 for the department and year, with no TOP limit. The date
    ''' filter applies only when its picker is checked. The delivery-name filter uses contains
    ''' matching and applies only when text is entered.
    ''' </summary>
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click

        Dim ls_sql As String
        Dim lo_Query As ClsConditionBuilder

        lo_Query = New ClsConditionBuilder

        Try


            ls_sql = "SELECT dc.ndchId,dc.npohID,dc.ndchNumber,dc.ndchDate,po.npohNumber, dc.ndchDeliveryName " & _
                    " FROM (dcHeaderNonStock AS dc LEFT JOIN  PoHeaderNonStock AS po ON dc.npohID=po.npohID)" & _
                     " WHERE dc.ndchBillingType_LstID = 2 " & _
                     " AND dc.DepId = " & comm_lw_depID & _
                     " AND dc.YearID = " & comm_lw_YearID

            lo_Query.BaseQuery = ls_sql

            '' For the Check Dated
            If dtpSDCDate.Checked Then

                '' Adding the condition
                lo_Query.Add("dc.ndchDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, dtpSDCDate.Value, Nothing, True)

            End If

            If txtSDeliveryName.Text <> "" Then
                ' Text with any of the characters in the message is rejected with an error icon,
                ' and the handler returns before any query runs.
                If HasSpecialChr(txtSDeliveryName.Text) = True Then
                    epNSDC.SetError(txtSDeliveryName, "A search string cannot contain any of the following characters:" & vbNewLine & "',*,[,]")
                    Exit Sub
                End If

                epNSDC.SetError(txtSDeliveryName, "")

                '' Adding the condition

                lo_Query.Add("dc.ndchDeliveryName", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSDeliveryName.Text, Nothing, True)

            Else
                epNSDC.SetError(txtSDeliveryName, "")
            End If

            ls_sql = lo_Query.GetQuery

            ' ORDER BY is added after GetQuery so it comes after all the added conditions.
            ls_sql = ls_sql & " ORDER BY dc.ndchId DESC"

            grdNSDCHeader.DataSource = clsDataStore.Access.FillStatement(ls_sql)
            grdNSDCHeader.ClearSelection()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ls_sql = Nothing
            lo_Query = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Goes back to the default 10 newest DCs and clears any search error.
    ''' </summary>
    Private Sub btnShowAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowAll.Click
        Try
            wp_FillGridDCHeader()
            grdNSDCHeader.ClearSelection()
            epNSDC.SetError(txtSDeliveryName, "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Page Up and Page Down step through DC numbers and load each one. Val treats non-numeric text
    ''' as 0, so from &lt;&lt;NEW&gt;&gt; Page Up gives 1 and Page Down gives -1. A number with no
    ''' DC reports that it does not exist and resets the form.
    ''' </summary>
    Private Sub txtNSDCNo_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNSDCNo.KeyDown

        Try

            Select Case e.KeyValue

                ''Page Up
                Case Keys.PageUp
                    txtNSDCNo.Text = Val(txtNSDCNo.Text) + 1

                    If IsNumeric(txtNSDCNo.Text) Then
                        wl_DCNumber = CLng(txtNSDCNo.Text)
                        wp_RetFromOdrNo()
                        txtNSDCNo.SelectAll()

                    End If

                    ''Page Down
                Case Keys.PageDown
                    txtNSDCNo.Text = Val(txtNSDCNo.Text) - 1

                    If IsNumeric(txtNSDCNo.Text) Then
                        wl_DCNumber = CLng(txtNSDCNo.Text)
                        wp_RetFromOdrNo()
                        txtNSDCNo.SelectAll()

                    End If
            End Select


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try


    End Sub

    Private Sub txtNSDCNo_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNSDCNo.KeyPress
        Try

            ' The key character's code is compared with the Keys.Enter value, 13, which is the
            ' carriage return produced by the Enter key.
            If Asc(e.KeyChar) = Keys.Enter Then
                If IsNumeric(txtNSDCNo.Text) Then
                    wl_DCNumber = CLng(txtNSDCNo.Text)
                    wp_RetFromOdrNo()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

#End Region

    Private Sub frmNonStock_DC_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        Try
            ' Clears the objfrmNSDeliveryChallan reference when this form closes.
            objfrmNSDeliveryChallan = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    ''' <summary>
    ''' Same cancel flow as btnCancelNSDC_Click, reached from the toolbar. Load and the rights
    ''' checks enable or disable this button separately from the other cancel control.
    ''' </summary>
    Private Sub tsbnoncanceldc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbnoncanceldc.Click
        Dim ofrmCancelDC As New frmCancelNSDC

        Try

            If wl_NDchID = 0 Then
                MsgBox("Please select a DC to cancel", MsgBoxStyle.Exclamation, "ORGANiZER")
            Else
                If wf_CheckNSBill() = 0 Then

                    ''check If bill no ot raised against the DC

                    ofrmCancelDC.NDCHeaderID = wl_NDchID
                    ofrmCancelDC.NPOID = wl_NPohID
                    ofrmCancelDC.NDCDetails = odt_DCDetails
                    ofrmCancelDC.ShowDialog()

                    If ofrmCancelDC.txtCancelRemarks.Text <> "" Then
                        lblCancelTitle.Visible = True
                        lblCancelRemarks.Visible = True
                        lblCancelRemarks.Text = "Cancelled Date : " & ofrmCancelDC.dtpCancelDate.Text & vbNewLine & "Cancelled Reason : " & vbNewLine & ofrmCancelDC.txtCancelRemarks.Text
                    End If

                Else
                    MsgBox("Bill already generated for the selected DC." & vbNewLine & "Please Cancel the Bill.", MsgBoxStyle.Exclamation, "DC cannot be cancelled.")
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ofrmCancelDC = Nothing
        End Try
    End Sub
End Class
End Namespace
