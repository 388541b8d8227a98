' Saves a service bill's tax lines and terms, and keeps the customer's running billed amount and
' the last bill number in step, all through OAccessTrans. The same methods load a bill by number
' into the form and its grids, and set toolbar buttons from the user's rights and the edition. The
' save helpers rethrow errors so the caller sees the failure, while the load, rights and display
' helpers show a message box and carry on. Balance edits run in a fixed order:
' wp_RetCusBilledAmount takes the stored bill amount off the customer's balance when the bill is
' loaded, and wp_EditCusBilledAmount later adds the edited amount and writes the result.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win

Namespace Organizer
Partial Public Class frmService_Bill
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    ''' <summary>
    ''' Writes each row of odt_STax to BillTaxService as a delete, insert or update, chosen by the
    ''' row's IsDeleted flag and its btsId, under the current wl_BhsID.
    ''' </summary>
    Private Sub wp_UpdateTaxDetails()
        'Purpose: Update the Tax type and its service amount

        Dim old_row As DataRow

        Try
            For Each old_row In odt_STax.Rows
                ' A deleted row whose btsId is 0 was never stored, so it is skipped with no SQL.
                If old_row("IsDeleted") = True Then
                    If old_row("btsId") > 0 Then
                        OAccessTrans.DeleteStatement("DELETE FROM BillTaxService WHERE btsId = " & old_row("btsId"))
                    End If
                ElseIf old_row("btsId") = 0 Then
                    ' A btsId of 0 marks a row added in the grid, so it is inserted under
                    ' wl_BhsID. Single quotes in the item text are doubled so the text stays
                    ' inside its SQL string literal.
                    OAccessTrans.InsertStatement("INSERT INTO BillTaxService (bhsID,taxID,btsTaxableItem,btsTaxableAmount,btsPercentage,btsAmount) " _
                    & " VALUES(" & wl_BhsID & "," & old_row("taxID") & "," & "'" & old_row("btsTaxableItem").ToString().Replace("'", "''") & "'," & "" & old_row("btsTaxableAmount") & "," & "" & old_row("btsPercentage") & "," & "" & old_row("btsAmount") & ")")
                ElseIf old_row("btsId") > 0 Then
                    ' A stored row is rewritten in full. bhsID is left as it is.
                    OAccessTrans.UpdateStatement("UPDATE BillTaxService SET " _
                     & " taxID = " & old_row("taxID") & "," _
                     & " btsTaxableItem = '" & old_row("btsTaxableItem").ToString().Replace("'", "''") & "'," _
                     & " btsTaxableAmount = " & old_row("btsTaxableAmount") & "," _
                     & " btsPercentage = " & old_row("btsPercentage") & "," _
                     & " btsAmount = " & old_row("btsAmount") & " " _
                     & " WHERE btsId = " & old_row("btsId") & "")
                End If
            Next
        Catch ex As Exception
            Throw ex
        Finally
            old_row = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Writes odt_TermsAndConditions to BillTermsService with the same rules as the tax rows.
    ''' btcsId 0 means insert, a positive btcsId means update, and IsDeleted means delete.
    ''' </summary>
    Private Sub wp_UpdateTermsDetails()
        'Purpose: Update or Insert terms and condition list when bill has been saved

        Dim old_row As DataRow
        Dim ls_Temp As String

        Try
            For Each old_row In odt_TermsAndConditions.Rows

                If old_row("IsDeleted") = True Then
                    If old_row("btcsId") > 0 Then
                        ' Rows flagged deleted that were never saved (btcsId 0) need no SQL.
                        OAccessTrans.DeleteStatement("DELETE FROM BillTermsService WHERE btcsId = " & old_row("btcsId"))
                    End If
                ElseIf old_row("btcsId") = 0 Then
                    ls_Temp = old_row("btcsDescription")
                    OAccessTrans.InsertStatement("INSERT INTO BillTermsService(bhsID,btcsDescription) VALUES(" & wl_BhsID & ",'" & ls_Temp.Replace("'", "''") & "')")
                ElseIf old_row("btcsId") > 0 Then
                    ls_Temp = old_row("btcsDescription")
                    ' Unlike the insert, the update takes bhsID from the row itself rather than
                    ' from wl_BhsID.
                    OAccessTrans.UpdateStatement("UPDATE BillTermsService SET bhsID = " & old_row("bhsID") & ", btcsDescription = '" & ls_Temp.Replace("'", "''") & "'" & " WHERE btcsId = " & old_row("btcsId") & "")
                End If
            Next

        Catch ex As Exception
            Throw ex
        Finally
            old_row = Nothing
        End Try

    End Sub
    ''' <summary>
    ''' Adds wd_BilledAmount to the customer's stored cusBilledAmount inside the transaction, then
    ''' writes it back. For example, a stored 1000.10 plus a bill of 250.25 is written as 1250.35.
    ''' </summary>
    Private Sub wp_AddCusBilledAmount()
        'Purpose: Add the customer balance when added to the billdetail

        Dim ls_SQL As String

        Try
            ls_SQL = "SELECT cusBilledAmount FROM Customer WHERE cusID = " & wl_CusID

            ' A NULL balance counts as 0. Otherwise the stored value is read.
            wd_CusBilledAmount = IIf(IsDBNull(OAccessTrans.GetSingleValue(ls_SQL)) = True, 0, OAccessTrans.GetSingleValue(ls_SQL))

            wd_CusBilledAmount = wd_CusBilledAmount + wd_BilledAmount
            ' Rounding to two places keeps repeated additions from building up floating-point
            ' tails in the saved balance.
            wd_CusBilledAmount = Math.Round(wd_CusBilledAmount, 2)

            ls_SQL = "UPDATE Customer SET cusBilledAmount = " & wd_CusBilledAmount & " WHERE cusID = " & wl_CusID

            OAccessTrans.UpdateStatement(ls_SQL)

        Catch ex As Exception
            Throw ex
        Finally
            ls_SQL = ""
        End Try
    End Sub
    ''' <summary>
    ''' Stores wl_ServiceBillNo as the last used number in the LastNo row for type 11, the current
    ''' department and the current year.
    ''' </summary>
    Private Sub wp_UpdateBillNo()
        'Purpose: Update the bill invoice number
        Dim ls_Sql As String
        Try
            ls_Sql = "UPDATE LastNo set lnoLastNumber = " & wl_ServiceBillNo & " WHERE lnoType_lstID = " & 11 & " AND depID = " & ObjectForm.comm_lw_depID & " AND YearID = " & ObjectForm.comm_lw_YearID
            OAccessTrans.UpdateStatement(ls_Sql)

        Catch ex As Exception
            Throw ex
        Finally
            ls_Sql = ""
        End Try
    End Sub
    ''' <summary>
    ''' Adds the edited bill amount to wd_CusBilledAmount and saves it. It relies on
    ''' wp_RetCusBilledAmount having already taken the old amount off when the bill was loaded. For
    ''' example, a balance of 1500 with an old bill of 200 is held as 1300; an edited amount of 250
    ''' then writes 1550.
    ''' </summary>
    Private Sub wp_EditCusBilledAmount()
        'Purpose: Update the Customer balance when bill has been changed

        Dim ls_SQL As String


        Try
            ' An empty amount box counts as 0. Other text goes through CDbl, which throws on text
            ' that is not a number.
            If txtBilledAmount.Text = "" Then
                wd_BilledAmount = 0.0
            Else
                wd_BilledAmount = Math.Round(CDbl(txtBilledAmount.Text), 2)
            End If

            wd_CusBilledAmount = wd_CusBilledAmount + wd_BilledAmount
            wd_CusBilledAmount = Math.Round(wd_CusBilledAmount, 2)

            ls_SQL = "UPDATE Customer SET cusBilledAmount = " & wd_CusBilledAmount & "  WHERE cusID = " & wl_CusID

            OAccessTrans.UpdateStatement(ls_SQL)

        Catch ex As Exception
            Throw ex
        Finally
            ls_SQL = ""
        End Try

    End Sub
    ''' <summary>
    ''' Reads the customer's balance outside the transaction and subtracts the amount now in
    ''' txtBilledAmount. The result is kept in wd_CusBilledAmount for wp_EditCusBilledAmount and is
    ''' not written here. It must run while the box still holds the stored bill amount.
    ''' </summary>
    Private Sub wp_RetCusBilledAmount()
        'Purpose: Subtract the old billamount before upgrading the balance

        Dim ls_SQL As String

        Try
            ls_SQL = "SELECT cusBilledAmount FROM Customer WHERE cusID = " & wl_CusID
            wd_CusBilledAmount = clsDataStore.Access.GetSingleValue(ls_SQL)

            If txtBilledAmount.Text = "" Then
                wd_BilledAmount = 0.0
            Else
                wd_BilledAmount = Math.Round(CDbl(txtBilledAmount.Text), 2)
            End If

            wd_CusBilledAmount = wd_CusBilledAmount - wd_BilledAmount
            wd_CusBilledAmount = Math.Round(wd_CusBilledAmount, 2)

        Catch ex As Exception
            ' Errors are only shown, so wd_CusBilledAmount may keep whatever value it held before.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ls_SQL = ""
        End Try
    End Sub
    ''' <summary>
    ''' Loads the saved tax lines for wl_BhsID into odt_STax, which wp_UpdateTaxDetails later writes
    ''' back. The LEFT JOIN keeps a line even when its tax has no Tax row, leaving taxName and
    ''' taxAddDeduct empty.
    ''' </summary>
    Private Sub wp_FillGridTaxDetails()
        'Purpose: Fill the tax details
        Dim ls_SQL As String

        Try
            ls_SQL = "SELECT BillTaxService.btsId, BillTaxService.bhsID, BillTaxService.taxID, Tax.taxName, BillTaxService.btsTaxableItem, " _
            & "BillTaxService.btsTaxableAmount, BillTaxService.btsPercentage, " _
            & "BillTaxService.btsAmount, Tax.taxAddDeduct FROM BillTaxService " _
            & "LEFT JOIN Tax ON BillTaxService.taxID = Tax.taxId WHERE bhsID = " & wl_BhsID
            clsDataStore.Access.FillStatement(ls_SQL, odt_STax)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ls_SQL = ""
        End Try

    End Sub
    ''' <summary>
    ''' Loads the saved terms for wl_BhsID into odt_TermsAndConditions and shows their count on the
    ''' button caption.
    ''' </summary>
    Private Sub wp_FillGridTerms()
        'Purpose: Fill the datagrid termsandcondition

        Dim ls_SQL As String

        Try
            ls_SQL = "SELECT * FROM BillTermsService WHERE bhsID = " & wl_BhsID
            clsDataStore.Access.FillStatement(ls_SQL, odt_TermsAndConditions)

            btnTermsAndCondition.Text = "Terms and Conditions (" & odt_TermsAndConditions.Rows.Count & ")"

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ls_SQL = ""
        End Try
    End Sub
    ''' <summary>
    ''' Looks up the bill with number wl_ServiceBillNo in the current year and department, fills the
    ''' form from it, then refreshes the three grids. wl_BhsID stays 0 when no bill matches, and the
    ''' rest of the method tests for that.
    ''' </summary>
    Private Sub wp_RetrieveFromBillNo()
        'Purpose: Retrieve the bill information from the billno

        Dim ls_SQL As String
        Dim odt_Temp As New DataTable


        Try
            wl_BhsID = 0

            ls_SQL = "SELECT BillHeaderService.bhsID, BillHeaderService.bhsNumber, BillHeaderService.bhsDate," _
            & "BillHeaderService.cusID, " _
            & "BillHeaderService.bhsBillSeries, Customer.cusName, " _
            & "BillHeaderService.bhsBillingName, BillHeaderService.bhsBillingAddress, " _
            & "BillHeaderService.bhsAmountBilled, BillHeaderService.bhsTax, " _
            & "BillHeaderService.bhsGrossAmount, BillHeaderService.bhsCancelledDate, BillHeaderService.bhsCancelledReason " _
            & " FROM BillHeaderService LEFT JOIN Customer ON BillHeaderService.cusID = Customer.cusID  WHERE yearId =" & ObjectForm.comm_lw_YearID & " AND BillHeaderService.depID = ? AND bhsNumber = " & wl_ServiceBillNo & ""

            ' The single ? placeholder in the query is bound to the department ID passed here.
            odt_Temp = clsDataStore.Access.FillStatement(ls_SQL, ObjectForm.comm_lw_depID)

            ' The form is cleared before filling, so fields the bill leaves NULL get the defaults
            ' set below and no values are left from the previous bill.
            wp_Clear()
            If odt_Temp.Rows.Count > 0 Then

                wl_BhsID = odt_Temp.Rows(0).Item("bhsID")
                If IsDBNull(odt_Temp.Rows(0).Item("cusID")) = True Then wl_CusID = 0 Else wl_CusID = odt_Temp.Rows(0).Item("cusID")
                If IsDBNull(odt_Temp.Rows(0).Item("bhsNumber")) = True Then txtSBBillNo.Text = "<<NEW>>" Else txtSBBillNo.Text = odt_Temp.Rows(0).Item("bhsNumber")
                If IsDBNull(odt_Temp.Rows(0).Item("bhsDate")) = True Then dtpSBBillDate.Value = Today Else dtpSBBillDate.Value = odt_Temp.Rows(0).Item("bhsDate")
                ' On this one-line If, the Else branch covers both statements after it, so the
                ' customer box is locked only when the bill has a customer name.
                If IsDBNull(odt_Temp.Rows(0).Item("cusName")) = True Then cboCustomer.Text = "" Else cboCustomer.Text = odt_Temp.Rows(0).Item("cusName") : cboCustomer.Enabled = False
                If IsDBNull(odt_Temp.Rows(0).Item("bhsBillingName")) = True Then txtBillingName.Text = "" Else txtBillingName.Text = odt_Temp.Rows(0).Item("bhsBillingName")
                If IsDBNull(odt_Temp.Rows(0).Item("bhsBillingAddress")) = True Then txtBillingAddress.Text = "" Else txtBillingAddress.Text = odt_Temp.Rows(0).Item("bhsBillingAddress")
                If IsDBNull(odt_Temp.Rows(0).Item("bhsAmountBilled")) = True Then txtBilledAmount.Text = "0" Else txtBilledAmount.Text = odt_Temp.Rows(0).Item("bhsAmountBilled")
                If IsDBNull(odt_Temp.Rows(0).Item("bhsTax")) = True Then txtTaxAmount.Text = "0" Else txtTaxAmount.Text = odt_Temp.Rows(0).Item("bhsTax")
                If IsDBNull(odt_Temp.Rows(0).Item("bhsGrossAmount")) = True Then txtGrossTotal.Text = "0" Else txtGrossTotal.Text = odt_Temp.Rows(0).Item("bhsGrossAmount")
                If IsDBNull(odt_Temp.Rows(0).Item("bhsBillSeries")) = True Then txtBillSeries.Text = "" Else txtBillSeries.Text = odt_Temp.Rows(0).Item("bhsBillSeries")

                If IsDBNull(odt_Temp.Rows(0).Item("bhsCancelledDate")) = True Then
                    lblCancelRemarks.Visible = False
                    lblCancelTitle.Visible = False
                Else
                    lblCancelRemarks.Visible = True
                    lblCancelTitle.Visible = True
                    ' The cancel labels are shown only for bills that have a cancellation date.
                    lblCancelRemarks.Text = "Cancelled Date: " & odt_Temp.Rows(0).Item("bhsCancelledDate") & vbNewLine & "Cancelled Reason: " & vbNewLine & odt_Temp.Rows(0).Item("bhsCancelledReason")
                End If
            End If

            If wl_BhsID = 0 Then
                MsgBox("Bill No. does not exists ! ", MsgBoxStyle.Exclamation, "Invalid Bill No.")
                wp_Clear()
                ' With wl_BhsID at 0, the grids are reloaded for bhsID 0 rather than left holding
                ' the previous bill's lines.
                wp_FillGridBillDetails()
                wp_FillGridTaxDetails()
                wp_FillGridTerms()

            Else
                wp_FillGridBillDetails()
                wp_FillGridTaxDetails()
                wp_FillGridTerms()
                ' This runs after txtBilledAmount has been filled, so the stored bill amount is
                ' the one taken off the balance.
                wp_RetCusBilledAmount()
            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ls_SQL = ""
            odt_Temp = Nothing
        End Try

    End Sub
    ''' <summary>
    ''' Counts Payment rows with payBillType 3 whose bihID equals wl_BhsID. On an error it shows a
    ''' message and returns the Long default of 0.
    ''' </summary>
    Private Function wf_CheckCancelBill() As Long
        'return no of incoming payments with the current JO no

        Dim ls_SQL As String

        Try
            ls_SQL = "SELECT count(bihID) FROM Payment WHERE bihID = " & wl_BhsID & " AND payBillType = " & 3

            Return clsDataStore.Access.GetSingleValue(ls_SQL)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ls_SQL = ""
        End Try
    End Function
    ''' <summary>
    ''' Sets toolbar items from module 34 rights, which wf_CheckModuleRights writes into the wb_
    ''' flags. A log_ProfileID of -1 skips every check and leaves the toolbar unchanged.
    ''' </summary>
    Private Sub wp_CheckRightsOnLoad()
        'check for rights when first clicked

        Try
            If Not log_ProfileID = -1 Then
                Call ModLogin.wf_CheckModuleRights(34, wb_Add, wb_Edit, wb_Print, wb_Delete, wb_Cancel)
                If wb_Add = False Then
                    Me.tsServiceBill.Items(0).Enabled = False
                    Me.tsServiceBill.Items(2).Enabled = False
                ElseIf wb_Add = True Then
                    Me.tsServiceBill.Items(0).Enabled = True
                    Me.tsServiceBill.Items(2).Enabled = True
                End If

                ' The two branches here only repeat the cases set just above, so item 2 still
                ' follows wb_Add alone.
                If wb_Edit = False And wb_Add = False Then
                    Me.tsServiceBill.Items(2).Enabled = False
                ElseIf wb_Edit = True And wb_Add = True Then
                    Me.tsServiceBill.Items(2).Enabled = True
                End If

                If wb_Add = True And wb_Print = True Then
                    Me.tsServiceBill.Items(6).Enabled = True
                    Me.tsServiceBill.Items(4).Enabled = True
                Else
                    Me.tsServiceBill.Items(6).Enabled = False
                    Me.tsServiceBill.Items(4).Enabled = False
                End If

                ' This test runs after the one above, so item 4 ends up depending only on wb_Edit
                ' and wb_Print.
                If wb_Edit = True And wb_Print = True Then
                    Me.tsServiceBill.Items(4).Enabled = True
                Else
                    Me.tsServiceBill.Items(4).Enabled = False
                End If

                If wb_Delete = False Then
                    Me.tsServiceBill.Items(8).Enabled = False
                Else
                    Me.tsServiceBill.Items(8).Enabled = True
                End If

                If wb_Cancel = True Then
                    Me.tsbsbcancelbill.Enabled = True
                ElseIf wb_Cancel = False Then
                    Me.tsbsbcancelbill.Enabled = False
                End If

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub
    ''' <summary>
    ''' Applies the wb_ flags already loaded by wp_CheckRightsOnLoad when a grid row is picked. Item
    ''' 2 follows wb_Edit.
    ''' </summary>
    Private Sub wp_CheckRightsOnGridClick()
        'check for right on grid click

        Try
            If Not log_ProfileID = -1 Then
                If wb_Edit = True Then
                    Me.tsServiceBill.Items(2).Enabled = True
                ElseIf wb_Edit = False Then
                    Me.tsServiceBill.Items(2).Enabled = False
                End If

                If wb_Add = True And wb_Print = True Then
                    Me.tsServiceBill.Items(6).Enabled = True
                    Me.tsServiceBill.Items(4).Enabled = True
                Else
                    Me.tsServiceBill.Items(6).Enabled = False
                    Me.tsServiceBill.Items(4).Enabled = False
                End If

                ' This block overrides the previous one, so items 4 and 6 end up enabled only when
                ' wb_Edit and wb_Print are both True.
                If wb_Edit = True And wb_Print = True Then
                    Me.tsServiceBill.Items(6).Enabled = True
                    Me.tsServiceBill.Items(4).Enabled = True
                Else
                    Me.tsServiceBill.Items(6).Enabled = False
                    Me.tsServiceBill.Items(4).Enabled = False
                End If

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub
    ''' <summary>
    ''' On a new bill, item 2 is enabled when the user has either edit or add rights. When both are
    ''' False, item 2 is left as it was.
    ''' </summary>
    Private Sub wp_CheckRightsOnNew()
        'check for right on new

        Try
            If Not log_ProfileID = -1 Then
                If wb_Edit = True Then
                    Me.tsServiceBill.Items(2).Enabled = True
                ElseIf wb_Edit = False And wb_Add = True Then
                    Me.tsServiceBill.Items(2).Enabled = True
                End If

                If wb_Add = True And wb_Print = True Then
                    Me.tsServiceBill.Items(6).Enabled = True
                Else
                    Me.tsServiceBill.Items(6).Enabled = False
                    ' Without both add and print rights, item 2 is disabled even when wb_Edit
                    ' enabled it above.
                    Me.tsServiceBill.Items(2).Enabled = False
                End If

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try


    End Sub
    ''' <summary>
    ''' Opens the report form modally for the current bill ID. The Finally block disposes it even if
    ''' showing it fails.
    ''' </summary>
    Private Sub wp_GetReport()
        Dim frmReportLB As New frmReportLB_PO

        Try

            frmReportLB.wl_ID = wl_BhsID
            frmReportLB.ws_POName = "Service - BILL"

            frmReportLB.ShowDialog()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            frmReportLB.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Hides controls by lg_Edition. Edition 1 hides the tax and terms controls and edition 2 only
    ''' the terms button. Both leave early, so only other editions show the save-and-print items and
    ''' set the captions.
    ''' </summary>
    Private Sub wp_SetControlEdition()
        Try
            Select Case lg_Edition
                Case 1

                    btnTermsAndCondition.Visible = False
                    btnTax.Visible = False
                    lblTaxAmount.Visible = False
                    lblFinalAmount.Visible = False
                    txtBilledAmount.Visible = False
                    txtTaxAmount.Visible = False

                    Exit Sub
                Case 2

                    btnTermsAndCondition.Visible = False
                    Exit Sub
            End Select

            btnTermsAndCondition.Visible = True

            ' service bill
            Me.tsbSavePrint.Visible = True
            Me.tssSavePrint.Visible = True
            Me.Text = "Service - Bill"
            Me.lblSBList.Text = "Service"

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub
    ''' <summary>
    ''' Enables btnAddCus from the prigCanView flag that ProfileRights holds for module 5 and the
    ''' current profile. The scalar result is converted to Boolean on assignment.
    ''' </summary>
    Private Sub wp_CheckRightsView()

        Dim ls_SQL As String
        Dim lb_CanView As Boolean

        Try
            ls_SQL = "SELECT prigCanView FROM ProfileRights WHERE modID =  " & 5 & " AND proID = " & log_ProfileID

            lb_CanView = clsDataStore.Access.GetSingleValue(ls_SQL)

            If lb_CanView = True Then
                btnAddCus.Enabled = True
            Else
                btnAddCus.Enabled = False
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ls_SQL = ""
            lb_CanView = False
        End Try
    End Sub
    ''' <summary>
    ''' Starts the given file or command through the shell, so a document path opens in its
    ''' associated program, with a maximized window. Disposing the Process object afterwards frees
    ''' only the local handle and leaves the started program running.
    ''' </summary>
    Private Sub wp_ProcessInfo(ByVal ProcessName As String)
        Try
            Dim pProcess1 As New System.Diagnostics.Process()
            Dim psi As New System.Diagnostics.ProcessStartInfo()
            psi.FileName = ProcessName
            ' have to shell Execute, otherwise it won't run
            psi.UseShellExecute = True
            psi.WindowStyle = ProcessWindowStyle.Maximized
            pProcess1.StartInfo = psi
            pProcess1.Start()
            pProcess1.Dispose()
            psi = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

End Class
End Namespace
