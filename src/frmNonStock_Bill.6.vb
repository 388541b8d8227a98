' Code for a non-stock bill form that loads a saved bill by number, fills its tax and terms
' tables, and writes tax rows, terms rows and the customer's billed total through OAccessTrans. It
' also sets toolbar items from user rights, opens the bill report, shows a trial count and
' launches external files. The members share form-level state: wp_RetrieveFromBillNo sets
' wl_NBihID and wl_CusID, which every later query uses. wp_RetCusBilledAmount takes this bill's
' amount out of the customer total so that wp_EditCusBilledAmount can later add the edited amount
' back. Loaders show errors in a message box, but the save helpers rethrow to their caller.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.Misc
Imports System.Drawing.Printing
Imports Microsoft.Office.Interop

Namespace Organizer
Partial Public Class frmNonStock_Bill
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region " Variables "
#End Region

#Region " Procedures "

#Region " Data - Related Procedures "

    ''' <summary>
    ''' Reads the customer's stored billed total and subtracts this bill's current amount, leaving
    ''' the total without this bill. For example, a stored 1500 and a text box showing 200 give
    ''' 1300. wp_EditCusBilledAmount later adds the edited amount back, so the two must run in that
    ''' order with no other change to wd_CusBilledAmount in between.
    ''' </summary>
    Private Sub wp_RetCusBilledAmount()
        Dim ls_SQL As String
        Try
            ls_SQL = "SELECT cusBilledAmount FROM Customer" & _
                        " WHERE cusID = " & wl_CusID
            wd_CusBilledAmount = clsDataStore.Access.GetSingleValue(ls_SQL)

            ' An empty text box counts as zero. Text that CDbl cannot convert raises an error,
            ' which the Catch below shows, and the subtraction is then skipped.
            If txtBilledAmount.Text = "" Then
                wd_BilledAmount = 0
            Else
                wd_BilledAmount = Math.Round(CDbl(txtBilledAmount.Text), 2)
            End If

            wd_CusBilledAmount = Math.Round(wd_CusBilledAmount - wd_BilledAmount, 2)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ls_SQL = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Loads the current bill's tax rows into odt_NTax. The LEFT JOIN keeps a row even when its
    ''' taxID has no match in Tax; such a row has null taxName and taxAddDeduct.
    ''' </summary>
    Private Sub wp_FillGridTaxDetails()
        Dim ls_SQL As String
        Try
            ls_SQL = "SELECT BillTaxNonStock.nbtId, BillTaxNonStock.nbihId, BillTaxNonStock.taxID, Tax.taxName," & " BillTaxNonStock.nbtTaxableItem, BillTaxNonStock.nbtTaxableAmount, BillTaxNonStock.nbtPercentage, BillTaxNonStock.nbtAmount, Tax.taxAddDeduct" & " FROM BillTaxNonStock" & " LEFT JOIN Tax ON BillTaxNonStock.taxID = Tax.taxId" & " WHERE BillTaxNonStock.nbihId = " & wl_NBihID
            clsDataStore.Access.FillStatement(ls_SQL, odt_NTax)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ls_SQL = Nothing
        End Try
    End Sub

    Private Sub wp_FillGridTermsDetails()
        Dim ls_SQL As String
        Try
            ls_SQL = "SELECT * FROM BillTermsNonStock" & " WHERE nbihId = " & wl_NBihID
            clsDataStore.Access.FillStatement(ls_SQL, odt_NTermsConditions)
            ' The caption shows how many terms rows were loaded, for example "Terms and Conditions
            ' (3)".
            btnTermsAndCondition.Text = "Terms and Conditions" & " (" & odt_NTermsConditions.Rows.Count & ")"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ls_SQL = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Saves each odt_NTax row by its IsDeleted flag and nbtId. A deleted row with a positive id is
    ''' deleted, and a deleted row with id 0 is skipped because it was never stored. A live row with
    ''' id 0 is inserted under wl_NBihID, and a live row with a positive id is updated whether it
    ''' changed or not. A live row with a negative id fits no branch and is skipped.
    ''' </summary>
    Private Sub wp_UpdateTaxDetails()
        Dim dr_NTax As DataRow
        Try
            For Each dr_NTax In odt_NTax.Rows
                If dr_NTax("IsDeleted") = True Then
                    If dr_NTax("nbtId") > 0 Then
                        OAccessTrans.DeleteStatement("DELETE FROM BillTaxNonStock" & " WHERE nbtId = " & dr_NTax("nbtID"))
                    End If

                ElseIf dr_NTax("nbtId") = 0 Then
                    ' Single quotes in the text column are doubled so the value stays inside its
                    ' SQL string literal. The numeric columns are joined in as they are.
                    OAccessTrans.InsertStatement("INSERT INTO BillTaxNonStock (nbihId,taxID,nbtTaxableItem,nbtTaxableAmount,nbtPercentage,nbtAmount) " & " VALUES(" & wl_NBihID & "," & dr_NTax("taxID") & "," & "'" & Replace(dr_NTax("nbtTaxableItem").ToString(), "'", "''") & "'," & "" & dr_NTax("nbtTaxableAmount") & "," & "" & dr_NTax("nbtPercentage") & "," & "" & dr_NTax("nbtAmount") & ")")
                ElseIf dr_NTax("nbtId") > 0 Then
                    OAccessTrans.UpdateStatement("UPDATE BillTaxNonStock" & " SET " & " taxID = " & dr_NTax("taxID") & "," & " nbtTaxableItem = " & "'" & Replace(dr_NTax("nbtTaxableItem").ToString(), "'", "''") & "'," & " nbtTaxableAmount = " & dr_NTax("nbtTaxableAmount") & "," & " nbtPercentage = " & dr_NTax("nbtPercentage") & "," & " nbtAmount = " & dr_NTax("nbtAmount") & " " & " WHERE nbtId = " & dr_NTax("nbtId") & "")
                End If
            Next
        Catch ex As Exception
            ' The error is passed up to the caller rather than shown here, so the caller decides
            ' what happens to the statements already sent through OAccessTrans.
            Throw ex
        Finally
            dr_NTax = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same delete, insert or update choice as the tax rows, keyed on btcnId. Inserts take
    ''' the bill id from wl_NBihID, while updates write back the nbihId already stored in the row.
    ''' </summary>
    Private Sub wp_UpdateTermsDetails()
        Dim dr_NTerms As DataRow
        Try
            For Each dr_NTerms In odt_NTermsConditions.Rows
                If dr_NTerms("IsDeleted") = True Then
                    If dr_NTerms("btcnId") > 0 Then
                        OAccessTrans.DeleteStatement("DELETE FROM BillTermsNonStock" & " WHERE btcnId = " & dr_NTerms("btcnId"))
                    End If
                ElseIf dr_NTerms("btcnId") = 0 Then
                    OAccessTrans.InsertStatement("INSERT INTO BillTermsNonStock(nbihId,btcnDescription) VALUES(" & wl_NBihID & "," & "'" & Replace(dr_NTerms("btcnDescription").ToString(), "'", "''") & "')")
                ElseIf dr_NTerms("btcnId") > 0 Then
                    OAccessTrans.UpdateStatement("UPDATE BillTermsNonStock" & " SET " & "nbihID = " & dr_NTerms("nbihId") & "," & " btcnDescription = " & "'" & Replace(dr_NTerms("btcnDescription").ToString(), "'", "''") & "'" & " WHERE btcnId = " & dr_NTerms("btcnId") & "")
                End If
            Next
        Catch ex As Exception
            Throw ex
        Finally
            dr_NTerms = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Adds the current text-box amount back onto the reduced total from wp_RetCusBilledAmount and
    ''' saves it to Customer. For example, 1300 plus an edited amount of 250 stores 1550. If this
    ''' runs without that earlier subtraction, the bill's amount is counted twice.
    ''' </summary>
    Private Sub wp_EditCusBilledAmount()
        Dim ls_SQL As String
        Try
            If txtBilledAmount.Text = "" Then
                wd_BilledAmount = 0
            Else
                wd_BilledAmount = Math.Round(CDbl(txtBilledAmount.Text), 2)
            End If

            wd_CusBilledAmount = Math.Round(wd_CusBilledAmount + wd_BilledAmount, 2)
            ls_SQL = "UPDATE Customer SET cusBilledAmount = " & wd_CusBilledAmount & "  WHERE cusID = " & wl_CusID
            OAccessTrans.UpdateStatement(ls_SQL)


        Catch ex As Exception
            Throw ex
        Finally
            ls_SQL = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Returns how many Payment rows with payBillType 2 point at this bill. If the query fails, the
    ''' message box shows and the function returns the Int64 default of 0.
    ''' </summary>
    Private Function wf_CancelNSBill() As Int64
        Dim ls_SQL As String
        Try
            ls_SQL = "SELECT count(bihID) FROM Payment WHERE bihID = " & wl_NBihID & " AND payBillType = 2"

            Return clsDataStore.Access.GetSingleValue(ls_SQL)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ls_SQL = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Looks up the bill by wl_NBillNumber within the current department and year, then fills the
    ''' header controls, customer balance and grids. The DC column joins the delivery challan
    ''' number, converted through ClsFieldParser.ConvertToString, with the delivery name.
    ''' </summary>
    Private Sub wp_RetrieveFromBillNo()
        Dim ls_SQL As String
        Dim odt_NBillHeader As New DataTable
        Try
            ' Resetting the id first lets the check below tell "not found" apart from a value left
            ' over from an earlier bill.
            wl_NBihID = 0
            ls_SQL = "SELECT BillHeaderNonStock.nbihID, BillHeaderNonStock.ndchID, BillHeaderNonStock.nbihNumber, BillHeaderNonStock.nbihDate, BillHeaderNonStock.nbihName, BillHeaderNonStock.nbihAddress, BillHeaderNonStock.cusID, BillHeaderNonStock.nbihAmountBilled, BillHeaderNonStock.nbihGrossAmount," & " BillHeaderNonStock.nbihTax, BillHeaderNonStock.nbihCancelledDate, BillHeaderNonStock.nbihCancelledReason, BillHeaderNonStock.nbihBillSeries, " & "" & ClsFieldParser.ConvertToString("dcHeaderNonStock.ndchNumber") & "" & "+' '+dcHeaderNonStock.ndchDeliveryName as DC FROM BillHeaderNonStock" & " LEFT JOIN dcHeaderNonStock ON BillHeaderNonStock.ndchID = dcHeaderNonStock.ndchID" & " WHERE nbihNumber= " & wl_NBillNumber & " AND BillHeaderNonStock.depID = " & comm_lw_depID & " AND BillHeaderNonStock.YearID = " & comm_lw_YearID

            clsDataStore.Access.FillStatement(ls_SQL, odt_NBillHeader)

            ' Clearing runs after the query but before the controls are filled, so no field from
            ' the previously shown bill survives.
            wp_Clear()

            If odt_NBillHeader.Rows.Count > 0 Then
                wl_NBihID = odt_NBillHeader.Rows(0)("nbihID")
                wl_NDchID = odt_NBillHeader.Rows(0)("ndchID")
                If odt_NBillHeader.Rows(0).IsNull("cusID") Then
                    wl_CusID = 0
                Else
                    wl_CusID = odt_NBillHeader.Rows(0)("cusID")
                End If

                If odt_NBillHeader.Rows(0).IsNull("nbihNumber") Then
                    txtNSBillNo.Text = "<<NEW>>"
                Else
                    txtNSBillNo.Text = odt_NBillHeader.Rows(0)("nbihNumber")
                End If

                If odt_NBillHeader.Rows(0).IsNull("DC") Then
                    cboDCNumber.Text = ""
                Else
                    cboDCNumber.Text = odt_NBillHeader.Rows(0)("DC")
                    ' A bill already linked to a delivery challan keeps that challan: the combo is
                    ' locked.
                    cboDCNumber.Enabled = False
                End If

                If odt_NBillHeader.Rows(0).IsNull("nbihDate") Then
                    dtpNSBillDate.Value = Today
                Else
                    dtpNSBillDate.Value = odt_NBillHeader.Rows(0)("nbihDate")
                End If

                If odt_NBillHeader.Rows(0).IsNull("nbihName") Then
                    txtBillingName.Text = ""
                Else
                    txtBillingName.Text = odt_NBillHeader.Rows(0)("nbihName")
                End If

                If odt_NBillHeader.Rows(0).IsNull("nbihAddress") Then
                    txtBillingAddress.Text = ""
                Else
                    txtBillingAddress.Text = odt_NBillHeader.Rows(0)("nbihAddress")
                End If

                If odt_NBillHeader.Rows(0).IsNull("nbihAmountBilled") Then
                    txtBilledAmount.Text = "0"
                    wd_BilledAmount = 0
                Else
                    txtBilledAmount.Text = odt_NBillHeader.Rows(0)("nbihAmountBilled")
                    wd_BilledAmount = odt_NBillHeader.Rows(0)("nbihAmountBilled")
                End If

                If odt_NBillHeader.Rows(0).IsNull("nbihGrossAmount") Then
                    txtGrossTotal.Text = "0"
                    wd_GrossAmount = 0
                Else
                    txtGrossTotal.Text = odt_NBillHeader.Rows(0)("nbihGrossAmount")
                    wd_GrossAmount = odt_NBillHeader.Rows(0)("nbihGrossAmount")
                End If

                If odt_NBillHeader.Rows(0).IsNull("nbihTax") Then
                    txtTaxAmount.Text = "0"
                Else
                    txtTaxAmount.Text = odt_NBillHeader.Rows(0)("nbihTax")
                    wd_TaxAmount = odt_NBillHeader.Rows(0)("nbihTax")
                End If

                If odt_NBillHeader.Rows(0).IsNull("nbihBillSeries") Then
                    txtBillSeries.Text = ""
                Else
                    txtBillSeries.Text = odt_NBillHeader.Rows(0)("nbihBillSeries")
                End If

                ' A stored cancelled date marks the bill as cancelled. The visibility set here is
                ' read again below to pick the grid mode.
                If odt_NBillHeader.Rows(0).IsNull("nbihCancelledDate") Then
                    lblCancelRemarks.Visible = False
                    lblCancelTitle.Visible = False
                Else
                    lblCancelRemarks.Visible = True
                    lblCancelTitle.Visible = True
                    lblCancelRemarks.Text = "Cancelled Date: " & odt_NBillHeader.Rows(0)("nbihCancelledDate") & vbNewLine & "Cancelled Reason: " & vbNewLine & odt_NBillHeader.Rows(0)("nbihCancelledReason")
                End If
            End If
            ' When the number is not found, the form falls back to the pending-bills list and grid
            ' mode 1, and loads tax and terms with id 0.
            If wl_NBihID = 0 Then
                MsgBox("Bill No. does not exist ! ", MsgBoxStyle.Exclamation, "Invalid Bill No.")
                wp_FillComboPendingBills()
                wp_FillGridNSBillDetails(1)
                wp_FillGridTaxDetails()
                wp_FillGridTermsDetails()
            Else
                ' The customer balance is worked out before the grids load, so a later save starts
                ' from the total without this bill.
                wp_RetCusBilledAmount()
                ' Cancelled bills load the detail grid in mode 3 and active bills in mode 2.
                If lblCancelTitle.Visible = True Then
                    wp_FillGridNSBillDetails(3)
                Else
                    wp_FillGridNSBillDetails(2)
                End If
                wp_FillGridTaxDetails()
                wp_FillGridTermsDetails()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

#End Region

#Region " Security Procedures "

    ''' <summary>
    ''' Sets toolbar items 0, 2, 4, 6 and 8 and the cancel button from the rights for module 24.
    ''' Profile -1 skips every check and leaves the toolbar unchanged. Later blocks overwrite
    ''' earlier ones, so item 4 ends enabled only when both Edit and Print are granted. For example,
    ''' Add and Print without Edit enable item 6 but leave item 4 disabled.
    ''' </summary>
    Private Sub wp_CheckRightsOnLoad()
        Try
            If log_ProfileID <> -1 Then
                wf_CheckModuleRights(24, wb_Add, wb_Edit, wb_Print, wb_Delete, wb_Cancel)

                If wb_Add = False Then
                    tsNSBill.Items(0).Enabled = False
                    tsNSBill.Items(2).Enabled = False
                ElseIf wb_Add = True Then
                    tsNSBill.Items(0).Enabled = True
                    tsNSBill.Items(2).Enabled = True
                End If

                ' When Add is false and Edit is true, neither branch runs, so item 2 stays
                ' disabled from the block above.
                If wb_Edit = False And wb_Add = False Then
                    tsNSBill.Items(2).Enabled = False
                ElseIf wb_Edit = True And wb_Add = True Then
                    tsNSBill.Items(2).Enabled = True
                End If

                If wb_Add = True And wb_Print = True Then
                    tsNSBill.Items(6).Enabled = True
                    tsNSBill.Items(4).Enabled = True
                Else
                    tsNSBill.Items(6).Enabled = False
                    tsNSBill.Items(4).Enabled = False
                End If

                If wb_Edit = True And wb_Print = True Then
                    tsNSBill.Items(4).Enabled = True
                Else
                    tsNSBill.Items(4).Enabled = False
                End If

                If wb_Delete = False Then
                    tsNSBill.Items(8).Enabled = False
                Else
                    tsNSBill.Items(8).Enabled = True
                End If

                If wb_Cancel = True Then
                    tsbnonbill.Enabled = True
                ElseIf wb_Cancel = False Then
                    tsbnonbill.Enabled = False
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' The second block always overwrites the first. Items 4 and 6 therefore end up enabled exactly
    ''' when Edit and Print are both granted, and Add has no effect on them here.
    ''' </summary>
    Private Sub wp_CheckRightsOnGridClick()
        Try
            If log_ProfileID <> -1 Then
                If wb_Edit = True Then
                    tsNSBill.Items(2).Enabled = True
                ElseIf wb_Edit = False Then
                    tsNSBill.Items(2).Enabled = False
                End If

                If wb_Add = True And wb_Print = True Then
                    tsNSBill.Items(6).Enabled = True
                    tsNSBill.Items(4).Enabled = True
                Else
                    tsNSBill.Items(6).Enabled = False
                    tsNSBill.Items(4).Enabled = False
                End If

                If wb_Edit = True And wb_Print = True Then
                    tsNSBill.Items(6).Enabled = True
                    tsNSBill.Items(4).Enabled = True
                Else
                    tsNSBill.Items(6).Enabled = False
                    tsNSBill.Items(4).Enabled = False
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Item 2 is enabled when Edit or Add is granted, but the next block disables it again unless
    ''' Add and Print are both granted. For example, Edit alone ends with item 2 disabled.
    ''' </summary>
    Private Sub wp_CheckRightsOnNew()
        Try
            If log_ProfileID <> -1 Then
                If wb_Edit = True Then
                    tsNSBill.Items(2).Enabled = True
                ElseIf wb_Edit = False And wb_Add = True Then
                    tsNSBill.Items(2).Enabled = True
                End If

                If wb_Add = True And wb_Print = True Then
                    tsNSBill.Items(6).Enabled = True
                Else
                    tsNSBill.Items(6).Enabled = False
                    tsNSBill.Items(2).Enabled = False
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

#End Region

#Region " Report Procedures "

    ''' <summary>
    ''' Opens the report form modally for the current bill id under the report name "Non-StockBill".
    ''' Code after ShowDialog waits until the user closes the report.
    ''' </summary>
    Private Sub wp_GetReport()
        Try
            Dim lfrm_NSBill As New frmReportLB_PO()
            lfrm_NSBill.wl_ID = wl_NBihID
            lfrm_NSBill.ws_POName = "Non-StockBill"
            lfrm_NSBill.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

#End Region

#Region " Version Checking "

    ''' <summary>
    ''' Counts number of total transactions a client created using a trial license.
    ''' </summary>
    Private Sub wp_TrialCount()
        Dim ll_Count As Int64
        Dim ls_sql As String
        Try
            ' Runs only for license type 0. It counts every non-stock bill header with
            ' nbihBillingType_lstID 2 and shows the count against a fixed 10, for example "Trial
            ' Version Total : 4/10". Nothing here blocks saving once the limit is reached.
            If lg_LicenseType = 0 Then
                lblTrialCount.Visible = True
                ls_sql = "SELECT COUNT(1) FROM BillHeaderNonStock WHERE nbihBillingType_lstID = 2"
                ll_Count = clsDataStore.Access.GetSingleValue(ls_sql)

                lblTrialCount.Text = "Trial Version Total : " & ll_Count & "/10"
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ls_sql = Nothing
            ll_Count = 0
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Starts ProcessName through the shell, so a document path opens in the program associated
    ''' with its file type, maximized. Disposing the Process object right after Start only frees
    ''' this handle; the started program keeps running. A path that cannot be opened raises an
    ''' error, which is shown in a message box.
    ''' </summary>
    Private Sub wp_ProcessInfo(ByVal ProcessName As String)

        Try
            Dim CommandProcess As New Process()
            Dim pri As New ProcessStartInfo()
            pri.FileName = ProcessName
            'this value should be set to true
            pri.UseShellExecute = True
            'The following property may be set to Maximized, Minimized, or Normal
            pri.WindowStyle = ProcessWindowStyle.Maximized
            'Assign start information to the process.

            CommandProcess.StartInfo = pri
            'Start the process.
            CommandProcess.Start()
            'Clean up the process to conserve system resources.
            CommandProcess.Dispose()
            pri = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

#End Region


End Class
End Namespace
