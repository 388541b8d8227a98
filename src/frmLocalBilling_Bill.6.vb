' Loads and displays local-billing bills (billing type 2) for the current department and year, and
' sets toolbar access from the user's module rights. wp_RetrieveFromBillNo reads the bill whose
' number is in wl_BillNumber and calls wp_Clear. It then copies header values into the controls
' and into wl_BihID, wl_DchID and wl_CusID, and refreshes the detail grids in a mode chosen by
' whether the bill exists and is cancelled. The rights routines read the wb_ flags filled by
' wf_CheckModuleRights on load and re-apply them on grid click and on a new entry, enabling
' toolbar items by index. Other helpers list a customer's bills, open the bill report, show a
' trial count and start an external process.
Imports CrystalDecisions.CrystalReports.Engine

Namespace Organizer
Partial Public Class frmLocalBilling_Bill
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    ''' <summary>
    ''' Looks up one bill by number and fills the form. wl_BihID doubles as the found flag, so it is
    ''' reset to 0 first and stays 0 when the query returns no row.
    ''' </summary>
    Private Sub wp_RetrieveFromBillNo()
        Dim ls_sql As String
        Dim ldt_Bill As New DataTable
        Try
            wl_BihID = 0

            ' The left join keeps bills with no linked dcHeader row, and DC then comes back null.
            ' Only type 2 bills in the current department and year match, so the same number in
            ' another year is reported as not existing.
            ls_sql = "SELECT dcHeader.dchID, BillHeader.bihID, BillHeader.bihNumber, BillHeader.bihDate, BillHeader.bihName, BillHeader.bihAddress, " & _
                    "BillHeader.cusID, BillHeader.bihAmountBilled, BillHeader.bihBillSeries, BillHeader.bihGrossAmount, BillHeader.bihTax, BillHeader.bihCancelledDate, BillHeader.bihCancelledReason," & ClsFieldParser.ConvertToString("dcHeader.dchNumber") & " +' '+dcHeader.dchDeliveryName as DC " & _
                    "FROM BillHeader LEFT JOIN dcHeader ON BillHeader.dchID = dcHeader.dchID " & _
                    "WHERE bihNumber = " & wl_BillNumber & " AND BillHeader.depID = " & comm_lw_depID & " AND BillHeader.YearID = " & comm_lw_YearID & " " & _
                    "AND bihBillingType_lstID = 2"

            clsDataStore.Access.FillStatement(ls_sql, ldt_Bill)

            ' wp_Clear runs after the query and before any control is filled, so the values set
            ' below are the ones left on the form.
            wp_Clear()

            If ldt_Bill.Rows.Count > 0 Then
                ' Only the first row is read, and bihID is taken without a null check.
                wl_BihID = ldt_Bill.Rows(0).Item("bihID")

                If ldt_Bill.Rows(0).IsNull("bihNumber") = True Then
                    txtLBBillNo.Text = "0"
                Else
                    txtLBBillNo.Text = ldt_Bill.Rows(0).Item("bihNumber")
                End If

                ' A null link becomes 0, so wl_DchID and wl_CusID always hold a number after a
                ' successful lookup.
                If ldt_Bill.Rows(0).IsNull("dchID") = True Then
                    wl_DchID = 0
                Else
                    wl_DchID = ldt_Bill.Rows(0).Item("dchID")
                End If

                If ldt_Bill.Rows(0).IsNull("cusID") = True Then
                    wl_CusID = 0
                Else
                    wl_CusID = ldt_Bill.Rows(0).Item("cusID")
                End If

                If ldt_Bill.Rows(0).IsNull("bihDate") = True Then
                    dtpLBBillDate.Value = Today
                Else
                    dtpLBBillDate.Value = ldt_Bill.Rows(0).Item("bihDate")
                End If

                ' When a challan is linked, the combo shows its number and delivery name and is
                ' disabled. A null only empties the text and leaves Enabled as it was.
                If ldt_Bill.Rows(0).IsNull("DC") = True Then
                    cboDCNumber.Text = ""
                Else
                    cboDCNumber.Text = ldt_Bill.Rows(0).Item("DC")
                    cboDCNumber.Enabled = False
                End If

                If ldt_Bill.Rows(0).IsNull("bihName") = True Then
                    txtBillingName.Text = ""
                Else
                    txtBillingName.Text = ldt_Bill.Rows(0).Item("bihName")
                End If

                If ldt_Bill.Rows(0).IsNull("bihAddress") = True Then
                    txtBillingAddress.Text = ""
                Else
                    txtBillingAddress.Text = ldt_Bill.Rows(0).Item("bihAddress")
                End If

                If ldt_Bill.Rows(0).IsNull("bihAmountBilled") = True Then
                    txtBilledAmount.Text = "0"
                Else
                    txtBilledAmount.Text = ldt_Bill.Rows(0).Item("bihAmountBilled")
                End If

                If ldt_Bill.Rows(0).IsNull("bihGrossAmount") = True Then
                    txtGrossTotal.Text = "0"
                Else
                    txtGrossTotal.Text = ldt_Bill.Rows(0).Item("bihGrossAmount")
                End If

                If ldt_Bill.Rows(0).IsNull("bihTax") = True Then
                    txtTaxAmount.Text = 0
                Else
                    txtTaxAmount.Text = ldt_Bill.Rows(0).Item("bihTax")
                End If

                If ldt_Bill.Rows(0).IsNull("bihBillSeries") = True Then
                    txtBillSeries.Text = ""
                Else
                    txtBillSeries.Text = ldt_Bill.Rows(0).Item("bihBillSeries")
                End If


                ' ===================Cancellation=========================
                If ldt_Bill.Rows(0).IsNull("bihCancelledDate") = True Then
                    ' A null cancellation date marks an active bill. The visibility of these
                    ' labels is read again below to pick the detail-grid mode.
                    lblCancelRemarks.Visible = False
                    lblCancelTitle.Visible = False
                Else
                    lblCancelRemarks.Visible = True
                    lblCancelTitle.Visible = True
                    ' The label reads "Cancelled Date: " with the date, then a new line,
                    ' "Cancelled Reason: ", and the reason on its own line.
                    lblCancelRemarks.Text = "Cancelled Date: " & ldt_Bill.Rows(0).Item("bihCancelledDate") & vbNewLine & _
                                            "Cancelled Reason: " & vbNewLine & ldt_Bill.Rows(0).Item("bihCancelledReason")
                End If
            End If

            ' When nothing was found, the method warns, refills the pending-bill combo and loads
            ' the detail grid in mode 1 along with the other grids.
            If wl_BihID = 0 Then
                MsgBox("Bill No. does not exist ! ", MsgBoxStyle.Exclamation, "Invalid Bill No.")

                wp_FillComboPendingBills()
                wp_FillGridLBBillDetails(1)
                wp_FillGridOthers()
                wp_FillGridTaxDetails()
                wp_FillGridTACDetails()
            Else
                wp_RetCusBillAmount()

                ' A found bill uses mode 3 when cancelled and mode 2 otherwise. The cancel label's
                ' visibility, set above, carries that state between the two blocks.
                If lblCancelRemarks.Visible = True Then
                    wp_FillGridLBBillDetails(3)
                Else
                    wp_FillGridLBBillDetails(2)
                End If
                wp_FillGridOthers()
                wp_FillGridTaxDetails()
                wp_FillGridTACDetails()
            End If

            ' Both paths end with the Stock tab selected.
            utcLB.Tabs("Stock").Selected = True

        Catch ex As Exception
            ' Any failure only shows the message, so the form can be left partly filled.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Binds grdLBBillHeader to the type 2 bills of the current department and year for the
    ''' customer held in wl_CusID.
    ''' </summary>
    Private Sub wp_FillGrid_CustomerID(ByVal CusID As Long)
        Dim ls_sql As String

        Try
            ls_sql = "SELECT BillHeader.bihId, BillHeader.dchID, BillHeader.bihNumber, BillHeader.bihDate, BillHeader.bihName " & _
                     "FROM BillHeader " & _
                     "WHERE depID = " & comm_lw_depID & " AND YearID = " & comm_lw_YearID & " " & _
                     "AND bihBillingType_lstID = 2 AND BillHeader.cusID=" & wl_CusID

            grdLBBillHeader.DataSource = clsDataStore.Access.FillStatement(ls_sql)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ls_sql = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Reads module 15's rights into the wb_ flags and sets toolbar items by index. Profile -1
    ''' skips every check and leaves the items as they are.
    ''' </summary>
    Private Sub wp_CheckRightsOnLoad()
        Try

            If log_ProfileID <> -1 Then
                wf_CheckModuleRights(15, wb_Add, wb_Edit, wb_Print, wb_Delete, wb_Cancel)

                If wb_Add = False Then
                    tsLBBill.Items(0).Enabled = False
                    tsLBBill.Items(2).Enabled = False
                ElseIf wb_Add = True Then
                    tsLBBill.Items(0).Enabled = True
                    tsLBBill.Items(2).Enabled = True
                End If

                ' Net effect: item 2 follows Add alone. For example, Edit true with Add false
                ' leaves it disabled by the block above, because neither branch here matches.
                If wb_Edit = False And wb_Add = False Then
                    tsLBBill.Items(2).Enabled = False
                ElseIf wb_Edit = True And wb_Add = True Then
                    tsLBBill.Items(2).Enabled = True
                End If

                If wb_Add = True And wb_Print = True Then
                    tsLBBill.Items(6).Enabled = True
                    tsLBBill.Items(4).Enabled = True
                Else
                    tsLBBill.Items(6).Enabled = False
                    tsLBBill.Items(4).Enabled = False
                End If

                ' This block overrides item 4 from the previous one, so item 4 ends enabled only
                ' when Edit and Print are both set, while item 6 needs Add and Print.
                If wb_Edit = True And wb_Print = True Then
                    tsLBBill.Items(4).Enabled = True
                Else
                    tsLBBill.Items(4).Enabled = False
                End If

                If wb_Delete = False Then
                    tsLBBill.Items(8).Enabled = False
                Else
                    tsLBBill.Items(8).Enabled = True
                End If

                ' The cancel button follows wb_Cancel directly.
                If wb_Cancel = True Then
                    tsbcancelbill.Enabled = True
                ElseIf wb_Cancel = False Then
                    tsbcancelbill.Enabled = False
                End If

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Re-applies rights when a bill is picked in the grid, using wb_ flags that are already set.
    ''' Here item 2 follows Edit instead of Add.
    ''' </summary>
    Private Sub wp_CheckRightsOnGridClick()
        Try
            If log_ProfileID <> -1 Then
                If wb_Edit = True Then
                    tsLBBill.Items(2).Enabled = True
                ElseIf wb_Edit = False Then
                    tsLBBill.Items(2).Enabled = False
                End If

                If wb_Add = True And wb_Print = True Then
                    tsLBBill.Items(6).Enabled = True
                    tsLBBill.Items(4).Enabled = True
                Else
                    tsLBBill.Items(6).Enabled = False
                    tsLBBill.Items(4).Enabled = False
                End If

                ' The later block decides: items 4 and 6 end enabled only when Edit and Print are
                ' both true. For example, Add and Print without Edit leaves both disabled.
                If wb_Edit = True And wb_Print = True Then
                    tsLBBill.Items(6).Enabled = True
                    tsLBBill.Items(4).Enabled = True
                Else
                    tsLBBill.Items(6).Enabled = False
                    tsLBBill.Items(4).Enabled = False
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' For a new entry, item 2 is first enabled by Edit or Add. The next block disables it again
    ''' unless Add and Print are both true, so Edit true with Add false ends with item 2 disabled.
    ''' </summary>
    Private Sub wp_CheckRightsOnNew()
        Try

            If log_ProfileID <> -1 Then
                If wb_Edit = True Then
                    tsLBBill.Items(2).Enabled = True
                ElseIf wb_Edit = False And wb_Add = True Then
                    tsLBBill.Items(2).Enabled = True
                End If

                If wb_Add = True And wb_Print = True Then
                    tsLBBill.Items(6).Enabled = True
                Else
                    tsLBBill.Items(6).Enabled = False
                    tsLBBill.Items(2).Enabled = False
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the report form modally for the current bill ID under the name LocalBillingBill and
    ''' disposes it once the dialog closes. A wl_BihID of 0 is passed as is.
    ''' </summary>
    Private Sub wp_GetReport()
        Try

            Dim lfrm_Object As New frmReportLB_PO

            lfrm_Object.wl_ID = wl_BihID
            lfrm_Object.ws_POName = "LocalBillingBill"
            lfrm_Object.ShowDialog()
            lfrm_Object.Dispose()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub wp_SetControlEdition()
        Try
            Select Case lg_Edition
                Case 3
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' On license type 0, shows how many type 2 bills exist across all departments and years
    ''' against a shown total of 10. With four bills the label reads "Trial Version Total : 4/10".
    ''' </summary>
    Private Sub wp_TrialCount()
        Dim ls_sql As String
        Dim ll_count As Long

        Try
            If lg_LicenseType = 0 Then
                lblTrialCount.Visible = True

                ls_sql = "SELECT COUNT(1) FROM BillHeader WHERE bihBillingType_lstID = 2"
                ll_count = clsDataStore.Access.GetSingleValue(ls_sql)

                lblTrialCount.Text = "Trial Version Total : " & ll_count & "/10"

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ls_sql = Nothing
            ll_count = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Starts the named file or program through the shell in a maximized window. Disposing the
    ''' Process right after Start releases the object without waiting for or closing the started
    ''' program.
    ''' </summary>
    Private Sub wp_ProcessInfo(ByVal ProcessName As String)
        Try
            Dim objProcess As New System.Diagnostics.Process()
            Dim objStartInfo As New System.Diagnostics.ProcessStartInfo()

            objStartInfo.FileName = ProcessName
            objStartInfo.UseShellExecute = True
            objStartInfo.WindowStyle = ProcessWindowStyle.Maximized
            objProcess.StartInfo = objStartInfo
            objProcess.Start()
            objProcess.Dispose()
            objStartInfo = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub
End Class
End Namespace
