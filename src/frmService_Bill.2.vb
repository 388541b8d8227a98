' Handles the record side of the service bill screen: checking input, inserting, updating,
' deleting and loading a bill header together with its detail, tax and terms rows, plus the load,
' new, save and print handlers. A save passes through the trial-count gate, then wf_Isvalid, then
' wp_Add when wl_BhsID is unset or wp_Edit otherwise. Each write runs inside one OAccessTrans
' transaction that is committed at the end or rolled back on any exception. Form-level fields such
' as wl_BhsID, wl_CusID, wl_ServiceBillNo and the wd_ amounts carry state between these methods
' and the helpers they call. After a save or delete, the header grid is refilled and wp_New and
' wp_TrialCount run.
Imports System.Data.OleDb

Namespace Organizer
Partial Public Class frmService_Bill
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    ''' <summary>
    ''' To check if valid to save
    ''' </summary>
    ''' <returns>False or True</returns>
    ''' <remarks></remarks>

    Private Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
        ' Every check runs even after an earlier one fails, so the error provider marks all faulty
        ' fields at once. Because each failing check calls Focus in turn, focus ends on the last
        ' failing control.
        Try
            wf_Isvalid = True
            ' The customer is required only while the combo is enabled. wp_Retrieve disables the
            ' combo when a loaded bill has a customer name, so edits of such bills skip this
            ' check.
            If ((cboCustomer.Enabled) And (cboCustomer.SelectedValue = Nothing)) Then
                wf_Isvalid = False
                epServiceBill.SetError(cboCustomer, "Please select a Customer")
                cboCustomer.Focus()
            Else
                epServiceBill.SetError(cboCustomer, "")
            End If

            ' The bill series is required only when its text box is visible. A hidden series box
            ' never blocks saving.
            If (txtBillSeries.Visible = True) And (Trim(txtBillSeries.Text) = "") Then
                wf_Isvalid = False
                epServiceBill.SetError(txtBillSeries, "Please enter the Bill Series")
                txtBillSeries.Focus()
            Else
                epServiceBill.SetError(txtBillSeries, "")
            End If

            If Trim(txtBillingName.Text) = "" Then
                wf_Isvalid = False
                epServiceBill.SetError(txtBillingName, "Please enter a Billing Name")
                txtBillingName.Focus()

            Else
                epServiceBill.SetError(txtBillingName, "")
            End If

            If Trim(txtBillingAddress.Text) = "" Then
                wf_Isvalid = False
                epServiceBill.SetError(txtBillingAddress, "Please enter a Billing Address")
                txtBillingAddress.Focus()

            Else
                epServiceBill.SetError(txtBillingAddress, "")
            End If

            ' A bill needs at least one detail row in the grid before it can be saved.
            If grdServiceBillDetails.RowCount = 0 Then
                wf_Isvalid = False
                epServiceBill.SetError(grdServiceBillDetails, "Please enter the Products whose Bill needs to be generated")
                grdServiceBillDetails.Focus()
            Else
                epServiceBill.SetError(grdServiceBillDetails, "")
            End If

            ' Returns False as soon as any check has failed, otherwise True. If a check throws,
            ' the message box is shown and the function returns whatever value was assigned before
            ' the throw.
            If wf_Isvalid = False Then
                wf_Isvalid = False
                Exit Function
            End If
            wf_Isvalid = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "ORGANiZER")
        Finally

        End Try
    End Function

    ''' <summary>
    ''' To add a new service bill
    ''' </summary>
    ''' <remarks></remarks>

    Private Sub wp_Add() Implements ITransaction.wp_Add
        Dim ls_Sql As String
        Dim ls_Date As String
        Dim ls_BillingName As String
        Dim ls_BillingAdress As String
        Dim ls_BillSeries As String
        Try
            ' The transaction starts before wp_GetBillNo, so reading the next number and the later
            ' wp_UpdateBillNo happen inside the same unit of work as the insert.
            OAccessTrans.BeginTransaction()
            wp_GetBillNo()

            ' The date goes into the SQL as a quoted literal in yyyy/MM/dd form, with the time
            ' part dropped by .Date.
            ls_Date = "'" & Format(dtpSBBillDate.Value.Date, "yyyy/MM/dd") & "'"

            ' The cast assumes a customer is selected; wf_Isvalid enforces this while the combo is
            ' enabled.
            wl_CusID = CType(cboCustomer.SelectedValue, Long)

            If Trim(txtBillingName.Text) = "" Then
                ls_BillingName = ""
            Else
                ' Single quotes are doubled so the text can sit inside a quoted SQL literal; for
                ' example, Joe's Garage becomes Joe''s Garage. Surrounding spaces are trimmed.
                ls_BillingName = Trim((txtBillingName.Text).Replace("'", "''"))
            End If

            If Trim(txtBillingAddress.Text) = "" Then
                ls_BillingAdress = ""
            Else
                ls_BillingAdress = Trim((txtBillingAddress.Text).Replace("'", "''"))
            End If

            If Trim(txtBillSeries.Text) = "" Then
                ls_BillSeries = ""
            Else
                ls_BillSeries = Trim((txtBillSeries.Text).Replace("'", "''"))
            End If

            ' Blank totals become 0. Any other text is converted implicitly, so non-numeric text
            ' throws here and the whole transaction is rolled back.
            If Trim(txtGrossTotal.Text) = "" Then
                wd_GrossAmount = 0
            Else
                wd_GrossAmount = Trim(txtGrossTotal.Text)
            End If

            If Trim(txtTaxAmount.Text) = "" Then
                wd_TaxAmount = 0
            Else
                wd_TaxAmount = Trim(txtTaxAmount.Text)
            End If

            If Trim(txtBilledAmount.Text) = "" Then
                wd_BilledAmount = 0
            Else
                wd_BilledAmount = Trim(txtBilledAmount.Text)
            End If

            ' The new header always gets bhsBillingType_lstID 2 and bhsAmountPaid 0. Department
            ' and year come from ObjectForm, and text values are wrapped in single quotes.
            ls_Sql = "INSERT INTO " & _
            "BillHeaderService(bhsNumber,bhsDate,cusID,depID,bhsBillingName, bhsBillingAddress,bhsBillingType_lstID,bhsAmountBilled,bhsAmountPaid,bhsGrossAmount, bhsTax,YearID,bhsBillSeries) " & _
            "VALUES(" & wl_ServiceBillNo & "," & ls_Date & "," & _
            wl_CusID & "," & ObjectForm.comm_lw_depID & ",'" & ls_BillingName & "','" & ls_BillingAdress & "',2," & wd_BilledAmount & ",0," & _
            wd_GrossAmount & "," & wd_TaxAmount & "," & ObjectForm.comm_lw_YearID & ",'" & ls_BillSeries & "')"

            ' The value returned by InsertStatement is kept in wl_BhsID before the detail, tax and
            ' terms helpers run.
            wl_BhsID = OAccessTrans.InsertStatement(ls_Sql)

            wp_UpdateServiceBillDetails()

            wp_UpdateTaxDetails()

            wp_UpdateTermsDetails()

            ' The customer's billed amount and the stored bill number are updated inside the same
            ' transaction, so a failure in either undoes the header insert too.
            wp_AddCusBilledAmount()

            wp_UpdateBillNo()

            ' The commit is reached only if every step above succeeded; any exception jumps to the
            ' rollback in the Catch block.
            OAccessTrans.CommitTransaction()

            MsgBox("Service Bill No. " & wl_ServiceBillNo, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Service - New Bill No.")

        Catch ex As Exception
            ' Rolls back the header insert and every helper write made since BeginTransaction. The
            ' exception is not rethrown, so the caller carries on.
            OAccessTrans.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "ORGANiZER")
        Finally
            ls_Sql = Nothing
            ls_Date = Nothing
            ls_BillingName = Nothing
            ls_BillingAdress = Nothing
            ls_BillSeries = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' To clear all the controls
    ''' </summary>
    ''' <remarks></remarks>

    Private Sub wp_Clear() Implements ITransaction.wp_Clear
        Try
            ' Resetting the customer id and emptying the three DataTables discards the in-memory
            ' detail, tax and terms rows of the previous bill.
            wl_CusID = Nothing
            odt_SBillDetails.Clear()
            odt_STax.Clear()
            odt_TermsAndConditions.Clear()
            dtpSBBillDate.Value = Today
            txtBillSeries.Clear()
            txtBillingName.Clear()
            txtBillingAddress.Clear()
            txtGrossTotal.Text = "0"
            txtBilledAmount.Text = "0"
            txtTaxAmount.Text = "0"
            lblDisplay.Text = ""
            ' Setting SelectedIndex is only attempted when the combo has items.
            If cboCustomer.Items.Count > 0 Then
                cboCustomer.SelectedIndex = -1
            End If
            cboCustomer.Text = ""
            lblCancelRemarks.Visible = False
            lblCancelTitle.Visible = False
            ' Re-enables the combo that wp_Retrieve disables for a bill with a customer, so a new
            ' bill can pick one.
            cboCustomer.Enabled = True
            btnTermsAndCondition.Text = "Terms and Conditions"
            ' "<<NEW>>" is the same placeholder wp_Retrieve shows when a stored bill has no
            ' number.
            txtSBBillNo.Text = "<<NEW>>"
            epServiceBill.SetError(cboCustomer, "")
            epServiceBill.SetError(txtBillSeries, "")
            epServiceBill.SetError(txtBillingName, "")
            epServiceBill.SetError(txtBillingAddress, "")
            epServiceBill.SetError(grdServiceBillDetails, "")
            ' The customer list is refilled after the reset, so it reflects the current Customer
            ' data.
            wp_FillComboCustomer()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' To delete the selected Service Bill
    ''' </summary>
    ''' <remarks></remarks>

    Private Sub wp_Delete() Implements ITransaction.wp_Delete
        Dim ls_Sql As String
        Dim ld_BilledAmount As Double
        Try
            ' An unset wl_BhsID means no bill is loaded, so nothing is deleted.
            If wl_BhsID = Nothing Then
                MsgBox("Please select a Bill. ", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Please select a Bill")
            ElseIf MessageBox.Show("Are you sure you want to Delete this Bill ?", "About to Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                'A bill cannot be deleted once paid

                If wf_CheckCancelBill() <> Nothing Then
                    ' A result from wf_CheckCancelBill other than Nothing is treated as a recorded
                    ' payment, and the delete is refused.
                    MsgBox("Payment has already done for the selected Bill." & vbNewLine & _
                                    "Hence, selected Bill cannot be Deleted. ", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Bill cannot be deleted.")
                Else
                    'Do the following:
                    'Update the cusBilledAmount in the Customer table 
                    'Delete from BillHeaderService, BillDetailService, BillTaxService, BillTermsService 

                    OAccessTrans.BeginTransaction()
                    ' Reads the customer's current billed total inside the transaction so the new
                    ' total is computed from the stored value.
                    ls_Sql = "SELECT cusBilledAmount FROM Customer WHERE cusID = " & wl_CusID
                    ld_BilledAmount = OAccessTrans.GetSingleValue(ls_Sql)
                    ' A bill shown with its cancel labels visible is not subtracted. For any other
                    ' bill, the amount is taken off and rounded to 2 places; for example, 1500.50
                    ' - 200.25 gives 1300.25.
                    If lblCancelRemarks.Visible = False Then
                        ld_BilledAmount = Math.Round(ld_BilledAmount - Trim(txtBilledAmount.Text), 2)
                    End If


                    ls_Sql = "UPDATE Customer SET cusBilledAmount = " & ld_BilledAmount & _
                        " WHERE cusID = " & wl_CusID

                    OAccessTrans.UpdateStatement(ls_Sql)

                    ' The header and its detail, tax and terms rows are all deleted inside the
                    ' same transaction as the customer update.
                    ls_Sql = "DELETE FROM BillHeaderService WHERE bhsID = " & wl_BhsID
                    OAccessTrans.DeleteStatement(ls_Sql)
                    ls_Sql = "DELETE FROM BillDetailService WHERE bhsID = " & wl_BhsID
                    OAccessTrans.DeleteStatement(ls_Sql)
                    ls_Sql = "DELETE FROM BillTaxService WHERE bhsID = " & wl_BhsID
                    OAccessTrans.DeleteStatement(ls_Sql)
                    ls_Sql = "DELETE FROM BillTermsService WHERE bhsID = " & wl_BhsID
                    OAccessTrans.DeleteStatement(ls_Sql)

                    ' After the commit, the header grid is reloaded, wp_New runs and the trial
                    ' counter is refreshed.
                    OAccessTrans.CommitTransaction()
                    wp_FillGridBillHeader()
                    wp_New()
                    wp_TrialCount()
                    cboCustomer.Focus()
                End If

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "ORGANiZER")
        Finally
            ls_Sql = Nothing
            ld_BilledAmount = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' To edit a Service Bill
    ''' </summary>
    ''' <remarks></remarks>

    Private Sub wp_Edit() Implements ITransaction.wp_Edit
        Dim ls_Sql As String
        Dim ls_Date As String
        Dim ls_BillingName As String
        Dim ls_BillingAddress As String
        Dim ls_BillSeries As String
        Try
            ' Like wp_Add, all header, child-row and customer updates share one transaction.
            OAccessTrans.BeginTransaction()

            ' Uses the same quoted yyyy/MM/dd literal as wp_Add.
            ls_Date = "'" & Format(dtpSBBillDate.Value.Date, "yyyy/MM/dd") & "'"

            If Trim(txtBillingName.Text) = "" Then
                ls_BillingName = ""
            Else
                ls_BillingName = Trim((txtBillingName.Text).Replace("'", "''"))
            End If

            If Trim(txtBillingAddress.Text) = "" Then
                ls_BillingAddress = ""
            Else
                ls_BillingAddress = Trim((txtBillingAddress.Text).Replace("'", "''"))
            End If

            If Trim(txtBillSeries.Text) = "" Then
                ls_BillSeries = ""
            Else
                ls_BillSeries = Trim((txtBillSeries.Text).Replace("'", "''"))
            End If

            ' Blank totals become 0. Non-numeric text throws and triggers the rollback below.
            If Trim(txtGrossTotal.Text) = "" Then
                wd_GrossAmount = 0
            Else
                wd_GrossAmount = Trim(txtGrossTotal.Text)
            End If

            If Trim(txtTaxAmount.Text) = "" Then
                wd_TaxAmount = 0
            Else
                wd_TaxAmount = Trim(txtTaxAmount.Text)
            End If

            If Trim(txtBilledAmount.Text) = "" Then
                wd_BilledAmount = 0
            Else
                wd_BilledAmount = Trim(txtBilledAmount.Text)
            End If

            ' Only the date, billing name, address, amounts and series are rewritten. The number,
            ' customer, department and year set by wp_Add stay as stored.
            ls_Sql = "UPDATE BillHeaderService " & _
           "SET bhsDate = " & ls_Date & ", " & _
           "bhsBillingName = '" & ls_BillingName & "', " & _
           "bhsBillingAddress = '" & ls_BillingAddress & "', " & _
           "bhsAmountBilled = '" & wd_BilledAmount & "', " & _
           "bhsTax = '" & wd_TaxAmount & "', " & _
           "bhsGrossAmount = '" & wd_GrossAmount & "', " & _
           "bhsBillSeries = '" & ls_BillSeries & "' " & _
           "WHERE bhsID = " & wl_BhsID

            OAccessTrans.UpdateStatement(ls_Sql)

            wp_UpdateServiceBillDetails()

            wp_UpdateTaxDetails()

            wp_UpdateTermsDetails()

            ' The customer's billed amount is adjusted only for bills not shown as cancelled.
            If lblCancelRemarks.Visible = False Then
                wp_EditCusBilledAmount()
            End If

            OAccessTrans.CommitTransaction()
        Catch ex As Exception
            ' Undoes the header update and any child-row writes made before the failure.
            OAccessTrans.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "ORGANiZER")
        Finally
            ls_Sql = Nothing
            ls_Date = Nothing
            ls_BillingName = Nothing
            ls_BillingAddress = Nothing
            ls_BillSeries = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' To fill data
    ''' </summary>
    ''' <remarks></remarks>

    Private Sub wp_Fill() Implements ITransaction.wp_Fill
        Try
            ' Called from the load handler after the rights checks. The bill-series check, the
            ' tables, the header grid, the customer list and the table styles are set up in this
            ' order.
            wp_CheckBillSeries()
            wp_DataTable()
            wp_FillGridBillHeader()
            wp_FillComboCustomer()
            wp_AddTblStyles()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' To retrieve the data of the selected Service Bill
    ''' </summary>
    ''' <remarks></remarks>

    Private Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
        Dim odt_Data As New DataTable
        Dim ls_Sql As String
        Try
            ' Clearing first means any field missing from the query result keeps its default value
            ' rather than the previous bill's value.
            wp_Clear()

            ' The LEFT JOIN keeps the header row even when its customer record is gone; cusName is
            ' then null.
            ls_Sql = "SELECT BillHeaderService.bhsNumber, BillHeaderService.bhsDate," & _
                        "BillHeaderService.cusID, Customer.cusName, BillHeaderService.bhsBillingName, " & _
                        "BillHeaderService.bhsBillSeries, BillHeaderService.bhsBillingAddress, " & _
                        "BillHeaderService.bhsAmountBilled, BillHeaderService.bhsTax, " & _
                        "BillHeaderService.bhsGrossAmount, BillHeaderService.bhsCancelledDate, BillHeaderService.bhsCancelledReason " & _
                        "FROM BillHeaderService LEFT JOIN Customer ON BillHeaderService.cusID = Customer.cusID " & _
                        "WHERE bhsID = " & wl_BhsID
            clsDataStore.Access.FillStatement(ls_Sql, odt_Data)
            ' When no row matches, the controls stay cleared, but the customer amount and child
            ' grids are still loaded below.
            If odt_Data.Rows.Count > 0 Then
                If odt_Data.Rows(0).IsNull("bhsNumber") Then
                    txtSBBillNo.Text = "<<NEW>>"
                Else

                    txtSBBillNo.Text = odt_Data.Rows(0)("bhsNumber")
                End If
                If odt_Data.Rows(0).IsNull("cusID") Then
                    wl_CusID = Nothing
                Else
                    wl_CusID = odt_Data.Rows(0)("cusID")
                End If
                If odt_Data.Rows(0).IsNull("bhsDate") Then
                    dtpSBBillDate.Value = Today
                Else
                    dtpSBBillDate.Value = odt_Data.Rows(0)("bhsDate")
                End If
                ' The combo is locked only when a customer name was found. This lock is what makes
                ' wf_Isvalid skip the customer check on edit.
                If odt_Data.Rows(0).IsNull("cusName") Then
                    cboCustomer.Text = ""
                Else
                    cboCustomer.Text = odt_Data.Rows(0)("cusName")
                    cboCustomer.Enabled = False
                    lblDisplay.Text = odt_Data.Rows(0)("cusName")
                End If
                If odt_Data.Rows(0).IsNull("bhsBillingName") Then
                    txtBillingName.Text = ""
                Else
                    txtBillingName.Text = odt_Data.Rows(0)("bhsBillingName")
                End If
                If odt_Data.Rows(0).IsNull("bhsBillingAddress") Then
                    txtBillingAddress.Text = ""
                Else
                    txtBillingAddress.Text = odt_Data.Rows(0)("bhsBillingAddress")
                End If

                If odt_Data.Rows(0).IsNull("bhsAmountBilled") Then
                    txtBilledAmount.Text = "0"
                Else
                    txtBilledAmount.Text = odt_Data.Rows(0)("bhsAmountBilled")
                End If

                If odt_Data.Rows(0).IsNull("bhsTax") Then
                    txtTaxAmount.Text = "0"
                Else
                    txtTaxAmount.Text = odt_Data.Rows(0)("bhsTax")
                End If

                If odt_Data.Rows(0).IsNull("bhsGrossAmount") Then
                    txtGrossTotal.Text = "0"
                Else
                    txtGrossTotal.Text = odt_Data.Rows(0)("bhsGrossAmount")
                End If

                If odt_Data.Rows(0).IsNull("bhsBillSeries") Then
                    txtBillSeries.Text = ""
                Else
                    txtBillSeries.Text = odt_Data.Rows(0)("bhsBillSeries")
                End If

                ' A non-null cancelled date shows the cancel labels. wp_Delete and wp_Edit both
                ' read lblCancelRemarks.Visible to decide whether the customer's billed amount is
                ' changed.
                If odt_Data.Rows(0).IsNull("bhsCancelledDate") Then
                    lblCancelRemarks.Visible = False
                    lblCancelTitle.Visible = False
                Else
                    lblCancelRemarks.Visible = True
                    lblCancelTitle.Visible = True
                    lblCancelRemarks.Text = "Cancelled Date: " & odt_Data.Rows(0)("bhsCancelledDate") & vbNewLine & "Cancelled Reason: " & vbNewLine & odt_Data.Rows(0)("bhsCancelledReason")
                End If
            End If

            ' The customer amount and the child grids load after the header fields are set.
            wp_RetCusBilledAmount()

            wp_FillGridBillDetails()

            wp_FillGridTaxDetails()

            wp_FillGridTerms()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "ORGANiZER")
        Finally
            odt_Data = Nothing
            ls_Sql = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Initializes the form
    ''' </summary>
    ''' <remarks></remarks>

    Private Sub frmService_Bill_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Icon = My.Resources.GalbetiaLogo
            ' The trial total label appears only when lg_LicenseType is 0; wp_TrialCount fills its
            ' text.
            If lg_LicenseType = 0 Then
                'Unlicensed copy
                lblEnqTotal.Visible = True
            Else
                lblEnqTotal.Visible = False
            End If
            ' When bg_Laptop is False, the rights checks decide what is allowed. When it is True,
            ' toolbar items at indexes 2, 6 and 8 and both cancel-bill controls are disabled
            ' instead.
            If bg_Laptop = False Then
                wp_CheckRightsOnLoad()
            ElseIf bg_Laptop = True Then
                tsServiceBill.Items(2).Enabled = False
                tsServiceBill.Items(6).Enabled = False
                tsServiceBill.Items(8).Enabled = False
                btnCancelSBBill.Enabled = False
                tsbsbcancelbill.Enabled = False
            End If
            ' For license types other than 0 and 4, a bill date later than the license expiry
            ' cannot be picked.
            If lg_LicenseType <> 4 And lg_LicenseType <> 0 Then
                dtpSBBillDate.MaxDate = og_License.ExpiryDate
            End If
            ' Rights are checked before wp_Fill loads data, and edition settings and the trial
            ' count are applied afterwards.
            wp_CheckRightsView()
            wp_Fill()
            wp_SetControlEdition()
            wp_TrialCount()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Starts a new Service Bill
    ''' </summary>
    ''' <remarks></remarks>

    Private Sub tsbNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbNew.Click
        Try
            wp_New()
            ' Clearing the header grid selection keeps no old bill highlighted while a new one is
            ' entered.
            grdServiceBillHeader.ClearSelection()
            cboCustomer.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Saves the current service bill
    ''' </summary>
    ''' <remarks></remarks>

    Private Sub tsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSave.Click
        Dim ls_Sql As String
        Dim ll_Total As Long
        Dim ls_Subject As String
        Dim ll_WinRes As Long
        Try
            ' For license type 0, saving is blocked once the number of BillHeaderService rows
            ' reaches log_DataLock. This applies to both new bills and edits.
            If lg_LicenseType = 0 Then
                'Unlicensed copy
                ls_Sql = "SELECT COUNT(1) FROM BillHeaderService"
                ll_Total = clsDataStore.Access.GetSingleValue(ls_Sql)
                If ll_Total >= log_DataLock Then
                    ll_WinRes = MsgBox("You have reached the maximum limit of 10 trial entries." & vbNewLine & _
                           "If you wish to purchase kindly mail us at sales@vendor.example" & _
                           vbNewLine & vbNewLine & "Do you wish to mail now ?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "ORGANiZER")
                    If ll_WinRes = vbYes Then
                        ' Builds a mailto string whose subject includes Product_Edition and hands
                        ' it to wp_ProcessInfo, with a wait cursor shown around the call.
                        ls_Subject = "mailto:" + "sales@vendor.example support@vendor.example" + "?subject=" + "Intersted to buy Organizer " & Product_Edition & " Edition"
                        Cursor = Cursors.WaitCursor
                        wp_ProcessInfo(ls_Subject)
                        Cursor = Cursors.Arrow
                    End If
                    Exit Sub
                End If
            End If
            If wf_Isvalid() = True Then
                ' An unset wl_BhsID means the form holds a new bill, so it is inserted; otherwise
                ' the loaded bill is updated.
                If wl_BhsID = Nothing Then
                    wp_Add()
                Else
                    wp_Edit()
                End If
                ' wp_Add and wp_Edit handle their own exceptions, so these refresh steps run even
                ' when the save was rolled back.
                wp_FillGridBillHeader()
                wp_New()
                wp_TrialCount()
                cboCustomer.Focus()

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Trial Version Enquiry Total
    ''' </summary>
    ''' <remarks></remarks>

    Private Sub wp_TrialCount()
        Dim ls_Sql As String
        Dim ll_Total As Long
        Try
            ' The label is updated only for license type 0, where it shows the header row count
            ' out of 10.
            If lg_LicenseType = 0 Then
                'Unlicensed copy
                ls_Sql = "SELECT COUNT(1) FROM BillHeaderService"
                ll_Total = clsDataStore.Access.GetSingleValue(ls_Sql)
                lblEnqTotal.Text = "Trial Version Total : " & ll_Total & "/10"
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Gets the report to be printed
    ''' </summary>
    ''' <remarks></remarks>

    Private Sub tsbPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPrint.Click
        ' The wait cursor is restored after the Try block. The Catch does not rethrow, so the
        ' reset runs even when the report fails.
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_GetReport()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
End Class
End Namespace
