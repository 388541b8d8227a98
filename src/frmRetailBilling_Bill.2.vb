' Runs a retail bill form: it validates, inserts, edits, deletes and reloads a bill header
' together with its detail, other-charge, tax and terms rows, and handles the form's load, new,
' save and print actions. Save calls wf_Isvalid, then wp_Add when wl_BihID is 0 or wp_Edit
' otherwise, and then reloads the header grid and resets the form through wp_New. Add, Edit and
' Delete each run their statements inside one OAccessTrans transaction and roll it back on any
' exception. The form fields wl_BihID, wl_CusID, wl_DchID and the wd_ amount fields carry state
' from retrieval through editing to saving. The visibility of the cancelled-bill labels, set by
' wp_Retrieve, marks a bill as cancelled for Edit and Delete.
Option Explicit On

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Windows
Imports Infragistics.Win.UltraWinGrid
Imports System.Data.OleDb
Imports Infragistics.Win
Imports JRO
Imports System.Runtime.InteropServices

Namespace Organizer
Partial Public Class frmRetailBilling_Bill
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region " --  Member Declaration -- "

#End Region

#Region "ITransaction Implements"

    ''' <summary>
    ''' Checks every rule instead of stopping at the first failure, so each bad control gets its own
    ''' error icon, and focus ends on the last failing control. It returns False when any check
    ''' fails and True only when all of them pass.
    ''' </summary>
    Private Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid

        Try

            wf_Isvalid = True

            ' The DC is required only while the combo is enabled; wp_Retrieve disables it for a
            ' bill that already has a DC, so editing such a bill skips this check.
            If cboDCNumber.Enabled = True And cboDCNumber.SelectedValue = Nothing Then
                wf_Isvalid = False
                epRBBill.SetError(cboDCNumber, "Please select a DC")
                cboDCNumber.Focus()
            Else
                epRBBill.SetError(cboDCNumber, "")
            End If

            ' The series is required only while its textbox is visible; that visibility is decided
            ' outside this method.
            If txtBillSeries.Visible = True And Trim(txtBillSeries.Text) = "" Then
                wf_Isvalid = False
                epRBBill.SetError(txtBillSeries, "Please enter the Bill Series")
                txtBillSeries.Focus()
            Else
                epRBBill.SetError(txtBillSeries, "")
            End If

            If Trim(txtBillingName.Text) = "" Then
                wf_Isvalid = False
                epRBBill.SetError(txtBillingName, "Please enter a Billing Name")
                txtBillingName.Focus()
            Else
                epRBBill.SetError(txtBillingName, "")
            End If

            If Trim(txtBillingAddress.Text) = "" Then
                wf_Isvalid = False
                epRBBill.SetError(txtBillingAddress, "Please enter a Billing Address")
                txtBillingAddress.Focus()
            Else
                epRBBill.SetError(txtBillingAddress, "")
            End If

            ' A product rate that is not finalised flags the grid and switches to the first tab so
            ' the user can see the rows to fix.
            If wf_CheckProRate() = False Then
                wf_Isvalid = False
                epRBBill.SetError(grdRBDetails, "Please finalize the Product Rate")
                utcRB.Tabs(0).Selected = True
            Else
                epRBBill.SetError(grdRBDetails, "")
            End If

            ' Leaving here keeps the False result; the True assignment below is reached only when
            ' no check failed.
            If wf_Isvalid = False Then
                Exit Function
            End If

            wf_Isvalid = True

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")

        End Try

    End Function

    ''' <summary>
    ''' The header insert must come before the child writers and the number update, and all of them
    ''' share one transaction. A failure at any step undoes the header as well.
    ''' </summary>
    Private Sub wp_Add() Implements ITransaction.wp_Add

        Try

            Dim ls_SQLString As String

            OAccessTrans.BeginTransaction()

            ' The insert and the closing message both read wl_BillNumber, so the number lookup has
            ' to run first and inside the same transaction.
            wp_GetBillNo()

            ' The date is written as a quoted yyyy/MM/dd literal that goes straight into the SQL
            ' text.
            Dim ls_date As String = "'" & Format(dtpRBBillDate.Value.Date, "yyyy/MM/dd") & "'"
            Dim ls_billingname As String
            Dim ls_billigaddress As String
            Dim ls_billseries As String

            ' Apostrophes are doubled so the text stays inside its single-quoted SQL literal, for
            ' example Joe's becomes Joe''s; a blank field gives an empty literal.
            If Trim(txtBillingName.Text) = "" Then
                ls_billingname = ""
            Else
                ls_billingname = Trim(txtBillingName.Text.Replace("'", "''"))
            End If

            If Trim(txtBillingAddress.Text) = "" Then
                ls_billigaddress = ""
            Else
                ls_billigaddress = Trim(txtBillingAddress.Text.Replace("'", "''"))
            End If

            If Trim(txtBillSeries.Text) = "" Then
                ls_billseries = ""
            Else
                ls_billseries = Trim(txtBillSeries.Text.Replace("'", "''"))
            End If

            ' A blank amount becomes 0; any other text is converted implicitly to a number, so
            ' non-numeric text throws and the catch rolls back.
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

            ' A new header is stored with billing type 7, which is the same filter wp_Retrieve and
            ' the trial count query use. Amount paid and tax percent start at 0.
            ls_SQLString = "INSERT INTO BillHeader(bihNumber,bihDate,dchID,bihName,bihAddress,depID,bihBillingType_lstID," & _
                        "bihAmountBilled,bihAmountPaid,bihGrossAmount,bihTax,bihTaxPercent,cusID,YearID,bihBillSeries) VALUES(" & _
                        wl_BillNumber & "," & ls_date & "," & wl_DchID & ",'" & ls_billingname & "','" & _
                        ls_billigaddress & "'," & ObjectForm.comm_lw_depID & ",7," & wd_BilledAmount & _
                        ",0," & wd_GrossAmount & "," & wd_TaxAmount & ",0," & _
                        wl_CusID & "," & ObjectForm.comm_lw_YearID & ", '" & ls_billseries & "')"
            ' The id returned by the insert becomes wl_BihID, so it is available to the steps that
            ' follow.
            wl_BihID = OAccessTrans.InsertStatement(ls_SQLString)

            wp_AddBillDetails()

            wp_AddOtherDetails()

            wp_AddTax()

            wp_AddTermsAndConditions()

            ' The stored bill number is updated only after the header row exists, still inside the
            ' open transaction.
            wp_UpdateBillNo()

            wp_AddCusBilledAmount()

            ' The commit happens only when every step has succeeded, and only then is the new
            ' number shown to the user.
            OAccessTrans.CommitTransaction()

            MsgBox("Bill No.  " & wl_BillNumber, MsgBoxStyle.Information, "RB - New Bill No")

        Catch ex As Exception

            ' Any exception in the sequence discards the header and all child writes together.
            OAccessTrans.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")

        End Try


    End Sub

    ''' <summary>
    ''' wl_BihID is not reset here, which lets wp_Retrieve call this method first and still query by
    ''' the selected bill id.
    ''' </summary>
    Private Sub wp_Clear() Implements ITransaction.wp_Clear

        Try

            wl_CusID = 0
            wl_DchID = 0

            ' Empties the rows of the four working tables and keeps their columns for the next
            ' bill.
            odt_BillDetails.Clear()
            odt_Others.Clear()
            odt_Tax.Clear()
            odt_TermsConditions.Clear()

            dtpRBBillDate.Value = Today
            txtBillSeries.Clear()
            txtBillingName.Clear()
            txtBillingAddress.Clear()
            txtGrossTotal.Text = "0"
            txtTaxAmount.Text = "0"
            txtBilledAmount.Text = "0"

            ' The placeholder stays until a number is assigned during save.
            txtRBBillNo.Text = "<<NEW>>"
            epRBBill.SetError(cboDCNumber, "")
            epRBBill.SetError(txtBillSeries, "")
            epRBBill.SetError(txtBillingName, "")
            epRBBill.SetError(txtBillingAddress, "")
            epRBBill.SetError(grdRBDetails, "")

            ' The selection is cleared only when the combo has items; the text is cleared in every
            ' case.
            If cboDCNumber.Items.Count > 0 Then
                cboDCNumber.SelectedIndex = -1
            End If
            cboDCNumber.Text = ""
            ' Hiding these labels also resets the cancelled state that Edit and Delete read.
            lblCancelRemarks.Visible = False
            lblCancelTitle.Visible = False
            ' Re-enables the DC combo, because wp_Retrieve disables it for bills linked to a DC.
            cboDCNumber.Enabled = True
            utcRB.Tabs("Stock").Selected = True
            btnTermsAndCondition.Text = "Terms and Conditions"

            lblDisplay.Text = ""

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    ''' <summary>
    ''' After the guards and the confirmation, this lowers the customer's billed total, releases the
    ''' linked DC lines and removes the header and its four child tables in one transaction.
    ''' </summary>
    Private Sub wp_Delete() Implements ITransaction.wp_Delete



        Try

            If wl_BihID = 0 Then
                MsgBox("Please select a Bill. ", MsgBoxStyle.Exclamation, "Please select a Bill")
                Exit Sub
            End If

            If MessageBox.Show("Are you sure you want to Delete this Bill ?", _
                        "About to Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                ' A non-zero result blocks the delete, and the message treats it as a payment
                ' already made against the bill.
                If wf_CheckCancelBill() <> 0 Then
                    MsgBox("Payment has already done for the selected Bill." & vbNewLine & _
                            "Hence, selected Bill cannot be Deleted. ", MsgBoxStyle.Critical, "Bill cannot be deleted.")
                Else

                    Dim ls_SQLString As String
                    Dim ln_BillAmount As Double
                    Dim ll_DcdID As Long
                    Dim i As Integer

                    OAccessTrans.BeginTransaction()

                    ls_SQLString = "SELECT cusBilledAmount FROM Customer WHERE cusID = " & wl_CusID
                    ln_BillAmount = OAccessTrans.GetSingleValue(ls_SQLString)

                    ' A cancelled bill skips the subtraction. Otherwise, for example, 1500 - 250.5
                    ' gives 1249.5, rounded to 2 places; the textbox text is converted implicitly.
                    If lblCancelRemarks.Visible = False Then
                        ln_BillAmount = Math.Round(ln_BillAmount - Trim(txtBilledAmount.Text), 2)
                    End If

                    ' The customer total is written back even when it is unchanged for a cancelled
                    ' bill.
                    ls_SQLString = "UPDATE Customer SET cusBilledAmount = " & ln_BillAmount & " WHERE cusID = " & wl_CusID
                    OAccessTrans.UpdateStatement(ls_SQLString)

                    'Program to reset the Bill ID in DcDetails
                    '----------------------------------------------------
                    If lblCancelRemarks.Visible = False Then

                        For i = 0 To grdRBDetails.Rows.Count - 1

                            ' Only grid rows marked Y have their DC detail unlinked, by setting
                            ' bidID back to 0 so the line can be billed again.
                            If grdRBDetails.Rows(i).Cells("YN").Value = "Y" Then

                                ll_DcdID = grdRBDetails.Rows(i).Cells("dcdID").Value
                                ls_SQLString = "UPDATE dcDetail SET bidID = 0 WHERE dcdID = " & ll_DcdID
                                OAccessTrans.UpdateStatement(ls_SQLString)
                            End If
                        Next

                    End If

                    ' The header and child deletes all run in the open transaction, so their order
                    ' does not leave partial data if one fails.
                    ls_SQLString = "DELETE FROM BillHeader WHERE bihId = " & wl_BihID
                    OAccessTrans.DeleteStatement(ls_SQLString)

                    ls_SQLString = "DELETE FROM BillDetails WHERE bihID = " & wl_BihID
                    OAccessTrans.DeleteStatement(ls_SQLString)

                    ls_SQLString = "DELETE FROM BillTax WHERE bihID = " & wl_BihID
                    OAccessTrans.DeleteStatement(ls_SQLString)

                    ls_SQLString = "DELETE FROM BillTerms WHERE bihID = " & wl_BihID
                    OAccessTrans.DeleteStatement(ls_SQLString)

                    ls_SQLString = "DELETE FROM BillDetailsOthers WHERE bihID = " & wl_BihID
                    OAccessTrans.DeleteStatement(ls_SQLString)

                    OAccessTrans.CommitTransaction()

                    ' Runs only after a successful commit: it refreshes the list, resets the form
                    ' and updates the trial count.
                    wp_FillGridLBBillHeader()
                    wp_New()
                    wp_TrialCount()
                    cboDCNumber.Focus()
                End If
            End If

        Catch ex As Exception
            OAccessTrans.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try


    End Sub

    ''' <summary>
    ''' Rewrites the header fields that can be edited, then rewrites the detail, other, tax and
    ''' terms rows in the same transaction. Detail rows are written through the same routine that
    ''' wp_Add uses.
    ''' </summary>
    Private Sub wp_Edit() Implements ITransaction.wp_Edit

        Try

            Dim ls_SQLString As String
            OAccessTrans.BeginTransaction()

            ' Date, text and amount preparation match wp_Add: a quoted date literal, doubled
            ' apostrophes and blank amounts taken as 0.
            Dim ls_date As String = "'" & Format(dtpRBBillDate.Value.Date, "yyyy/MM/dd") & "'"
            Dim ls_billingname As String
            Dim ls_billigaddress As String
            Dim ls_billseries As String

            If Trim(txtBillingName.Text) = "" Then
                ls_billingname = ""
            Else
                ls_billingname = Trim(txtBillingName.Text.Replace("'", "''"))
            End If

            If Trim(txtBillingAddress.Text) = "" Then
                ls_billigaddress = ""
            Else
                ls_billigaddress = Trim(txtBillingAddress.Text.Replace("'", "''"))
            End If

            If Trim(txtBillSeries.Text) = "" Then
                ls_billseries = ""
            Else
                ls_billseries = Trim(txtBillSeries.Text.Replace("'", "''"))
            End If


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

            ' The bill number, DC, customer and billing type are not changed by this update.
            ls_SQLString = "UPDATE BillHeader SET bihDate = " & ls_date & ", bihName = '" & ls_billingname & _
                                "', bihAddress = '" & ls_billigaddress & "', bihAmountBilled = " & wd_BilledAmount & _
                                ", bihGrossAmount = " & wd_GrossAmount & ", bihTax = " & wd_TaxAmount & _
                                ", bihBillSeries = '" & ls_billseries & "' WHERE bihID = " & wl_BihID
            OAccessTrans.UpdateStatement(ls_SQLString)

            wp_AddBillDetails()

            wp_UpdateOtherDetails()

            wp_UpdateTaxDetails()

            wp_UpdateTermsDetails()

            ' The customer's billed total is adjusted only for bills that are not cancelled.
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
    ''' The working tables are built first so the grid fills below have tables to load into.
    ''' </summary>
    Private Sub wp_Fill() Implements ITransaction.wp_Fill

        Try

            wp_DataTable()

            wp_CheckBillSeries()

            ' With a customer preset, the header grid shows only that customer's bills; otherwise
            ' it shows the general list.
            If wl_CusID <> 0 Then
                wp_FillGridBill_CustomerID(wl_CusID)
            Else
                wp_FillGridLBBillHeader()
            End If

            wp_FillGridOthers()
            wp_FillComboPendingBills()
            wp_AddTableStyles()
            wp_TrialCount()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    ''' <summary>
    ''' Clears the form and then loads the bill identified by wl_BihID, restricted to billing type
    ''' 7. Null columns fall back to blanks, 0 or today, and the grids are filled afterwards.
    ''' </summary>
    Private Sub wp_Retrieve() Implements ITransaction.wp_Retrieve

        Try

            Dim ls_SQLString As String
            Dim ldt_RBBillHeader As New DataTable

            wp_Clear()
            cboDCNumber.DataSource = Nothing

            ' The LEFT JOIN keeps bills that have no DC, so their DC column comes back null. The
            ' DC text is the converted DC number, a space and the delivery name.
            ls_SQLString = "SELECT dcHeader.dchID,BillHeader.bihNumber, BillHeader.bihDate, BillHeader.bihName, BillHeader.bihAddress, " & _
                           "BillHeader.cusID, BillHeader.bihAmountBilled, BillHeader.bihBillSeries, BillHeader.bihGrossAmount, BillHeader.bihTax, BillHeader.bihCancelledDate, BillHeader.bihCancelledReason," & _
                           ClsFieldParser.ConvertToString("dcHeader.dchNumber") & "+' '+dcHeader.dchDeliveryName as DC " & _
                           "FROM BillHeader LEFT JOIN dcHeader ON BillHeader.dchID = dcHeader.dchID " & _
                           "WHERE BillHeader.bihID = " & wl_BihID & " AND BillHeader.bihBillingType_lstID = 7"
            clsDataStore.Access.FillStatement(ls_SQLString, ldt_RBBillHeader)

            ' When no row matches, the fields keep the values wp_Clear set, but the grids below
            ' are still filled.
            If ldt_RBBillHeader.Rows.Count > 0 Then

                If ldt_RBBillHeader.Rows(0).IsNull("bihNumber") Then
                    txtRBBillNo.Text = "0"
                Else
                    txtRBBillNo.Text = ldt_RBBillHeader.Rows(0).Item("bihNumber")
                End If

                If ldt_RBBillHeader.Rows(0).IsNull("dchID") Then
                    wl_DchID = 0
                Else
                    wl_DchID = ldt_RBBillHeader.Rows(0).Item("dchID")
                End If

                If ldt_RBBillHeader.Rows(0).IsNull("cusID") Then
                    wl_CusID = 0
                Else
                    wl_CusID = ldt_RBBillHeader.Rows(0).Item("cusID")
                End If

                If ldt_RBBillHeader.Rows(0).IsNull("bihDate") Then
                    dtpRBBillDate.Value = Today
                Else
                    dtpRBBillDate.Value = ldt_RBBillHeader.Rows(0).Item("bihDate")
                End If

                ' A bill with a DC locks the combo, which makes wf_Isvalid skip the DC check while
                ' it is edited.
                If ldt_RBBillHeader.Rows(0).IsNull("DC") Then
                    cboDCNumber.Text = ""
                Else
                    cboDCNumber.Text = ldt_RBBillHeader.Rows(0).Item("DC")
                    cboDCNumber.Enabled = False
                End If

                If ldt_RBBillHeader.Rows(0).IsNull("bihName") Then
                    txtBillingName.Text = ""
                Else
                    txtBillingName.Text = ldt_RBBillHeader.Rows(0).Item("bihName")
                    ' The display label is set only when the bill has a name; otherwise it keeps
                    ' the blank set by wp_Clear.
                    lblDisplay.Text = ldt_RBBillHeader.Rows(0).Item("bihName")
                End If

                If ldt_RBBillHeader.Rows(0).IsNull("bihAddress") Then
                    txtBillingAddress.Text = ""
                Else
                    txtBillingAddress.Text = ldt_RBBillHeader.Rows(0).Item("bihAddress")
                End If

                If ldt_RBBillHeader.Rows(0).IsNull("bihAmountBilled") Then
                    txtBilledAmount.Text = 0
                Else
                    txtBilledAmount.Text = ldt_RBBillHeader.Rows(0).Item("bihAmountBilled")
                End If

                If ldt_RBBillHeader.Rows(0).IsNull("bihGrossAmount") Then
                    txtGrossTotal.Text = 0
                Else
                    txtGrossTotal.Text = ldt_RBBillHeader.Rows(0).Item("bihGrossAmount")
                End If

                If ldt_RBBillHeader.Rows(0).IsNull("bihTax") Then
                    txtTaxAmount.Text = 0
                Else
                    txtTaxAmount.Text = ldt_RBBillHeader.Rows(0).Item("bihTax")
                End If

                If ldt_RBBillHeader.Rows(0).IsNull("bihBillSeries") Then
                    txtBillSeries.Text = ""
                Else
                    txtBillSeries.Text = ldt_RBBillHeader.Rows(0).Item("bihBillSeries")
                End If

                ' A non-null cancelled date shows the labels. From then on that visibility is the
                ' cancelled flag used by the detail fill, Edit and Delete.
                If ldt_RBBillHeader.Rows(0).IsNull("bihCancelledDate") Then
                    lblCancelRemarks.Visible = False
                    lblCancelTitle.Visible = False
                Else
                    lblCancelRemarks.Visible = True
                    lblCancelTitle.Visible = True
                    lblCancelRemarks.Text = ("Cancelled Date: " & ldt_RBBillHeader.Rows(0).Item("bihCancelledDate")) & vbNewLine & _
                                                "Cancelled Reason: " & vbNewLine & ldt_RBBillHeader.Rows(0).Item("bihCancelledReason")
                End If

            End If

            'Check the whether the customer billed amount has been increased or decreased.
            wp_RetCusBillAmount()

            'Fill the product grid with product details.
            If lblCancelRemarks.Visible = True Then
                ' Cancelled bills load the detail grid with argument 3; all others load it with 2.
                wp_FillGridLBBillDetails(3)
            Else
                wp_FillGridLBBillDetails(2)
            End If

            'Fill the Others grid with existing grid details
            wp_FillGridOthers()

            wp_FillGridTaxDetails()

            wp_FillGridTACDetails()

            utcRB.Tabs("Stock").Selected = True

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

#End Region

#Region "Form - Event"

    'Form Load
    Private Sub frmRetailBilling_Bill_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Sets the form icon and either applies user rights or, in laptop mode, disables fixed
        ' toolbar items and the cancel controls. It also limits the bill date and then fills the
        ' form.
        Try

            Me.Icon = My.Resources.GalbetiaLogo

            If ModLogin.bg_Laptop = False Then
                wp_CheckRightsOnLoad()
            Else
                If ModLogin.bg_Laptop = True Then

                    tsRBBill.Items(2).Enabled = False
                    tsRBBill.Items(6).Enabled = False
                    tsRBBill.Items(8).Enabled = False

                    btnCancelRBBill.Enabled = False
                    tsbrbcancelbill.Enabled = False

                End If
            End If

            ' For license types other than 4 and 0, the bill date cannot be later than the license
            ' expiry.
            If ModLogin.lg_LicenseType <> 4 And ModLogin.lg_LicenseType <> 0 Then
                dtpRBBillDate.MaxDate = BasCommon.og_License.ExpiryDate
            End If

            wp_Fill()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    'New
    Private Sub tsbNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbNew.Click

        Try

            ' Resets the form, drops the header grid selection and puts focus on the DC combo
            ' ready for a new bill.
            wp_New()
            grdRBBillHeader.ClearSelection()
            cboDCNumber.Focus()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    'Save
    Private Sub tsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSave.Click

        Try

            Dim ll_Count As Long
            Dim ln_rslt As Long
            Dim ls_SQLString As String

            ' Under license type 0, the number of retail bills is compared with
            ' ModLogin.log_DataLock. Once the limit is reached, the save is refused, and a mailto
            ' string can be passed to wp_ProcessInfo if the user agrees.
            If ModLogin.lg_LicenseType = 0 Then

                ls_SQLString = "SELECT COUNT(1) FROM BillHeader WHERE bihBillingType_lstID = 7"
                ll_Count = clsDataStore.Access.GetSingleValue(ls_SQLString)

                If ll_Count >= ModLogin.log_DataLock Then

                    ln_rslt = MsgBox("You have reached the maximum limit of 10 trial entries." & vbNewLine & _
                                                 "If you wish to purchase kindly mail us at sales@vendor.example" & vbNewLine & vbNewLine & _
                                                 "Do you wish to mail now ?", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo, "ORGANiZER")

                    If ln_rslt = vbYes Then

                        Dim ls_subject As String = "mailto:sales@vendor.example contact@vendor.example?subject=Intersted to buy Organizer " & BasCommon.Product_Edition & " Edition"

                        Me.Cursor = Cursors.WaitCursor
                        wp_ProcessInfo(ls_subject)
                        Me.Cursor = Cursors.Arrow

                    End If

                    Exit Sub

                End If
            End If

            ' A zero wl_BihID means a new bill. wp_Add and wp_Edit catch their own errors, so the
            ' refresh and reset below also run after a failed save.
            If wf_Isvalid() = True Then
                If wl_BihID = 0 Then
                    wp_Add()
                Else
                    wp_Edit()
                End If

                wp_FillGridLBBillHeader()
                wp_New()
                wp_TrialCount()
                cboDCNumber.Focus()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    'Print
    Private Sub tsbPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPrint.Click

        ' The wait cursor is set outside the Try, and the reset after the Catch restores the arrow
        ' whether or not the report step fails.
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
