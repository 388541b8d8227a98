' Backs the local-billing bill form: it validates the bill, creates, edits, deletes, loads and
' clears bills of billing type 2, and drives the toolbar and form load. wl_BihID decides whether a
' save adds or edits. wl_CusID and wl_DchID are set by wp_Retrieve or the DC selection and are
' read by the SQL builders. Database writes go through OAccessTrans inside one transaction per
' operation, and any exception rolls the whole operation back. Whether lblCancelRemarks is visible
' serves as the cancelled-bill flag that Delete, Edit and Retrieve act on.
Imports CrystalDecisions.[Shared]
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports GalbetiaKey.Key

Namespace Organizer
Partial Public Class frmLocalBilling_Bill
    Inherits System.Windows.Forms.Form

#Region "Properties"

    Implements ITransaction

#End Region

#Region "Methods :- Interface Methods"

    ''' <summary>
    ''' Runs every check even after one fails, so all bad fields get an error icon together. Focus
    ''' ends on the last failing control. The result is True only when no check cleared lb_valid.
    ''' </summary>
    Private Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
        Dim lb_valid As Boolean
        Try
            lb_valid = True

            ' The DC is only required while the combo is enabled; wp_Retrieve disables it for
            ' saved bills that already have a DC, so editing them skips this check.
            If cboDCNumber.Enabled And cboDCNumber.SelectedValue = Nothing Then
                lb_valid = False
                Me.epLBBill.SetError(Me.cboDCNumber, "Please select a DC")
                Me.cboDCNumber.Focus()
            Else
                Me.epLBBill.SetError(Me.cboDCNumber, "")
            End If

            ' Bill series is only required while its text box is visible, so hidden series boxes
            ' never block a save.
            If Me.txtBillSeries.Visible = True And Trim(Me.txtBillSeries.Text) = "" Then
                lb_valid = False
                Me.epLBBill.SetError(Me.txtBillSeries, "Please enter the Bill Series")
                Me.txtBillSeries.Focus()
            Else
                Me.epLBBill.SetError(Me.txtBillSeries, "")
            End If


            If Trim(Me.txtBillingName.Text) = "" Then
                lb_valid = False
                Me.epLBBill.SetError(Me.txtBillingName, "Please enter a Billing Name")
                Me.txtBillingName.Focus()
            Else
                Me.epLBBill.SetError(Me.txtBillingName, "")
            End If

            If Trim(Me.txtBillingAddress.Text) = "" Then
                lb_valid = False
                Me.epLBBill.SetError(Me.txtBillingAddress, "Please enter a Billing Address")
                Me.txtBillingAddress.Focus()
            Else
                Me.epLBBill.SetError(Me.txtBillingAddress, "")
            End If

            ' The product-rate check also switches to the first tab so the user sees the grid that
            ' is flagged.
            If wf_CheckProRate() = False Then
                lb_valid = False
                Me.epLBBill.SetError(Me.grdLBDetails, "Please finalize the Product Rate")
                Me.utcLB.Tabs(0).Selected = True
            Else
                Me.epLBBill.SetError(Me.grdLBDetails, "")
            End If

            If lb_valid = False Then
                Return False
            End If

            lb_valid = True

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Return lb_valid
    End Function

    ''' <summary>
    ''' Inserts the header and then every child table in one transaction, so a failure in any helper
    ''' rolls back the header and the bill-number update as well.
    ''' </summary>
    Private Sub wp_Add() Implements ITransaction.wp_Add

        'Declaration
        Dim ls_InsertCommand As String
        Dim ls_BillDate As String
        Dim ls_DeliveryName As String
        Dim ls_Address As String
        Dim ls_BillSeries As String

        Try
            ' The transaction is opened before wp_GetBillNo, so the number read here and the
            ' wp_UpdateBillNo call below belong to the same unit of work.
            OAccessTrans.BeginTransaction()
            wp_GetBillNo()

            ' The date is sent as a quoted yyyy/MM/dd literal, e.g. 5 March 2024 becomes
            ' '2024/03/05'.
            ls_BillDate = "'" & Format(Me.dtpLBBillDate.Value.Date, "yyyy/MM/dd") & "'"

            If Trim(Me.txtBillingName.Text) = "" Then
                ls_DeliveryName = ""
            Else
                ' Apostrophes are doubled so text such as O'Neil stays inside the single-quoted
                ' SQL literal.
                ls_DeliveryName = Trim((Me.txtBillingName.Text).Replace("'", "''"))
            End If


            If Trim(Me.txtBillingAddress.Text) = "" Then
                ls_Address = ""
            Else
                ls_Address = Trim((Me.txtBillingAddress.Text).Replace("'", "''"))
            End If


            If Trim(Me.txtBillSeries.Text) = "" Then
                ls_BillSeries = ""
            Else
                ls_BillSeries = Trim((Me.txtBillSeries.Text).Replace("'", "''"))
            End If

            If Trim(Me.txtGrossTotal.Text) = "" Then
                ' Blank totals become Nothing before they are concatenated into the INSERT.
                wd_GrossAmount = Nothing
            Else
                wd_GrossAmount = Trim(Me.txtGrossTotal.Text)
            End If

            If Trim(Me.txtTaxAmount.Text) = "" Then
                wd_TaxAmount = Nothing
            Else
                wd_TaxAmount = Trim(Me.txtTaxAmount.Text)
            End If

            If Trim(Me.txtBilledAmount.Text) = "" Then
                wd_BilledAmount = Nothing
            Else
                wd_BilledAmount = Trim(Me.txtBilledAmount.Text)
            End If

            'Inserting into Bill
            ls_InsertCommand = "INSERT INTO BillHeader(bihNumber,bihDate,dchID,bihName,bihAddress,depID,bihBillingType_lstID,bihAmountBilled,bihAmountPaid,bihGrossAmount,bihTax,bihTaxPercent,cusID,YearID,bihBillSeries) VALUES(" & wl_BillNumber & "," & ls_BillDate & "," & wl_DchID & ",'" & ls_DeliveryName & "','" & ls_Address & "'," & comm_lw_depID & ",2," & wd_BilledAmount & ",0," & wd_GrossAmount & "," & wd_TaxAmount & ",0," & wl_CusID & "," & comm_lw_YearID & ", '" & ls_BillSeries & "')"
            ' The new header ID is kept in wl_BihID, and the detail, other, tax and terms helpers
            ' run only after it is set.
            wl_BihID = OAccessTrans.InsertStatement(ls_InsertCommand)

            wp_AddBillDetails()

            wp_AddOtherDetails()

            wp_AddTax()

            wp_AddTermsAndConditions()

            wp_UpdateBillNo()

            ' The customer's running billed amount is updated inside the same transaction as the
            ' bill.
            wp_AddCusBilledAmount()

            OAccessTrans.CommitTransaction()

            ' The number is shown only after the commit succeeds.
            MsgBox("Bill No.  " & wl_BillNumber, MsgBoxStyle.Information, "LB - New Bill No")

        Catch ex As Exception
            OAccessTrans.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Resets fields, tables, error icons and the DC combo for a new entry, but it leaves wl_BihID
    ''' untouched; wp_Retrieve depends on this because it calls wp_Clear and then queries by
    ''' wl_BihID.
    ''' </summary>
    Private Sub wp_Clear() Implements ITransaction.wp_Clear
        Try

            wl_CusID = Nothing
            wl_DchID = Nothing

            odt_BillDetails.Clear()

            odt_Others.Clear()

            odt_Tax.Clear()

            odt_TermsConditions.Clear()

            Me.dtpLBBillDate.Value = Today()
            Me.txtBillSeries.Clear()

            Me.txtBillingName.Clear()

            Me.txtBillingAddress.Clear()

            Me.txtGrossTotal.Text = "0"
            Me.txtTaxAmount.Text = "0"
            Me.txtBilledAmount.Text = "0"

            Me.txtLBBillNo.Text = "<<NEW>>"

            Me.epLBBill.SetError(Me.cboDCNumber, "")
            Me.epLBBill.SetError(Me.txtBillSeries, "")
            Me.epLBBill.SetError(Me.txtBillingName, "")
            Me.epLBBill.SetError(Me.txtBillingAddress, "")
            Me.epLBBill.SetError(Me.grdLBDetails, "")

            ' SelectedIndex is reset only when the combo has items, and the text is cleared
            ' separately.
            If Me.cboDCNumber.Items.Count > 0 Then
                Me.cboDCNumber.SelectedIndex = -1
            End If
            Me.cboDCNumber.Text = ""

            Me.lblCancelRemarks.Visible = False
            Me.lblCancelTitle.Visible = False

            ' Re-enables the DC combo that wp_Retrieve disables for bills with a DC.
            Me.cboDCNumber.Enabled = True

            utcLB.Tabs("Stock").Selected = True

            Me.btnTermsAndCondition.Text = "Terms and Conditions"
            Me.lblDisplay.Text = ""
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Refuses to act without a loaded bill or when wf_CheckCancelBill returns non-zero. Otherwise
    ''' it reverses the customer total, frees the DC lines and deletes the header and its child rows
    ''' in one transaction.
    ''' </summary>
    Private Sub wp_Delete() Implements ITransaction.wp_Delete
        'Declaration
        Dim ld_CusOldBilledAmount As Double
        Dim ll_dcdID As Long
        Dim ls_Query As String

        Try

            If wl_BihID = Nothing Then
                MsgBox("Please select a Bill. ", MsgBoxStyle.Exclamation, "Please select a Bill")
            Else
                If MessageBox.Show("Are you sure you want to Delete this Bill ?", "About to Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    If wf_CheckCancelBill() <> 0 Then
                        MsgBox("Payment has already done for the selected Bill." & vbNewLine & "Hence, selected Bill cannot be Deleted. ", MsgBoxStyle.Critical, "Bill cannot be deleted.")
                    Else
                        OAccessTrans.BeginTransaction()

                        ls_Query = "SELECT cusBilledAmount FROM Customer WHERE cusID = " & wl_CusID
                        ' The customer's stored billed amount is read inside the transaction, so
                        ' the read and the later write are committed together.
                        ld_CusOldBilledAmount = CType(OAccessTrans.GetSingleValue(ls_Query), Double)

                        If lblCancelRemarks.Visible = False Then
                            ' The bill is subtracted only when it is not cancelled, e.g. 1500.00 -
                            ' 250.50 = 1249.50, rounded to two decimals. For a cancelled bill the
                            ' same value is written back unchanged.
                            ld_CusOldBilledAmount = Math.Round(ld_CusOldBilledAmount - Trim(Me.txtBilledAmount.Text), 2)
                        End If

                        ls_Query = "UPDATE Customer SET cusBilledAmount = " & ld_CusOldBilledAmount & " WHERE cusID = " & wl_CusID
                        OAccessTrans.UpdateStatement(ls_Query)

                        ' Only a bill that is not cancelled releases its DC lines: grid rows
                        ' marked YN = "Y" get bidID set back to 0 so they can be billed again.
                        If lblCancelRemarks.Visible = False Then
                            'Delete Temp Stock
                            For li_temp As Integer = 0 To Me.grdLBDetails.Rows.Count - 1
                                If Me.grdLBDetails.Rows(li_temp).Cells("YN").Value = "Y" Then
                                    ll_dcdID = Me.grdLBDetails.Rows(li_temp).Cells("dcdID").Value
                                    ls_Query = "UPDATE dcDetail SET bidID = 0 WHERE dcdID = " & ll_dcdID
                                    OAccessTrans.UpdateStatement(ls_Query)
                                End If
                            Next
                        End If

                        'Delete Bill Header
                        ls_Query = "DELETE FROM BillHeader WHERE bihId = " & wl_BihID
                        OAccessTrans.DeleteStatement(ls_Query)

                        ls_Query = "DELETE FROM BillDetails WHERE bihID = " & wl_BihID
                        OAccessTrans.DeleteStatement(ls_Query)

                        ls_Query = "DELETE FROM BillTax WHERE bihID = " & wl_BihID
                        OAccessTrans.DeleteStatement(ls_Query)

                        ls_Query = "DELETE FROM BillTerms WHERE bihID = " & wl_BihID
                        OAccessTrans.DeleteStatement(ls_Query)

                        ls_Query = "DELETE FROM BillDetailsOthers WHERE bihID = " & wl_BihID
                        OAccessTrans.DeleteStatement(ls_Query)

                        ' Grid refresh, reset and trial count run only after a successful commit;
                        ' a rollback skips them.
                        OAccessTrans.CommitTransaction()


                        wp_FillGridLBBillHeader()

                        wp_New()

                        wp_TrialCount()

                        cboDCNumber.Focus()

                    End If

                End If
            End If

        Catch ex As Exception
            OAccessTrans.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ls_Query = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Rewrites the header's date, name, address, series and amounts in place. Bill number, DC and
    ''' customer are left as they were. It then replaces the child data in one transaction.
    ''' </summary>
    Private Sub wp_Edit() Implements ITransaction.wp_Edit
        'Declaration
        Dim ls_UpdateCommand As String
        Dim ls_BillDate As String
        Dim ls_DeliveryName As String
        Dim ls_Address As String
        Dim ls_BillSeries As String

        Try

            OAccessTrans.BeginTransaction()
            ' Same date format and quote doubling as wp_Add, so both paths store text identically.
            ls_BillDate = "'" & Format(Me.dtpLBBillDate.Value.Date, "yyyy/MM/dd") & "'"

            If Trim(Me.txtBillingName.Text) = "" Then
                ls_DeliveryName = ""
            Else
                ls_DeliveryName = Trim((Me.txtBillingName.Text).Replace("'", "''"))
            End If

            If Trim(Me.txtBillingAddress.Text) = "" Then
                ls_Address = ""
            Else
                ls_Address = Trim((Me.txtBillingAddress.Text).Replace("'", "''"))
            End If

            If Trim(Me.txtBillSeries.Text) = "" Then
                ls_BillSeries = ""
            Else
                ls_BillSeries = Trim((Me.txtBillSeries.Text).Replace("'", "''"))
            End If

            If Trim(Me.txtGrossTotal.Text) = "" Then
                wd_GrossAmount = Nothing
            Else
                wd_GrossAmount = Trim(Me.txtGrossTotal.Text)
            End If

            If Trim(Me.txtTaxAmount.Text) = "" Then
                wd_TaxAmount = Nothing
            Else
                wd_TaxAmount = Trim(Me.txtTaxAmount.Text)
            End If

            If Trim(Me.txtBilledAmount.Text) = "" Then
                wd_BilledAmount = Nothing
            Else
                wd_BilledAmount = Trim(Me.txtBilledAmount.Text)
            End If

            ls_UpdateCommand = "UPDATE BillHeader SET bihDate = " & ls_BillDate & ", bihName = '" & ls_DeliveryName & "', bihAddress = '" & ls_Address & "', bihAmountBilled = " & wd_BilledAmount & ", bihGrossAmount = " & wd_GrossAmount & ", bihTax = " & wd_TaxAmount & ", bihBillSeries = '" & ls_BillSeries & "' WHERE bihID = " & wl_BihID
            OAccessTrans.UpdateStatement(ls_UpdateCommand)

            ' wp_AddBillDetails is shared with wp_Add, while the other child tables use their own
            ' update helpers.
            wp_AddBillDetails()

            wp_UpdateOtherDetails()

            wp_UpdateTaxDetails()

            wp_UpdateTermsDetails()

            ' Cancelled bills leave the customer total alone, matching wp_Delete, which subtracts
            ' only bills that are not cancelled.
            If lblCancelRemarks.Visible = False Then
                wp_EditCusBilledAmount()
            End If

            OAccessTrans.CommitTransaction()

        Catch ex As Exception
            OAccessTrans.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Builds the data tables before anything is filled into them. When wl_CusID is set, the header
    ''' grid is limited to that customer; otherwise every bill is listed.
    ''' </summary>
    Private Sub wp_Fill() Implements ITransaction.wp_Fill
        Try
            wp_DataTable()

            wp_CheckBillSeries()

            If wl_CusID <> 0 Then
                wp_FillGrid_CustomerID(wl_CusID)
            Else
                wp_FillGridLBBillHeader()
            End If

            wp_FillGridOthers()

            wp_FillComboPendingBills()

            wp_AddTableStyles()

            wp_SetControlEdition()

            wp_TrialCount()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Loads the bill identified by wl_BihID into the form. Every null column falls back to an
    ''' empty string, 0 or today, and the child grids are filled afterwards.
    ''' </summary>
    Private Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
        'Declaration
        Dim ls_Sql As String
        Dim ldt_BillHeader As New DataTable

        Try

            wp_Clear()

            ' The combo's data source is removed so the saved DC can be shown as plain text even
            ' if it is no longer in the pending list.
            Me.cboDCNumber.DataSource = Nothing

            ' The LEFT JOIN keeps bills without a DC; the DC column joins the DC number and
            ' delivery name with a space, and only billing type 2 is matched.
            ls_Sql = "SELECT dcHeader.dchID,BillHeader.bihNumber, BillHeader.bihDate, BillHeader.bihName, BillHeader.bihAddress, BillHeader.cusID, BillHeader.bihAmountBilled, BillHeader.bihBillSeries, BillHeader.bihGrossAmount, BillHeader.bihTax, BillHeader.bihCancelledDate, BillHeader.bihCancelledReason," & ClsFieldParser.ConvertToString("dcHeader.dchNumber") & "+' '+dcHeader.dchDeliveryName as DC FROM BillHeader LEFT JOIN dcHeader ON BillHeader.dchID = dcHeader.dchID WHERE BillHeader.bihID = " & wl_BihID & " AND BillHeader.bihBillingType_lstID = 2"
            clsDataStore.Access.FillStatement(ls_Sql, ldt_BillHeader)

            If ldt_BillHeader.Rows.Count > 0 Then

                If ldt_BillHeader.Rows(0).IsNull("bihNumber") Then
                    Me.txtLBBillNo.Text = "0"
                Else
                    Me.txtLBBillNo.Text = ldt_BillHeader.Rows(0)("bihNumber")
                End If

                If ldt_BillHeader.Rows(0).IsNull("dchID") Then
                    wl_DchID = Nothing
                Else
                    wl_DchID = ldt_BillHeader.Rows(0)("dchID")
                End If

                If ldt_BillHeader.Rows(0).IsNull("cusID") Then
                    wl_CusID = Nothing
                Else
                    wl_CusID = ldt_BillHeader.Rows(0)("cusID")
                End If

                If ldt_BillHeader.Rows(0).IsNull("bihDate") Then
                    Me.dtpLBBillDate.Value = Today
                Else
                    Me.dtpLBBillDate.Value = ldt_BillHeader.Rows(0)("bihDate")
                End If

                If ldt_BillHeader.Rows(0).IsNull("DC") Then
                    Me.cboDCNumber.Text = ""
                Else
                    Me.cboDCNumber.Text = ldt_BillHeader.Rows(0)("DC")
                    ' A bill that already has a DC gets a locked combo, which also makes
                    ' wf_Isvalid skip the DC check.
                    Me.cboDCNumber.Enabled = False
                End If

                If ldt_BillHeader.Rows(0).IsNull("bihName") Then
                    Me.txtBillingName.Text = ""
                Else
                    Me.txtBillingName.Text = ldt_BillHeader.Rows(0)("bihName")
                    ' lblDisplay gets the name only when one is stored; wp_Clear has already
                    ' blanked it otherwise.
                    Me.lblDisplay.Text = ldt_BillHeader.Rows(0)("bihName")
                End If

                If ldt_BillHeader.Rows(0).IsNull("bihAddress") Then
                    Me.txtBillingAddress.Text = ""
                Else
                    Me.txtBillingAddress.Text = ldt_BillHeader.Rows(0)("bihAddress")
                End If

                If ldt_BillHeader.Rows(0).IsNull("bihAmountBilled") Then
                    Me.txtBilledAmount.Text = "0"
                Else
                    Me.txtBilledAmount.Text = ldt_BillHeader.Rows(0)("bihAmountBilled")
                End If

                If ldt_BillHeader.Rows(0).IsNull("bihGrossAmount") Then
                    Me.txtGrossTotal.Text = "0"
                Else
                    Me.txtGrossTotal.Text = ldt_BillHeader.Rows(0)("bihGrossAmount")
                End If

                If ldt_BillHeader.Rows(0).IsNull("bihTax") Then
                    Me.txtTaxAmount.Text = 0
                Else
                    Me.txtTaxAmount.Text = ldt_BillHeader.Rows(0)("bihTax")
                End If

                If ldt_BillHeader.Rows(0).IsNull("bihBillSeries") Then
                    Me.txtBillSeries.Text = ""
                Else
                    Me.txtBillSeries.Text = ldt_BillHeader.Rows(0)("bihBillSeries")
                End If

                ' A cancelled date turns on the cancel labels; their visibility is what Delete,
                ' Edit and the detail fill below treat as the cancelled flag.
                If ldt_BillHeader.Rows(0).IsNull("bihCancelledDate") Then
                    Me.lblCancelRemarks.Visible = False
                    Me.lblCancelTitle.Visible = False
                Else
                    Me.lblCancelRemarks.Visible = True
                    Me.lblCancelTitle.Visible = True
                    Me.lblCancelRemarks.Text = "Cancelled Date: " & ldt_BillHeader.Rows(0)("bihCancelledDate") & vbNewLine & "Cancelled Reason: " & vbNewLine & ldt_BillHeader.Rows(0)("bihCancelledReason")
                End If

            End If

            ' Runs after the header fields are read, so wl_CusID is already loaded from this bill.
            wp_RetCusBillAmount()

            ' Cancelled bills fill the detail grid with argument 3, others with 2.
            If Me.lblCancelRemarks.Visible = True Then
                wp_FillGridLBBillDetails(3)
            Else
                wp_FillGridLBBillDetails(2)
            End If

            'Other Details
            wp_FillGridOthers()

            'Tax Details
            wp_FillGridTaxDetails()

            'Terms and Conditions Details
            wp_FillGridTACDetails()

            utcLB.Tabs("Stock").Selected = True


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub


#End Region

#Region "Methods :- Form Control"
    ''' <summary>
    ''' When bg_Laptop is set, three toolbar items and both cancel controls are disabled instead of
    ''' running the rights check. Licence types other than 0 and 4 cap the bill date at the licence
    ''' expiry.
    ''' </summary>
    Private Sub frmLocalBilling_Bill_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try

            Me.Icon = My.Resources.GalbetiaLogo

            If ModLogin.bg_Laptop = False Then
                wp_CheckRightsOnLoad()
            ElseIf ModLogin.bg_Laptop = True Then
                Me.tsLBBill.Items.Item(2).Enabled = False
                Me.tsLBBill.Items.Item(6).Enabled = False
                Me.tsLBBill.Items.Item(8).Enabled = False
                Me.btnCancelLBBill.Enabled = False
                Me.tsbcancelbill.Enabled = False
            End If

            If (ModLogin.lg_LicenseType <> 4) And ModLogin.lg_LicenseType <> 0 Then
                Me.dtpLBBillDate.MaxDate = BasCommon.og_License.ExpiryDate
            End If

            wp_Fill()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Clears the header grid selection so no old bill appears chosen on the fresh form.
    ''' </summary>
    Private Sub tsbNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbNew.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_New()
            Me.grdLBBillHeader.ClearSelection()
            Me.cboDCNumber.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub


    ''' <summary>
    ''' Under licence type 0, saving is blocked once the number of type-2 bills reaches
    ''' ModLogin.log_DataLock, and the user is offered a mail link through wp_ProcessInfo. Otherwise
    ''' a valid form is added when wl_BihID is 0 and edited when it is not. The grid, form and trial
    ''' count are then refreshed.
    ''' </summary>
    Private Sub tsbSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbSave.Click
        Me.Cursor = Cursors.WaitCursor
        Try

            If ModLogin.lg_LicenseType = 0 Then
                Dim ll_TotalEntries As Long
                Dim ll_Msgbox As Long
                Dim ll_SqlCount As String
                Dim ls_Subject As String
                ll_SqlCount = "SELECT COUNT(1) FROM BillHeader WHERE bihBillingType_lstID = 2"
                ll_TotalEntries = clsDataStore.Access.GetSingleValue(ll_SqlCount)
                If ll_TotalEntries >= ModLogin.log_DataLock Then
                    ll_Msgbox = MsgBox("You have reached the maximum limit of 10 trial entries." & vbNewLine & _
                                       "If you wish to purchase kindly mail us at sales@vendor.example" & vbNewLine & vbNewLine & _
                                       "Do you wish to mail now ?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "ORGANiZER")
                    If ll_Msgbox = vbYes Then
                        ls_Subject = "mailto:sales@vendor.example contact@vendor.example?subject=Intersted to buy Organizer " & BasCommon.Product_Edition & " Edition"
                        Me.Cursor = Cursors.WaitCursor
                        wp_ProcessInfo(ls_Subject)
                        Me.Cursor = Cursors.Arrow
                    End If
                    Exit Sub
                End If
            End If

            If wf_Isvalid() = True Then

                If wl_BihID = 0 Then
                    wp_Add()
                Else
                    wp_Edit()
                End If

                wp_FillGridLBBillHeader()

                wp_New()

                wp_TrialCount()

                Me.cboDCNumber.Focus()

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' The report call is wrapped in a wait cursor, and any error is shown in a message box.
    ''' </summary>
    Private Sub tsbPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbPrint.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_GetReport()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

End Class
End Namespace
