' Handles the local billing bill form's toolbar, grid, combo and keyboard events, and holds the
' procedures that query its grids and combo. Module-level state links them: wl_BihID is the loaded
' bill (0 means a new bill), wl_DchID is the chosen dcHeader, and the odt_BillDetails, odt_Others
' and odt_Tax tables are handed to child dialogs, after which wp_CalTotalAmount recalculates the
' totals. The normal flow is to pick a pending dcHeader, fill the detail grid with its unbilled
' lines and confirm rates row by row. Non-stock items and tax are then added, and Save & Print
' stores the bill. Clicking a bill in the header grid, or stepping bill numbers, loads an existing
' bill instead.
Imports System.ComponentModel
Namespace Organizer
Partial Public Class frmLocalBilling_Bill
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    ''' <summary>
    ''' Save &amp; Print. It first applies a count guard, then validates the form. It adds a bill
    ''' when wl_BihID is 0 and edits the loaded bill otherwise. It then refreshes the header list
    ''' and produces the report. wp_New runs only after wp_GetReport, so the report is built before
    ''' the form is reset.
    ''' </summary>
    Private Sub tsbSavePrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSavePrint.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ll_Count As Long
            Dim lsql As String
            ' The guard runs only when lg_LicenseType is 0. It counts every BillHeader row of
            ' billing type 2, across all departments and years. If log_DataLock were 10 and 10
            ' such rows existed, 10 >= 10 would refuse the save.
            If ModLogin.lg_LicenseType = 0 Then
                lsql = "SELECT COUNT(1) FROM BillHeader WHERE bihBillingType_lstID = 2"
                ll_Count = clsDataStore.Access.GetSingleValue(lsql)

                If ll_Count >= ModLogin.log_DataLock Then
                    Dim ll_ret1 As Long
                    ll_ret1 = MsgBox("You have reached the maximum limit of 10 trial entries." + vbNewLine + "If you wish to purchase kindly mail us at sales@vendor.example" + vbNewLine + vbNewLine + _
                                "Do you wish to mail now ?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "ORGANiZER")

                    ' 6 is the value of MsgBoxResult.Yes, so a mailto link is opened only when the
                    ' user answers Yes.
                    If ll_ret1 = 6 Then
                        Dim lstr_ProcessInfo As String = "mailto:sales@vendor.example contact@vendor.example?subject=Intersted to buy Organizer " + BasCommon.Product_Edition + " Edition"
                        Me.Cursor = Cursors.WaitCursor
                        wp_ProcessInfo(lstr_ProcessInfo)
                        Me.Cursor = Cursors.Arrow
                    End If
                    ' The save is skipped whether or not the user chose to send mail.
                    Exit Sub
                End If
            End If

            ' wf_Isvalid gates everything below, so an invalid form leaves the data, grids and
            ' report untouched.
            If wf_Isvalid() = True Then
                If wl_BihID = 0 Then
                    wp_Add()
                Else
                    wp_Edit()
                End If

                wp_FillGridLBBillHeader()
                wp_GetReport()
                wp_New()
                wp_TrialCount()
                cboDCNumber.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        ' Placed after the Try block, so the cursor is restored even when an exception was caught
        ' and shown.
        Me.Cursor = Cursors.Arrow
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
    ''' Choosing a dcHeader starts a fresh bill body. The three shared tables are cleared first, so
    ''' rows from the previously chosen dcHeader do not mix into the new one. Mode 1 of
    ''' wp_FillGridLBBillDetails then loads only that dcHeader's unbilled lines.
    ''' </summary>
    Private Sub cboDCNumber_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDCNumber.SelectionChangeCommitted
        Try
            odt_BillDetails.Clear()

            odt_Others.Clear()

            odt_Tax.Clear()


            ' SelectedValue is dchID because wp_FillComboPendingBills sets ValueMember to that
            ' column.
            wl_DchID = cboDCNumber.SelectedValue
            wp_RetBillingNamenAddress()
            wp_FillGridLBBillDetails(1)
            wp_FillGridOthers()
            ' Totals are zeroed because the reloaded lines have not had their rates confirmed yet.
            txtGrossTotal.Text = 0
            txtTaxAmount.Text = 0
            txtBilledAmount.Text = 0
            utcLB.Tabs("Stock").Selected = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    ''' <summary>
    ''' Opens the rate confirmation dialog for the clicked detail row. The dialog gets the shared
    ''' detail and tax tables, and totals are recalculated once it closes.
    ''' </summary>
    Private Sub grdLBDetails_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdLBDetails.CellClick
        Dim objfrmconfirmrate As New frmConfirmRate
        Try

            If grdLBDetails.RowCount > 0 Then
                ' A non-empty YN marks a line already saved in BillDetails, because
                ' wp_FillGridLBBillDetails sets "Y" whenever bidID is nonzero. Such lines are not
                ' re-rated.
                If grdLBDetails.Item("YN", grdLBDetails.CurrentRow.Index).Value <> "" Then
                    Exit Sub
                End If
                objfrmconfirmrate.Amount = grdLBDetails.Item("bidRate", grdLBDetails.CurrentRow.Index).Value
                objfrmconfirmrate.StaticID = grdLBDetails.Item("BidStaticID", grdLBDetails.CurrentRow.Index).Value
                objfrmconfirmrate.BillDetails = odt_BillDetails
                objfrmconfirmrate.Tax = odt_Tax


                objfrmconfirmrate.ShowDialog()

                wp_CalTotalAmount()

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ' The dialog is disposed in Finally, so its resources are released even when an
            ' exception was caught.
            objfrmconfirmrate.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' The non-stock dialog is kept in the ObjectForm global while it is open. It receives the
    ''' others and tax tables, and the reference is cleared in Finally.
    ''' </summary>
    Private Sub btnAddNonStock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddNonStock.Click
        Try

            ObjectForm.objfrmLBNonstockProduct = New frmLBBillProductNonStock
            ObjectForm.objfrmLBNonstockProduct.NonStockProduct = odt_Others
            ObjectForm.objfrmLBNonstockProduct.TaxDetail = odt_Tax
            ObjectForm.objfrmLBNonstockProduct.ShowDialog()
            wp_CalTotalAmount()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ObjectForm.objfrmLBNonstockProduct = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' The tax dialog opens only when the bill has detail rows. With an empty detail table the
    ''' click does nothing.
    ''' </summary>
    Private Sub btnTax_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTax.Click
        Dim objFrmTaxdet As New frmLBTaxDetails
        Try
            If odt_BillDetails.Rows.Count > 0 Then
                objFrmTaxdet.TaxDetails = odt_Tax
                objFrmTaxdet.BillDetail = odt_BillDetails
                objFrmTaxdet.Others = odt_Others
                objFrmTaxdet.ShowDialog()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            objFrmTaxdet.Dispose()
            objFrmTaxdet = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Passes the terms table to the dialog. Unlike the other dialogs, this one is not disposed
    ''' here.
    ''' </summary>
    Private Sub btnTermsAndCondition_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTermsAndCondition.Click
        Dim objfrmTermsAndConditions As New frmLBTermsandConditions
        Try
            objfrmTermsAndConditions.TermsAndConditions = odt_TermsConditions
            objfrmTermsAndConditions.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' The rights check is skipped when bg_Laptop is True. Column 0 of the header grid is bihId, as
    ''' selected by both wp_FillGridLBBillHeader and btnSearch_Click.
    ''' </summary>
    Private Sub grdLBBillHeader_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdLBBillHeader.CellClick
        Me.Cursor = Cursors.WaitCursor
        Try
            If ModLogin.bg_Laptop = False Then
                wp_CheckRightsOnGridClick()
            End If

            If grdLBBillHeader.RowCount > 0 Then
                wl_BihID = grdLBBillHeader.Item(0, grdLBBillHeader.CurrentRow.Index).Value
                wp_Retrieve()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Mirrors the cell click, so moving through rows with the keyboard also loads the bill under
    ''' the current row.
    ''' </summary>
    Private Sub grdLBBillHeader_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdLBBillHeader.KeyUp
        Me.Cursor = Cursors.WaitCursor
        Try
            If ModLogin.bg_Laptop = False Then
                wp_CheckRightsOnGridClick()
            End If

            If grdLBBillHeader.RowCount > 0 Then
                wl_BihID = grdLBBillHeader.Item(0, grdLBBillHeader.CurrentRow.Index).Value
                wp_Retrieve()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Cancelling needs a loaded bill, and wf_CheckCancelBill must return 0. Any nonzero result is
    ''' reported as a payment already made.
    ''' </summary>
    Private Sub btnCancelLBBill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelLBBill.Click
        Dim objfrmCancelLBBill As New frmCancelLBBill
        Try
            If wl_BihID = 0 Then
                MsgBox("Please select a Bill. ", MsgBoxStyle.Exclamation, "Please select a Bill")
                Exit Sub
            End If

            If Not wf_CheckCancelBill() = 0 Then
                MsgBox("Payment has already done for the selected Bill." + ControlChars.CrLf + "Hence, selected Bill cannot be cancelled. ", MsgBoxStyle.Critical, "Bill cannot be cancelled.")
                Exit Sub
            End If

            objfrmCancelLBBill.BillHeaderID = wl_BihID
            objfrmCancelLBBill.DCHeaderID = wl_DchID
            objfrmCancelLBBill.CustomerID = wl_CusID
            objfrmCancelLBBill.ShowDialog()

            ' A non-empty remark left in the closed dialog is taken to mean the cancellation went
            ' through. The dialog's controls are still readable here because the form was only
            ' hidden, not disposed.
            If objfrmCancelLBBill.txtCancelRemarks.Text <> "" Then
                lblCancelTitle.Visible = True
                lblCancelRemarks.Visible = True
                lblCancelRemarks.Text = "Cancelled Date : " + objfrmCancelLBBill.dtpCancelDate.Text + ControlChars.CrLf + "Cancelled Reason : " + ControlChars.CrLf + objfrmCancelLBBill.txtCancelRemarks.Text
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            objfrmCancelLBBill = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' PageUp and PageDown step the bill number by one and load that bill. Val turns text it cannot
    ''' read into 0, so PageUp on "abc" gives 1 and PageDown gives -1.
    ''' </summary>
    Private Sub txtLBBillNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtLBBillNo.KeyDown
        Try
            Select Case e.KeyValue

                Case Keys.PageUp
                    txtLBBillNo.Text = Val(txtLBBillNo.Text) + 1
                    ' Guards the CLng conversion. The stepped result is always numeric, so this
                    ' check cannot fail after Val.
                    If IsNumeric(txtLBBillNo.Text) = True Then
                        wl_BillNumber = CLng(txtLBBillNo.Text)
                        wp_RetrieveFromBillNo()
                        txtLBBillNo.SelectAll()
                    End If

                Case Keys.PageDown
                    txtLBBillNo.Text = Val(txtLBBillNo.Text) - 1
                    If IsNumeric(txtLBBillNo.Text) = True Then
                        wl_BillNumber = CLng(txtLBBillNo.Text)
                        wp_RetrieveFromBillNo()
                        txtLBBillNo.SelectAll()
                    End If
            End Select

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub txtLBBillNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLBBillNo.KeyPress
        Try
            ' Character code 13 is the Enter key. Pressing Enter loads the typed number only if it
            ' is numeric.
            If Asc(e.KeyChar) = 13 Then
                If IsNumeric(txtLBBillNo.Text) = True Then
                    wl_BillNumber = CLng(txtLBBillNo.Text)
                    wp_RetrieveFromBillNo()
                    txtLBBillNo.SelectAll()
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Builds a filtered bill list. The base query is limited to the current department, year and
    ''' billing type 2. ClsConditionBuilder then appends an equality on the date when the date
    ''' picker is checked, and a Contains on the name when one is typed.
    ''' </summary>
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Dim lobjclsConBuilder As New ClsConditionBuilder
        Dim lstrSQL As String
        Try
            lstrSQL = "SELECT BillHeader.bihId, BillHeader.dchID, BillHeader.bihNumber, BillHeader.bihDate, BillHeader.bihName " + _
                      "FROM BillHeader " + _
                      "WHERE depID = " + CStr(ObjectForm.comm_lw_depID) + " AND YearID= " + CStr(ObjectForm.comm_lw_YearID) + " AND BillHeader.bihBillingType_lstID = 2 "

            lobjclsConBuilder.BaseQuery = lstrSQL

            If dtpSBillDate.Checked = True Then
                lobjclsConBuilder.Add("BillHeader.bihDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, dtpSBillDate.Value, Nothing, True)
            End If
            If txtSBillingName.Text <> "" Then
                ' A name with special characters sets an error on the text box and stops the
                ' search. The grid keeps its previous contents in that case.
                If BasCommon.HasSpecialChr(txtSBillingName.Text) = True Then
                    epLBBill.SetError(txtSBillingName, "A search string cannot contain any of the following characters:" + ControlChars.CrLf + "',*,[,]")
                    Exit Sub
                Else
                    epLBBill.SetError(txtSBillingName, "")
                    lobjclsConBuilder.Add("BillHeader.bihName", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSBillingName.Text, Nothing, True)
                End If
            Else : epLBBill.SetError(txtSBillingName, "")
            End If


            lstrSQL = lobjclsConBuilder.GetQuery
            ' Search results are sorted by date, newest first, and have no row limit. The default
            ' list shows the ten highest bill numbers instead.
            lstrSQL = lstrSQL + " ORDER BY bihDate DESC"
            grdLBBillHeader.DataSource = clsDataStore.Access.FillStatement(lstrSQL)
            grdLBBillHeader.ClearSelection()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            lstrSQL = Nothing
            lobjclsConBuilder = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Restores the default list and clears any search-name error left by btnSearch_Click.
    ''' </summary>
    Private Sub btnShowAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowAll.Click
        Try

            wp_FillGridLBBillHeader()
            epLBBill.SetError(txtSBillingName, "")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    ''' <summary>
    ''' Clears the global ObjectForm reference to this form when the form closes.
    ''' </summary>
    Private Sub frmLocalBilling_Bill_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            ObjectForm.objfrmLBBill = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Toolbar counterpart of btnCancelLBBill_Click, with the same checks, dialog and label update.
    ''' </summary>
    Private Sub tsbcancelbill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbcancelbill.Click
        Dim objfrmCancelLBBill As New frmCancelLBBill
        Try
            If wl_BihID = 0 Then
                MsgBox("Please select a Bill. ", MsgBoxStyle.Exclamation, "Please select a Bill")
                Exit Sub
            End If

            If Not wf_CheckCancelBill() = 0 Then
                MsgBox("Payment has already done for the selected Bill." + ControlChars.CrLf + "Hence, selected Bill cannot be cancelled. ", MsgBoxStyle.Critical, "Bill cannot be cancelled.")
                Exit Sub
            End If

            objfrmCancelLBBill.BillHeaderID = wl_BihID
            objfrmCancelLBBill.DCHeaderID = wl_DchID
            objfrmCancelLBBill.CustomerID = wl_CusID
            objfrmCancelLBBill.ShowDialog()

            If objfrmCancelLBBill.txtCancelRemarks.Text <> "" Then
                lblCancelTitle.Visible = True
                lblCancelRemarks.Visible = True
                lblCancelRemarks.Text = "Cancelled Date : " + objfrmCancelLBBill.dtpCancelDate.Text + ControlChars.CrLf + "Cancelled Reason : " + ControlChars.CrLf + objfrmCancelLBBill.txtCancelRemarks.Text
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            objfrmCancelLBBill = Nothing
        End Try
    End Sub

#Region "Procedures"
    ''' <summary>
    ''' Reads the current department's depLBBill_IsAuto flag. The bill-series label and text box are
    ''' shown only when the flag is True.
    ''' </summary>
    Private Sub wp_CheckBillSeries()
        Dim llo_BillSeries As Boolean
        Dim str_qry As String
        Try
            str_qry = "SELECT depLBBill_IsAuto FROM Department WHERE depID = " + CStr(ObjectForm.comm_lw_depID)
            llo_BillSeries = clsDataStore.Access.GetSingleValue(str_qry)
            If llo_BillSeries = True Then
                lblBillSeries.Visible = True
                txtBillSeries.Visible = True
            Else
                lblBillSeries.Visible = False
                txtBillSeries.Visible = False
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            llo_BillSeries = False
            str_qry = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Loads the ten bills with the highest bill numbers for the current department and year,
    ''' billing type 2 only.
    ''' </summary>
    Private Sub wp_FillGridLBBillHeader()
        Dim lstrSQL As String
        Try
            lstrSQL = "SELECT TOP 10 BillHeader.bihId, BillHeader.dchID, BillHeader.bihNumber, BillHeader.bihDate, BillHeader.bihName " + _
                      "FROM BillHeader " + _
                      "WHERE depID = " + CStr(ObjectForm.comm_lw_depID) + " AND YearID = " + CStr(ObjectForm.comm_lw_YearID) + " AND bihBillingType_lstID = 2 ORDER BY bihNumber DESC"

            grdLBBillHeader.DataSource = clsDataStore.Access.FillStatement(lstrSQL)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            lstrSQL = Nothing
        End Try
    End Sub


    ''' <summary>
    ''' Fills odt_BillDetails in one of three modes. Mode 1 loads the unbilled lines (BidID 0) of
    ''' wl_DchID, with quantity 0, the rate taken from poDetail and a placeholder amount of 0.01.
    ''' Mode 2 unions the saved lines of wl_BihID with those unbilled lines. Mode 3 loads only the
    ''' saved lines.
    ''' </summary>
    Private Sub wp_FillGridLBBillDetails(ByVal SelectQuery As Long)

        Dim lstr_sql As String = ""
        Dim lo_Row As DataRow

        Try

            Select Case SelectQuery
                Case 1
                    lstr_sql = " SELECT 0 as bidID, 0 as bihID, dd.dcdId, dd.proId, 0 as bidQty, p.proName,po.podRate as bidRate,0.01 as bidAmount,dd.srnID,s.srnSerialNumber, '' as YN" + _
                                " FROM (((dcDetail AS dd LEFT JOIN Product as p on dd.proId = p.proId) LEFT JOIN SerialNo as s on dd.srnID = s.srnID) LEFT JOIN poDetail  as po  on dd.podID = po.podID) " + _
                                "WHERE dd.BidID = 0 AND dd.dchID = " + CStr(wl_DchID)

                Case 2
                    ' Both halves of the UNION ALL list their columns in the same order, bidRate,
                    ' bidAmount, srnID, proName. The rows therefore line up by position.
                    lstr_sql = " SELECT BillDetails.bidID, BillDetails.bihID, BillDetails.dcdID, BillDetails.proID, BillDetails.bidQty, BillDetails.bidRate, BillDetails.bidAmount, dcDetail.srnID, Product.proName, SerialNo.srnSerialNumber, '' as YN " + _
                                "FROM ((BillDetails LEFT JOIN dcDetail ON BillDetails.dcdID = dcDetail.dcdID) LEFT JOIN Product ON BillDetails.proID = Product.proID) LEFT JOIN SerialNo ON dcDetail.srnID = SerialNo.srnID " + _
                                "WHERE bihID = " + CStr(wl_BihID) + " UNION ALL SELECT 0 as bidID, 0 as bihID, dd.dcdId, dd.proId, 0 as bidQty,po.podRate as bidRate,0.01 as bidAmount,dd.srnID,p.proName,s.srnSerialNumber, '' as YN " + _
                                "FROM (((dcDetail AS dd LEFT JOIN Product as p on dd.proId = p.proId) LEFT JOIN SerialNo as s on dd.srnID = s.srnID) LEFT JOIN poDetail  as po on dd.podID = po.podID) " + _
                                "WHERE dd.BidID = 0 AND dd.dchID = " + CStr(wl_DchID)

                Case 3
                    lstr_sql = " SELECT BillDetails.bidID, BillDetails.bihID, BillDetails.dcdID, BillDetails.proID, BillDetails.bidQty, BillDetails.bidRate, BillDetails.bidAmount, dcDetail.srnID, Product.proName, SerialNo.srnSerialNumber, '' as YN " + _
                            "FROM ((BillDetails LEFT JOIN dcDetail ON BillDetails.dcdID = dcDetail.dcdID) LEFT JOIN Product ON BillDetails.proID = Product.proID) LEFT JOIN SerialNo ON dcDetail.srnID = SerialNo.srnID " + _
                            "WHERE bihID = " + CStr(wl_BihID) + ""

            End Select

            ' Results go into the shared odt_BillDetails, which
            ' cboDCNumber_SelectionChangeCommitted clears before calling mode 1.
            clsDataStore.Access.FillStatement(lstr_sql, odt_BillDetails)

            ' Example: a saved line with bidID 57 gets YN "Y" and is later locked against
            ' re-rating in the grid. A pending line with bidID 0 keeps its empty YN.
            For Each lo_Row In odt_BillDetails.Rows
                If lo_Row("bidID") <> 0 Then
                    lo_Row("YN") = "Y"
                End If
            Next

            grdLBDetails.DataSource = odt_BillDetails

            If SelectQuery = 1 Then
                wp_AddTblStyDet1()
            ElseIf SelectQuery = 2 Then
                wp_AddTblStyDet1()
            Else
                wp_AddTblStyDet1()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            lstr_sql = Nothing
            lo_Row = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Loads the non-stock lines of wl_BihID into the shared odt_Others and binds them to the grid.
    ''' The first column, bidoID, is hidden.
    ''' </summary>
    Private Sub wp_FillGridOthers()
        Dim lstr_sql As String
        Try
            lstr_sql = "SELECT BillDetailsOthers.bidoID, BillDetailsOthers.bihID, BillDetailsOthers.nproID, ProductNonStock.nproName, BillDetailsOthers.bidoDescription, BillDetailsOthers.bidoQty, BillDetailsOthers.bidoRate, BillDetailsOthers.bidoAmount " + _
                        "FROM BillDetailsOthers LEFT JOIN ProductNonStock ON BillDetailsOthers.nproID = ProductNonStock.nproID " + _
                        "WHERE BillDetailsOthers.bihID = " + CStr(wl_BihID)
            clsDataStore.Access.FillStatement(lstr_sql, odt_Others)
            grdBillOthers.DataSource = odt_Others
            grdBillOthers.Columns(0).Visible = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            lstr_sql = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Lists the dcHeaders of billing type 2 that are not cancelled and still have a dcDetail line
    ''' with BidID 0. Because the filter is on dcd.BidID, a header with no detail lines is left out.
    ''' </summary>
    Private Sub wp_FillComboPendingBills()
        Dim lstrSQL As String
        Try
            ' The display text is the dcHeader number converted to a string, a space, then the
            ' delivery name. DISTINCT collapses the repeated rows produced by the detail join.
            lstrSQL = "SELECT DISTINCT dch.dchID," + ClsFieldParser.ConvertToString("dch.dchNumber") + "+' '+ dch.dchDeliveryName as BillingName " + _
                      "FROM ((dcHeader as dch LEFT JOIN dcDetail as dcd on dch.dchID=dcd.dchID) LEFT JOIN PoHeader AS poh on dch.pohID=poh.pohID) " + _
                      "WHERE dch.dchBillingType_LstID= 2 And dcd.BidID = 0 AND dch.dchCancelledDate IS NULL"
            cboDCNumber.DataSource = clsDataStore.Access.FillStatement(lstrSQL)
            cboDCNumber.DisplayMember = "BillingName"
            cboDCNumber.ValueMember = "dchID"
            ' The index is reset to -1 so nothing is preselected. SelectionChangeCommitted then
            ' fires only when the user picks an entry.
            If cboDCNumber.Items.Count > 0 Then
                cboDCNumber.SelectedIndex = -1
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            lstrSQL = Nothing
        End Try
    End Sub

#End Region
End Class
End Namespace
