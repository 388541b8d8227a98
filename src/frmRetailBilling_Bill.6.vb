' Loads a retail bill (billing type 7) by its number for the current department and year into the
' form, then refreshes the bill's grids. It also lists a customer's bills, enables toolbar items
' from the user's module rights, opens the bill report, shows a trial-license count and opens a
' file through the shell. wp_RetrieveFromBillNo reads wl_BillNumber and sets wl_BihID, wl_DchID
' and wl_CusID, which wp_GetReport and wp_FillGridBill_CustomerID then read. The three rights
' methods read the wb_ flags, which wp_CheckRightsOnLoad fills through wf_CheckModuleRights.
Namespace Organizer
Partial Public Class frmRetailBilling_Bill
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region "Variables"

#End Region

#Region "Controls"
#End Region

#Region "User Defined Functions"
    ''' <summary>
    ''' Looks up the bill numbered wl_BillNumber and copies its header fields into the controls,
    ''' using fallback values where a column is null. It then reloads the detail grids in a mode
    ''' chosen by whether the bill was found and whether it is cancelled.
    ''' </summary>
    Private Sub wp_RetrieveFromBillNo()
        Dim ls_sql As String
        Dim ldt_temp As New DataTable
        Try
            ' Reset first so that wl_BihID is still 0 after the fill when no row matches, which is
            ' the not-found test further down.
            wl_BihID = 0
            ' The filter values are concatenated straight into the SQL text. The LEFT JOIN keeps
            ' bills whose dchID has no dcHeader row, and for those the DC column comes back null.
            ls_sql = "SELECT dcHeader.dchID, BillHeader.bihID, BillHeader.bihNumber, BillHeader.bihDate, BillHeader.bihName, BillHeader.bihAddress, BillHeader.cusID, BillHeader.bihAmountBilled, BillHeader.bihBillSeries, BillHeader.bihGrossAmount, BillHeader.bihTax, BillHeader.bihCancelledDate, BillHeader.bihCancelledReason," & ClsFieldParser.ConvertToString("dcHeader.dchNumber") & "+' '+dcHeader.dchDeliveryName as DC " & _
                "FROM BillHeader LEFT JOIN dcHeader ON BillHeader.dchID = dcHeader.dchID WHERE bihNumber = " & wl_BillNumber & _
                " AND BillHeader.depID = " & comm_lw_depID & " AND BillHeader.YearID = " & comm_lw_YearID & " AND bihBillingType_lstID = 7"

            clsDataStore.Access.FillStatement(ls_sql, ldt_temp)
            ' Clearing happens after the query but before the fields are copied, so when no row
            ' matches, the form is left empty.
            wp_Clear()
            If ldt_temp.Rows.Count > 0 Then
                wl_BihID = CLng(ldt_temp.Rows(0).Item("bihID"))
                If ldt_temp.Rows(0).IsNull("bihNumber") Then txtRBBillNo.Text = "0" Else txtRBBillNo.Text = CStr(ldt_temp.Rows(0).Item("bihNumber"))
                If ldt_temp.Rows(0).IsNull("dchID") Then wl_DchID = 0 Else wl_DchID = CLng(ldt_temp.Rows(0).Item("dchID"))
                If ldt_temp.Rows(0).IsNull("cusID") Then wl_CusID = 0 Else wl_CusID = CLng(ldt_temp.Rows(0).Item("cusID"))
                If ldt_temp.Rows(0).IsNull("bihDate") Then dtpRBBillDate.Value = Today Else dtpRBBillDate.Value = CDate(ldt_temp.Rows(0).Item("bihDate"))
                ' In a single-line If, the statement after the colon belongs to the Else branch,
                ' so the combo is disabled only when a DC value was loaded.
                If ldt_temp.Rows(0).IsNull("DC") Then cboDCNumber.Text = "" Else cboDCNumber.Text = CStr(ldt_temp.Rows(0).Item("DC")) : cboDCNumber.Enabled = False
                If ldt_temp.Rows(0).IsNull("bihName") Then txtBillingName.Text = "" Else txtBillingName.Text = CStr(ldt_temp.Rows(0).Item("bihName"))
                If ldt_temp.Rows(0).IsNull("bihAddress") Then txtBillingAddress.Text = "" Else txtBillingAddress.Text = CStr(ldt_temp.Rows(0).Item("bihAddress"))
                If ldt_temp.Rows(0).IsNull("bihAmountBilled") Then txtBilledAmount.Text = "0" Else txtBilledAmount.Text = CStr(ldt_temp.Rows(0).Item("bihAmountBilled"))
                If ldt_temp.Rows(0).IsNull("bihGrossAmount") Then txtGrossTotal.Text = "0" Else txtGrossTotal.Text = CStr(ldt_temp.Rows(0).Item("bihGrossAmount"))
                If ldt_temp.Rows(0).IsNull("bihTax") Then txtTaxAmount.Text = CStr(0) Else txtTaxAmount.Text = CStr(ldt_temp.Rows(0).Item("bihTax"))
                If ldt_temp.Rows(0).IsNull("bihBillSeries") Then txtBillSeries.Text = "" Else txtBillSeries.Text = CStr(ldt_temp.Rows(0).Item("bihBillSeries"))
                If ldt_temp.Rows(0).IsNull("bihCancelledDate") Then
                    lblCancelRemarks.Visible = False : lblCancelTitle.Visible = False
                Else
                    lblCancelRemarks.Visible = True : lblCancelTitle.Visible = True
                    ' The date and reason are joined into one label text, with the reason on its
                    ' own line below its caption.
                    lblCancelRemarks.Text = "Cancelled Date: " & ldt_temp.Rows(0).Item("bihCancelledDate") & vbCrLf & "Cancelled Reason: " & vbCrLf & ldt_temp.Rows(0).Item("bihCancelledReason")
                End If
            End If
            ' When the bill is not found, the pending-bills combo is refilled and the bill-details
            ' grid is loaded in mode 1.
            If wl_BihID = 0 Then
                MsgBox("Bill No. does not exist ! ", MsgBoxStyle.Exclamation, "Invalid Bill No.")
                wp_FillComboPendingBills()
                wp_FillGridLBBillDetails(1)
                wp_FillGridOthers()
                wp_FillGridTaxDetails()
                wp_FillGridTACDetails()
            Else
                wp_RetCusBillAmount()
                ' Visibility of the cancel label is the cancelled flag set above. Cancelled bills
                ' load the details grid in mode 3, and all other found bills load it in mode 2.
                If lblCancelRemarks.Visible = True Then
                    wp_FillGridLBBillDetails(3)
                Else : wp_FillGridLBBillDetails(2)
                End If
                wp_FillGridOthers()
                wp_FillGridTaxDetails()
                wp_FillGridTACDetails()
            End If
            ' Both branches end with the Stock tab selected.
            utcRB.Tabs.Item("Stock").Selected = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub
    ''' <summary>
    ''' Binds the header grid to the type-7 bills of the current department and year for the
    ''' customer held in wl_CusID.
    ''' </summary>
    Private Sub wp_FillGridBill_CustomerID(ByVal CusID As Long)
        Dim ls_sql As String
        Try
            ls_sql = "SELECT BillHeader.bihId, BillHeader.dchID, BillHeader.bihNumber, BillHeader.bihDate, BillHeader.bihName FROM BillHeader WHERE depID = " & comm_lw_depID & " AND YearID = " & comm_lw_YearID & " AND bihBillingType_lstID = 7 AND BillHeader.cusID=" & wl_CusID
            grdRBBillHeader.DataSource = clsDataStore.Access.FillStatement(ls_sql)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ls_sql = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' When log_ProfileID is -1, no item is touched, so the toolbar keeps whatever state it had.
    ''' </summary>
    Private Sub wp_CheckRightsOnLoad()
        Try
            If log_ProfileID <> -1 Then
                ' The wb_ flags are passed in for module 19 and are read afterwards, by this
                ' method and by the grid-click and new-bill variants.
                wf_CheckModuleRights(19, wb_Add, wb_Edit, wb_Print, wb_Delete, wb_Cancel)
                If wb_Add = False Then
                    tsRBBill.Items(0).Enabled = False
                    tsRBBill.Items(2).Enabled = False
                ElseIf wb_Add = True Then
                    tsRBBill.Items(0).Enabled = True
                    tsRBBill.Items(2).Enabled = True
                End If
                ' This block changes item 2 only when Add and Edit are both false or both true.
                ' With Add false and Edit true, item 2 stays disabled from the block above.
                If wb_Edit = False And wb_Add = False Then
                    tsRBBill.Items(2).Enabled = False
                ElseIf wb_Edit = True And wb_Add = True Then
                    tsRBBill.Items(2).Enabled = True
                End If
                If wb_Add = True And wb_Print = True Then
                    tsRBBill.Items(6).Enabled = True
                    tsRBBill.Items(4).Enabled = True
                Else
                    tsRBBill.Items(6).Enabled = False : tsRBBill.Items(4).Enabled = False
                End If
                ' This block overwrites item 4 as set above, so item 4 ends up depending only on
                ' Edit and Print. For example, Add true, Print true and Edit false leave item 6
                ' enabled and item 4 disabled.
                If wb_Edit = True And wb_Print = True Then
                    tsRBBill.Items(4).Enabled = True
                Else : tsRBBill.Items(4).Enabled = False
                End If
                If wb_Delete = False Then tsRBBill.Items(8).Enabled = False Else tsRBBill.Items(8).Enabled = True
                If wb_Cancel = True Then
                    Me.tsbrbcancelbill.Enabled = True
                ElseIf wb_Cancel = False Then
                    Me.tsbrbcancelbill.Enabled = False
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub
    ''' <summary>
    ''' Reapplies rights after a grid row is picked. Item 2 follows Edit alone.
    ''' </summary>
    Private Sub wp_CheckRightsOnGridClick()
        Try
            If log_ProfileID <> -1 Then

                If wb_Edit = True Then
                    tsRBBill.Items(2).Enabled = True
                ElseIf wb_Edit = False Then
                    tsRBBill.Items(2).Enabled = False
                End If

                If wb_Add = True And wb_Print = True Then
                    tsRBBill.Items(6).Enabled = True
                    tsRBBill.Items(4).Enabled = True
                Else
                    tsRBBill.Items(6).Enabled = False : tsRBBill.Items(4).Enabled = False
                End If

                ' This block overwrites both items from the previous block, so items 4 and 6 end
                ' up enabled only when Edit and Print are both true, whatever Add is.
                If wb_Edit = True And wb_Print = True Then
                    tsRBBill.Items(6).Enabled = True
                    tsRBBill.Items(4).Enabled = True
                Else : tsRBBill.Items(6).Enabled = False : tsRBBill.Items(4).Enabled = False
                End If

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub
    ''' <summary>
    ''' Item 2 is first enabled if Edit or Add is true. The Print check then disables both items 2
    ''' and 6 unless Add and Print are both true. For example, Edit true with Add false leaves item
    ''' 2 disabled.
    ''' </summary>
    Private Sub wp_CheckRightsOnNew()
        Try
            If log_ProfileID <> -1 Then
                If wb_Edit = True Then
                    tsRBBill.Items(2).Enabled = True
                ElseIf wb_Edit = False And wb_Add = True Then
                    tsRBBill.Items(2).Enabled = True
                End If
                If wb_Add = True And wb_Print = True Then
                    tsRBBill.Items(6).Enabled = True
                Else : tsRBBill.Items(6).Enabled = False : tsRBBill.Items(2).Enabled = False
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub
    ''' <summary>
    ''' Opens the bill report modally for the loaded bill and disposes it once the dialog closes.
    ''' With no bill loaded, wl_BihID is 0.
    ''' </summary>
    Private Sub wp_GetReport()
        Try
            Dim p As New frmReportLB_PO
            p.wl_ID = wl_BihID
            p.ws_POName = "RetailBillingBill"
            p.ShowDialog()
            p.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub
    ''' <summary>
    ''' Only for license type 0: the count covers type-7 bills across all departments and years, and
    ''' is shown against 10.
    ''' </summary>
    Private Sub wp_TrialCount()
        Dim ll_count As Long
        Dim ls_sql As String
        Try
            If lg_LicenseType = 0 Then
                lblTrialCount.Visible = True
                ls_sql = "SELECT COUNT(1) FROM BillHeader WHERE bihBillingType_lstID = 7"
                ll_count = CLng(clsDataStore.Access.GetSingleValue(ls_sql))
                lblTrialCount.Text = "Trial Version Total : " & ll_count & "/10"
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ' Clears the locals in both the success and the error case.
            ls_sql = Nothing : ll_count = 0
        End Try
    End Sub
    ''' <summary>
    ''' With UseShellExecute set, ProcessName can be a document path, which opens in the program
    ''' associated with it, maximized where that program honours the window style.
    ''' </summary>
    Private Sub wp_ProcessInfo(ByVal ProcessName As String)
        Try
            Dim ProcessInfo As New Process
            Dim StartInfo As New ProcessStartInfo
            StartInfo.FileName = ProcessName
            StartInfo.UseShellExecute = True
            StartInfo.WindowStyle = ProcessWindowStyle.Maximized
            ProcessInfo.StartInfo = StartInfo
            ' Disposing ProcessInfo releases its handle and does not affect the launched program.
            ProcessInfo.Start()

            ProcessInfo.Dispose()
            StartInfo = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub
#End Region

End Class
End Namespace
