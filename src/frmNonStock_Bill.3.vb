Namespace Organizer
Partial Public Class frmNonStock_Bill
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region " Data Dictionary "
    '~~> Linked Controls

    '~~> For Binding

    '~~> DataTables

    '~~> Access Transaction
#End Region

#Region " ITransaction Implementation "
#Region " Add "
    ''' <summary>
    ''' Saves a new bill as one database transaction. Inside it, the code takes the next bill
    ''' number, turns the form fields into SQL text and amounts, and inserts the header. It then
    ''' writes the detail, tax and terms rows and updates the customer's billed amount and the bill
    ''' number. Only after all of these does it commit, so a failure at any step leaves none of them
    ''' in the database.
    ''' </summary>
    Private Sub wp_Add() Implements ITransaction.wp_Add
        Dim ls_NBihDate As String
        Dim ls_NBihAddress As String
        Dim ls_NBihName As String
        Dim ls_NBihBillSeries As String
        Dim ls_Sql As String
        Try
            'Overall Transaction Begin
            OAccessTrans.BeginTransaction()

            '~~> Get the next Bill number
            wp_GetBillNo()

            ' The time part is dropped by .Date, and the value is formatted as four-digit year,
            ' month and day with slashes. It is wrapped in single quotes here so it can be placed
            ' into the SQL text as a date literal without further quoting.
            ls_NBihDate = "'" & Format(dtpNSBillDate.Value.Date, "yyyy/MM/dd") & "'"
            'Clients will edit name for every bill. So consider name also.
            'Replace single quote with double quote to avoid db error.
            If Trim(txtBillingName.Text) = "" Then
                ' A blank name is stored as an empty string, not NULL, because the INSERT always
                ' puts this value inside quotes.
                ls_NBihName = ""
            Else
                ' Each single quote is doubled so it survives inside the quoted SQL literal, e.g.
                ' A's Shop becomes A''s Shop. Trim runs after the replace, so only outer spaces
                ' are removed.
                ls_NBihName = Trim(txtBillingName.Text.Replace("'", "''"))
            End If
            'Clients will edit address for every bill. So consider the address also.
            'Replace single quote with double quote to avoid db error.
            If Trim(txtBillingAddress.Text) = "" Then
                ls_NBihAddress = ""
            Else
                ls_NBihAddress = Trim(txtBillingAddress.Text.Replace("'", "''"))
            End If
            ' The bill series follows the same rule as name and address: empty when blank, quotes
            ' doubled otherwise.
            If Trim(txtBillSeries.Text) = "" Then
                ls_NBihBillSeries = ""
            Else
                ls_NBihBillSeries = Trim(txtBillSeries.Text.Replace("'", "''"))
            End If
            ' Blank amount boxes count as 0. Non-numeric text makes CDbl throw, which sends
            ' control to the Catch below and rolls the transaction back. The results go into the
            ' form-level wd_ fields, not locals.
            If Trim(txtGrossTotal.Text) = "" Then
                wd_GrossAmount = 0
            Else
                wd_GrossAmount = CDbl(Trim(txtGrossTotal.Text))
            End If
            If Trim(txtTaxAmount.Text) = "" Then
                wd_TaxAmount = 0
            Else
                wd_TaxAmount = CDbl(Trim(txtTaxAmount.Text))
            End If
            If Trim(txtBilledAmount.Text) = "" Then
                wd_BilledAmount = 0
            Else
                wd_BilledAmount = CDbl(Trim(txtBilledAmount.Text))
            End If

            '~~> Assign CusID using DCID
            wl_CusID = wf_GetCusID()

            ' The INSERT fixes three values: billing type 2, amount paid 0 and tax percent 0.
            ' Department and year come from ObjectForm. Billed, gross and tax amounts come from
            ' the wd_ fields set just above.
            ls_Sql = "INSERT INTO BillHeaderNonStock" & _
                     "(nbihNumber,nbihDate,nDchID,nbihName, nbihAddress,depId,nbihBillingType_LstID,nbihAmountBilled, nbihAmountPaid,nbihGrossAmount,nbihTax,nbihTaxPercent,cusId,YearID,nbihBillSeries)" & _
                     " VALUES(" & wl_NBillNumber & "," & _
                     ls_NBihDate & "," & _
                     wl_NDchID & ",'" & _
                     ls_NBihName & "','" & _
                     ls_NBihAddress & "'," & _
                     ObjectForm.comm_lw_depID & ",2," & _
                     wd_BilledAmount & ",0," & _
                     wd_GrossAmount & "," & _
                     wd_TaxAmount & ",0," & _
                     wl_CusID & "," & _
                     ObjectForm.comm_lw_YearID & ",'" & _
                     ls_NBihBillSeries & "')"
            ' InsertStatement returns the new header id. Once wl_NBihID is non-zero, the Save
            ' handlers call wp_Edit instead of wp_Add for this bill.
            wl_NBihID = OAccessTrans.InsertStatement(ls_Sql)


            '~~> Add Bill Details
            wp_AddNSBillDetails()
            '~~> Add Taxes
            wp_AddTax()
            '~~> Add Terms & Conditions
            wp_AddTAC()
            ' The customer's billed amount and the bill number are updated last, but still before
            ' the commit, so they stay consistent with the header and detail rows.
            wp_AddCusBilledAmount()
            wp_UpdateBillNo()

            'Overall Transaction Commit
            OAccessTrans.CommitTransaction()

            ' The bill number is announced only after the commit has succeeded.
            MsgBox("Non - Stock Bill No. " & wl_NBillNumber, MsgBoxStyle.Information, "NS - New Bill No.")

        Catch ex As Exception
            ' The ids given inside the rolled back transaction are dropped, so the next Save adds
            ' the bill and all its lines again.
            wl_NBihID = 0
            ' Each detail row's nbidID goes back to its Original version, so the in-memory table
            ' no longer refers to detail ids that the rollback has removed.
            For Each dr As DataRow In odt_NBillDetails.Rows
                dr("nbidID") = dr("nbidID", DataRowVersion.Original)
            Next
            ' The rollback comes after the in-memory repair. Throw passes the same exception to
            ' the Save handlers, which show it and skip wp_New, so the user's entries stay on
            ' screen for another try.
            OAccessTrans.RollbackTransaction()
            Throw
        Finally
            ls_Sql = Nothing
            ls_NBihDate = Nothing
            ls_NBihName = Nothing
            ls_NBihAddress = Nothing
            ls_NBihBillSeries = Nothing
        End Try
    End Sub
#End Region
#Region " Clear "
    ''' <summary>
    ''' Resets the form to a blank new bill: customer and DC ids are zeroed, the three tables are
    ''' emptied, inputs get their defaults and error marks are cleared. wl_NBihID is left as it is,
    ''' and wp_Retrieve relies on this because it calls wp_Clear first and then queries by that id.
    ''' </summary>
    Private Sub wp_Clear() Implements ITransaction.wp_Clear
        Try
            wl_CusID = 0
            wl_NDchID = 0
            '~~> Clear tables
            odt_NBillDetails.Clear()
            ' Tax and terms tables are emptied along with the details, so no rows from the
            ' previous bill carry over into the next one.
            odt_NTax.Clear()
            odt_NTermsConditions.Clear()

            dtpNSBillDate.Value = Today
            txtBillSeries.Clear()
            txtBillingName.Clear()
            txtBillingAddress.Clear()
            ' The totals are reset to "0", not left empty, to match what wp_Retrieve shows for
            ' NULL amounts.
            txtGrossTotal.Text = "0"
            txtTaxAmount.Text = "0"
            txtBilledAmount.Text = "0"

            ' "<<NEW>>" is the same marker wp_Retrieve shows when a stored bill has no number.
            txtNSBillNo.Text = "<<NEW>>"

            'Clear Error Providers
            epNSBill.SetError(cboDCNumber, "")
            epNSBill.SetError(txtBillSeries, "")
            epNSBill.SetError(txtBillingName, "")
            epNSBill.SetError(txtBillingAddress, "")
            epNSBill.SetError(grdNSBDetails, "")

            ' The selection is reset only when the list has items. The Text is then blanked
            ' separately, because typed text can remain after the index is set to -1.
            If cboDCNumber.Items.Count > 0 Then
                cboDCNumber.SelectedIndex = -1
            End If
            cboDCNumber.Text = ""
            ' Delete, Edit and Retrieve treat the visibility of the cancel labels as the "bill is
            ' cancelled" flag, so it must be reset here.
            lblCancelRemarks.Visible = False
            lblCancelTitle.Visible = False
            ' wp_Retrieve locks the DC combo for a bill that is linked to a DC. Enabling it here
            ' lets a new bill pick a DC again.
            cboDCNumber.Enabled = True
            btnTermsAndCondition.Text = "Terms and Conditions"
        Catch ex As Exception
            ' Errors are shown here and not rethrown, so callers go on after a failed clear.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
        End Try
    End Sub
#End Region
#Region " Delete "
    ''' <summary>
    ''' Deletes the loaded bill once the user has confirmed. It refuses when wf_CancelNSBill reports
    ''' a payment. Otherwise, in one transaction, it adjusts the customer's billed amount, unlinks
    ''' DC detail lines, deletes the header and its detail, tax and terms rows, and commits.
    ''' Afterwards it resets the form and refreshes the header grid.
    ''' </summary>
    Private Sub wp_Delete() Implements ITransaction.wp_Delete
        Dim ld_BilledAmount As Double
        Dim li_NDcDID As Long
        Dim ls_Sql As String
        Try
            ' wl_NBihID is 0 until a bill is retrieved or saved, so 0 means nothing is loaded to
            ' delete.
            If wl_NBihID = 0 Then
                MsgBox("Please select a Bill!", MsgBoxStyle.Exclamation, "Please select a Bill")
                Exit Sub
            End If

            If MessageBox.Show("Are you sure you want to Delete this Bill ?", "About to Delete", _
            MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                ' This check runs before BeginTransaction, so refusing the delete leaves nothing
                ' open.
                If wf_CancelNSBill() Then
                    MsgBox("Payment has already done for the selected Bill." & vbNewLine & _
                           "Hence, selected Bill cannot be Deleted. ", MsgBoxStyle.Critical, _
                           "Bill cannot be deleted.")
                    Exit Sub
                End If
                'Overall Transaction Begin
                OAccessTrans.BeginTransaction()

                ' The customer's current total is read inside the transaction, so the read and the
                ' write below belong to the same unit of work.
                ls_Sql = "SELECT cusBilledAmount FROM Customer" & _
                         " WHERE cusID = " & wl_CusID
                ld_BilledAmount = CDbl(OAccessTrans.GetSingleValue(ls_Sql))
                ' Only a bill that is not cancelled reduces the customer's total, rounded to 2
                ' places: 1500.75 - 250.5 = 1250.25. For a cancelled bill, the value read is
                ' written back unchanged.
                If lblCancelRemarks.Visible = False Then
                    ld_BilledAmount = Math.Round(ld_BilledAmount - CDbl(Trim(txtBilledAmount.Text)), 2)
                End If

                ls_Sql = "UPDATE Customer SET cusBilledAmount = " & ld_BilledAmount & _
                         " WHERE cusID = " & wl_CusID
                OAccessTrans.UpdateStatement(ls_Sql)

                If lblCancelRemarks.Visible = False Then
                    Dim cnt As Integer
                    ' Each grid row marked "Y" in YN has its DC detail line's nBidID set to 0,
                    ' which clears the link to this bill. Cancelled bills skip this step.
                    For cnt = 0 To grdNSBDetails.Rows.Count - 1
                        If grdNSBDetails.Rows(cnt).Cells("YN").Value = "Y" Then
                            li_NDcDID = grdNSBDetails.Rows(cnt).Cells("ndcdID").Value
                            ls_Sql = "UPDATE dcDetailNonStock SET nBidID = 0" & _
                                     " WHERE ndcdID = " & li_NDcDID
                            OAccessTrans.UpdateStatement(ls_Sql)
                        End If
                    Next
                End If
                'Delete BillHeader
                ls_Sql = "DELETE FROM BillHeaderNonStock" & _
                         " WHERE nbihId = " & wl_NBihID
                ' All four deletes use the same wl_NBihID and run in the transaction, so either
                ' all of them commit or none do.
                OAccessTrans.DeleteStatement(ls_Sql)
                'Delete BillDetail
                ls_Sql = "DELETE FROM BillDetailsNonStock" & _
                         " WHERE nbihId = " & wl_NBihID
                OAccessTrans.DeleteStatement(ls_Sql)

                ls_Sql = "DELETE FROM BillTaxNonStock" & _
                         " WHERE nbihId = " & wl_NBihID
                OAccessTrans.DeleteStatement(ls_Sql)

                ls_Sql = "DELETE FROM BillTermsNonStock" & _
                         " WHERE nbihId = " & wl_NBihID
                OAccessTrans.DeleteStatement(ls_Sql)

                'Overall Transaction Commit
                OAccessTrans.CommitTransaction()

                ' wp_New runs only after the commit, followed by a header-grid refresh and a new
                ' trial count.
                wp_New()
                wp_FillGridNSHeader()
                wp_TrialCount()
                cboDCNumber.Focus()
            End If
        Catch ex As Exception
            ' Unlike Add and Edit, a failed delete is rolled back and reported here, not rethrown.
            OAccessTrans.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ls_Sql = Nothing
            ld_BilledAmount = Nothing
        End Try
    End Sub
#End Region
#Region " Edit "
    ''' <summary>
    ''' Updates the loaded bill in one transaction. Inputs are read with the same rules as wp_Add,
    ''' the header is rewritten by wl_NBihID, and details, taxes and terms are saved. The customer's
    ''' billed amount is adjusted only for a bill that is not cancelled. On failure the detail ids
    ''' are restored, the transaction is rolled back and the error is rethrown to the Save handlers.
    ''' </summary>
    Private Sub wp_Edit() Implements ITransaction.wp_Edit
        Dim ls_NBihDate As String
        Dim ls_NBihAddress As String
        Dim ls_NBihName As String
        Dim ls_NBihBillSeries As String
        Dim ls_Sql As String
        Try
            'Overall Transaction Begin
            OAccessTrans.BeginTransaction()

            ' Same date and quoting rules as wp_Add, so an edited bill is stored in the same form
            ' as a new one.
            ls_NBihDate = "'" & Format(dtpNSBillDate.Value.Date, "yyyy/MM/dd") & "'"
            'Clients will edit name for every bill. So consider name also.
            'Replace single quote with double quote to avoid db error.
            If Trim(txtBillingName.Text) = "" Then
                ls_NBihName = ""
            Else
                ls_NBihName = Trim(txtBillingName.Text.Replace("'", "''"))
            End If
            'Clients will edit address for every bill. So consider the address also.
            'Replace single quote with double quote to avoid db error.
            If Trim(txtBillingAddress.Text) = "" Then
                ls_NBihAddress = ""
            Else
                ls_NBihAddress = Trim(txtBillingAddress.Text.Replace("'", "''"))
            End If
            If Trim(txtBillSeries.Text) = "" Then
                ls_NBihBillSeries = ""
            Else
                ls_NBihBillSeries = Trim(txtBillSeries.Text.Replace("'", "''"))
            End If
            ' Blank amounts become 0 and are stored in the shared wd_ fields, just as in wp_Add.
            If Trim(txtGrossTotal.Text) = "" Then
                wd_GrossAmount = 0
            Else
                wd_GrossAmount = CDbl(Trim(txtGrossTotal.Text))
            End If
            If Trim(txtTaxAmount.Text) = "" Then
                wd_TaxAmount = 0
            Else
                wd_TaxAmount = CDbl(Trim(txtTaxAmount.Text))
            End If
            If Trim(txtBilledAmount.Text) = "" Then
                wd_BilledAmount = 0
            Else
                wd_BilledAmount = CDbl(Trim(txtBilledAmount.Text))
            End If

            ' The UPDATE leaves out nbihNumber, nDchID, cusId, depId and YearID. Editing cannot
            ' change the bill number, its DC link or its customer, which matches the DC combo
            ' being locked on retrieve.
            ls_Sql = "UPDATE BillHeaderNonStock" & _
                     " SET nbihDate = " & ls_NBihDate & ", " & _
                     "nbihName = '" & ls_NBihName & "'," & _
                     "nbihAddress = '" & ls_NBihAddress & "', " & _
                     "nbihAmountBilled = " & wd_BilledAmount & "," & _
                     "nbihGrossAmount = " & wd_GrossAmount & ", " & _
                     "nbihTax = " & wd_TaxAmount & "," & _
                     "nbihBillSeries = '" & ls_NBihBillSeries & "'" & _
                     " WHERE nbihID = " & wl_NBihID
            OAccessTrans.UpdateStatement(ls_Sql)

            ' Details go through the same routine as in wp_Add. Taxes and terms use separate
            ' update routines because their rows already exist.
            wp_AddNSBillDetails()
            wp_UpdateTaxDetails()
            wp_UpdateTermsDetails()
            ' A cancelled bill, marked by the visible cancel label, does not change the customer's
            ' billed amount on edit.
            If lblCancelRemarks.Visible = False Then
                wp_EditCusBilledAmount()
            End If

            'Overall Transaction Commit
            OAccessTrans.CommitTransaction()
        Catch ex As Exception
            ' wl_NBihID is kept, unlike in wp_Add, because the header existed before this
            ' transaction began. Only the detail ids are rolled back.
            For Each dr As DataRow In odt_NBillDetails.Rows
                dr("nbidID") = dr("nbidID", DataRowVersion.Original)
            Next
            OAccessTrans.RollbackTransaction()
            Throw
        Finally
            ls_Sql = Nothing
            ls_NBihDate = Nothing
            ls_NBihName = Nothing
            ls_NBihAddress = Nothing
            ls_NBihBillSeries = Nothing
        End Try
    End Sub
#End Region
#Region " Fill "
    ''' <summary>
    ''' Called from Load. It builds the data tables, checks the bill series, fills the header grid
    ''' and the pending-bill combo, applies table styles and counts trial entries, in that order. An
    ''' error shows a message and skips the remaining steps.
    ''' </summary>
    Private Sub wp_Fill() Implements ITransaction.wp_Fill
        Try
            wp_DataTable()
            wp_CheckBillSeries()
            wp_FillGridNSHeader()
            wp_FillComboPendingBills()
            wp_AddTableStyles()
            wp_TrialCount()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
        End Try
    End Sub
#End Region
#Region " Retrieve "
    ''' <summary>
    ''' Loads the bill whose id is in wl_NBihID, limited to the current department and year, into
    ''' the form. It sets wl_NDchID, wl_CusID and the wd_ amount fields, then fills the customer
    ''' amount, the detail grid, tax and terms from them.
    ''' </summary>
    Private Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
        Dim ls_Sql As String
        Dim ldt_NBill As New DataTable
        Try
            ' wp_Clear runs first so fields the query leaves untouched do not keep values from the
            ' previous bill.
            wp_Clear()
            ' The DC combo is unbound so the retrieved DC text can be assigned to it directly
            ' below.
            cboDCNumber.DataSource = Nothing

            ' The DC column joins the DC number, converted by ClsFieldParser.ConvertToString, with
            ' the delivery name and a space. The LEFT JOIN still returns a bill that has no DC,
            ' with DC as NULL.
            ls_Sql = "SELECT BillHeaderNonStock.ndchID, BillHeaderNonStock.nbihNumber, BillHeaderNonStock.nbihDate, " & _
                     "BillHeaderNonStock.nbihName, BillHeaderNonStock.nbihAddress, BillHeaderNonStock.cusID, " & _
                     "BillHeaderNonStock.nbihAmountBilled, BillHeaderNonStock.nbihGrossAmount, BillHeaderNonStock.nbihTax, " & _
                     "BillHeaderNonStock.nbihCancelledDate, BillHeaderNonStock.nbihCancelledReason, BillHeaderNonStock.nbihBillSeries," & _
                     ClsFieldParser.ConvertToString("dcHeaderNonStock.ndchNumber") & _
                     "+' '+dcHeaderNonStock.ndchDeliveryName as DC FROM BillHeaderNonStock" & _
                     " LEFT JOIN dcHeaderNonStock ON BillHeaderNonStock.ndchID = dcHeaderNonStock.ndchID" & _
                     " WHERE nbihID = " & wl_NBihID & _
                     " AND BillHeaderNonStock.depID = " & ObjectForm.comm_lw_depID & _
                     " AND BillHeaderNonStock.YearID = " & ObjectForm.comm_lw_YearID
            clsDataStore.Access.FillStatement(ls_Sql, ldt_NBill)

            ' If no row matches, the form stays cleared, but the grid loads below still run.
            If ldt_NBill.Rows.Count > 0 Then
                wl_NDchID = ldt_NBill.Rows(0).Item("ndchID")
                If ldt_NBill.Rows(0).IsNull("cusID") Then
                    wl_CusID = 0
                Else
                    wl_CusID = ldt_NBill.Rows(0).Item("cusID")
                End If
                If ldt_NBill.Rows(0).IsNull("nbihNumber") Then
                    txtNSBillNo.Text = "<<NEW>>"
                Else
                    txtNSBillNo.Text = ldt_NBill.Rows(0).Item("nbihNumber")
                End If
                ' A bill that has a DC gets its combo locked, so the DC link cannot change. This
                ' matches wp_Edit, which never writes nDchID.
                If ldt_NBill.Rows(0).IsNull("DC") Then
                    cboDCNumber.Text = ""
                Else
                    cboDCNumber.Text = ldt_NBill.Rows(0).Item("DC")
                    cboDCNumber.Enabled = False
                End If
                If ldt_NBill.Rows(0).IsNull("nbihDate") Then
                    dtpNSBillDate.Value = Today
                Else
                    dtpNSBillDate.Value = ldt_NBill.Rows(0).Item("nbihDate")
                End If
                If ldt_NBill.Rows(0).IsNull("nbihName") Then
                    txtBillingName.Text = ""
                Else
                    txtBillingName.Text = ldt_NBill.Rows(0).Item("nbihName")
                    lblDisplay.Text = ldt_NBill.Rows(0).Item("nbihName")
                End If
                If ldt_NBill.Rows(0).IsNull("nbihAddress") Then
                    txtBillingAddress.Text = ""
                Else
                    txtBillingAddress.Text = ldt_NBill.Rows(0).Item("nbihAddress")
                End If
                If ldt_NBill.Rows(0).IsNull("nbihAmountBilled") Then
                    txtBilledAmount.Text = "0"
                    wd_BilledAmount = 0
                Else
                    txtBilledAmount.Text = ldt_NBill.Rows(0).Item("nbihAmountBilled")
                    wd_BilledAmount = ldt_NBill.Rows(0).Item("nbihAmountBilled")
                End If
                If ldt_NBill.Rows(0).IsNull("nbihGrossAmount") Then
                    txtGrossTotal.Text = "0"
                    wd_GrossAmount = 0
                Else
                    txtGrossTotal.Text = ldt_NBill.Rows(0).Item("nbihGrossAmount")
                    wd_GrossAmount = ldt_NBill.Rows(0).Item("nbihGrossAmount")
                End If
                If ldt_NBill.Rows(0).IsNull("nbihTax") Then
                    txtTaxAmount.Text = "0"
                Else
                    txtTaxAmount.Text = ldt_NBill.Rows(0).Item("nbihTax")
                    wd_TaxAmount = ldt_NBill.Rows(0).Item("nbihTax")
                End If
                If ldt_NBill.Rows(0).IsNull("nbihBillSeries") Then
                    txtBillSeries.Text = ""
                Else
                    txtBillSeries.Text = ldt_NBill.Rows(0).Item("nbihBillSeries")
                End If
                ' A non-null cancelled date shows the cancel labels. Their visibility then marks
                ' the bill as cancelled for Delete, Edit and the detail fill below.
                If ldt_NBill.Rows(0).IsNull("nbihCancelledDate") Then
                    lblCancelRemarks.Visible = False
                    lblCancelTitle.Visible = False
                Else
                    lblCancelRemarks.Visible = True
                    lblCancelTitle.Visible = True
                    lblCancelRemarks.Text = "Cancelled Date: " & ldt_NBill.Rows(0).Item("nbihCancelledDate") & vbNewLine & _
                                            "Cancelled Reason: " & vbNewLine & ldt_NBill.Rows(0).Item("nbihCancelledReason")
                End If
            End If

            wp_RetCusBilledAmount()
            ' The detail-grid argument depends on whether the bill is cancelled: 3 for cancelled
            ' bills, 2 otherwise.
            If lblCancelTitle.Visible Then
                wp_FillGridNSBillDetails(3)
            Else
                wp_FillGridNSBillDetails(2)
            End If
            wp_FillGridTaxDetails()
            wp_FillGridTermsDetails()
            ' The bill number is selected so the user sees which bill was loaded.
            txtNSBillNo.SelectAll()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ls_Sql = Nothing
            ldt_NBill = Nothing
        End Try
    End Sub
#End Region
#End Region
#Region " Controls Events "

    ''' <summary>
    ''' On load, the form applies user rights, or in the laptop edition disables editing and
    ''' cancelling. It caps the bill date at the license expiry for some license types and then
    ''' fills the form.
    ''' </summary>
    Private Sub frmNonStock_Bill_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Icon = My.Resources.GalbetiaLogo

            '~~> Check Rights of User for each Control on Form.
            If bg_Laptop = False Then
                wp_CheckRightsOnLoad()
            Else 'For Laptop Edition only View option is enabled. and also Print Option
                If bg_Laptop = True Then
                    ' Toolbar items are disabled by position (2, 6, 8), so reordering the toolbar
                    ' changes which buttons get switched off.
                    tsNSBill.Items(2).Enabled = False
                    tsNSBill.Items(6).Enabled = False
                    tsNSBill.Items(8).Enabled = False
                    btnCancelNSBill.Enabled = False
                    tsbnonbill.Enabled = False
                End If
            End If


            ' License types 4 and 0 skip the cap. For other types, no bill can be dated after the
            ' license expiry.
            If lg_LicenseType <> 4 And lg_LicenseType <> 0 Then
                dtpNSBillDate.MaxDate = CDate(og_License.ExpiryDate)
            End If

            '~~> Fill the form with Data
            wp_Fill()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' New resets the form, clears the header-grid selection so no saved bill looks selected, and
    ''' moves focus to the DC combo.
    ''' </summary>
    Private Sub tsbNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbNew.Click
        Try
            '~~> Call Procedure
            wp_New()
            grdNSBillHeader.ClearSelection()
            cboDCNumber.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' For license type 0 the number of saved bills is checked against log_DataLock before anything
    ''' is saved. After that the form is validated, and the code adds or edits depending on
    ''' wl_NBihID, then refreshes and resets the form.
    ''' </summary>
    Private Sub tsbSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbSave.Click
        Try
            If lg_LicenseType = 0 Then
                Dim Count As Long
                Dim ls_sql As String
                ' Billing type 2 is the value wp_Add writes. No department or year filter is used,
                ' so bills from all departments and years count.
                ls_sql = "SELECT COUNT(1) FROM BillHeaderNonStock WHERE nbihBillingType_lstID = 2"
                Count = CLng(clsDataStore.Access.GetSingleValue(ls_sql))

                ' With a limit of N, the save that would create bill N+1 is refused, because the
                ' count already equals N.
                If Count >= log_DataLock Then
                    Dim Result As Long
                    Result = MsgBox("You have reached the maximum limit of 10 trial entries." & vbNewLine & _
                                    "If you wish to purchase kindly mail us at sales@vendor.example" & vbNewLine & _
                                    vbNewLine & "Do you wish to mail now ?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, _
                                     "ORGANiZER")
                    If Result = MsgBoxResult.Yes Then

                        Dim url As String = "mailto:sales@vendor.example support@vendor.example?subject=Intersted to" & _
                                            " buy Organizer " & Product_Edition & " Edition"

                        Me.Cursor = Cursors.WaitCursor
                        ' The wait cursor is shown while wp_ProcessInfo handles the built string.
                        wp_ProcessInfo(url)
                        Me.Cursor = Cursors.Arrow
                    End If
                    ' The save is skipped whether or not the user chooses to send mail.
                    Exit Sub
                End If
            End If

            ' If validation fails, the form and database stay untouched.
            If Not wf_Isvalid() Then Exit Sub

            ' A wl_NBihID of 0 means a new bill. Exceptions rethrown by wp_Add or wp_Edit reach
            ' the Catch below, which skips the refresh and wp_New, so the entered data stays on
            ' screen.
            If wl_NBihID = 0 Then wp_Add() Else wp_Edit()

            wp_FillGridNSHeader()
            wp_New()
            wp_TrialCount()
            cboDCNumber.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' The Catch handles every error, so the cursor reset after the Try always runs.
    ''' </summary>
    Private Sub tsbPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbPrint.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            wp_GetReport()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Same limit check and save as tsbSave_Click, but the report runs before wp_New clears the
    ''' form.
    ''' </summary>
    Private Sub tsbSavePrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbSavePrint.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If lg_LicenseType = 0 Then
                Dim Count As Long
                Dim ls_sql As String
                ls_sql = "SELECT COUNT(1) FROM BillHeaderNonStock WHERE nbihBillingType_lstID = 2"
                Count = CLng(clsDataStore.Access.GetSingleValue(ls_sql))

                If Count >= log_DataLock Then
                    Dim Result As Long
                    Result = MsgBox("You have reached the maximum limit of 10 trial entries." & vbNewLine & _
                                    "If you wish to purchase kindly mail us at sales@vendor.example" & vbNewLine & _
                                    vbNewLine & "Do you wish to mail now", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, _
                                     "ORGANiZER")
                    If Result = MsgBoxResult.Yes Then

                        Dim url As String = "mailto:sales@vendor.example support@vendor.example?subject=Intersted to" & _
                                            " buy Organizer" & Product_Edition & " Edition"

                        Me.Cursor = Cursors.WaitCursor
                        wp_ProcessInfo(url)
                    End If
                    Me.Cursor = Cursors.Arrow
                    Exit Sub
                End If
            End If

            ' Invalid input skips the save, and the final line still restores the cursor.
            If wf_Isvalid() Then

                If wl_NBihID = 0 Then wp_Add() Else wp_Edit()

                wp_FillGridNSHeader()

                ' Printing happens after the header grid refresh and before the form is reset for
                ' a new bill.
                wp_GetReport()
                wp_New()
                wp_TrialCount()
                cboDCNumber.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region
End Class
End Namespace
