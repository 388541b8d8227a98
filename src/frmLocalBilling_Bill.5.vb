' Saves and reloads the detail parts of a bill: line items, other charges, taxes, and terms and
' conditions. Each part is held in its own DataTable and written through OAccessTrans under the
' bill header id kept in wl_BihID. The add methods insert the rows of a new bill. The update
' methods choose insert, update or delete per row from its key, where 0 means not yet stored, and
' from its IsDeleted flag. The customer's billed total is handled in two steps: the current bill
' amount is taken out when it is read and the edited amount is added back when it is saved. Save
' errors are rethrown to the caller, while errors from reading or starting a new bill are shown in
' a message box.
Namespace Organizer
Partial Public Class frmLocalBilling_Bill
    Inherits System.Windows.Forms.Form

#Region "Variable Declaration"
#End Region

#Region "Methods"

#Region "Add Methods"
    ''' <summary>
    ''' Inserts only rows that are ticked (YN = "Y") and not yet stored (bidID = 0), under the
    ''' header id already in wl_BihID. Each line is saved with quantity 1, so its amount equals its
    ''' rate. For example, a rate of 250 is stored as qty 1, rate 250, amount 250.
    ''' </summary>
    Private Sub wp_AddBillDetails()
        Dim wl_BidID As Long
        Dim wd_BidRate As Double
        Dim wl_dcdID As Long
        Dim wl_srnID As Long
        Dim wl_ProID As Long
        Dim ws_Update As String
        Dim wd_DataRow As DataRow
        Try
            For Each wd_DataRow In odt_BillDetails.Rows
                If wd_DataRow("YN") = "Y" And wd_DataRow("bidID") = 0 Then
                    wd_DataRow("bihID") = wl_BihID
                    wl_dcdID = wd_DataRow("dcdID")
                    wl_srnID = wd_DataRow("srnID")
                    wl_ProID = wd_DataRow("proID")
                    wd_BidRate = wd_DataRow("bidRate")
                    ' InsertStatement returns the new key. Writing that key back to the row makes
                    ' it non-zero, so a later pass over the table skips this row instead of
                    ' inserting it twice.
                    wl_BidID = OAccessTrans.InsertStatement("INSERT INTO BillDetails(bihID,dcdID,proID,bidQty,bidRate,bidAmount) VALUES(" & wl_BihID & "," & wl_dcdID & "," & wl_ProID & ",1," & wd_BidRate & "," & wd_BidRate & ")")
                    wd_DataRow("bidID") = wl_BidID
                    ' Links the source detail row and the serial number row to the new bill line,
                    ' using the ids read from the same grid row.
                    ws_Update = "UPDATE dcDetail SET bidID = " & wl_BidID & " WHERE dcdID = " & wl_dcdID & ""
                    OAccessTrans.UpdateStatement(ws_Update)
                    ws_Update = "UPDATE SerialNo SET bidID = " & wl_BidID & " WHERE srnID = " & wl_srnID & ""
                    OAccessTrans.UpdateStatement(ws_Update)
                End If
            Next wd_DataRow
        Catch ex As Exception
            ' Rethrows so the caller sees a failed save and can stop the remaining writes.
            Throw ex
        Finally
            wd_DataRow = Nothing
            ws_Update = Nothing
            wl_BidID = 0
            wl_dcdID = 0
            wl_ProID = 0
            wl_srnID = 0
            wd_BidRate = 0
        End Try
    End Sub
#End Region

#Region "AddOtherDetails"
    ''' <summary>
    ''' Inserts every row of odt_Others with no filter, so it should run only for a bill whose other
    ''' charges have not been stored yet.
    ''' </summary>
    Private Sub wp_AddOtherDetails()
        Dim ws_Description As String
        Dim wd_DataRow As DataRow
        Try
            For Each wd_DataRow In odt_Others.Rows
                wd_DataRow("bihID") = wl_BihID
                ws_Description = wd_DataRow("bidoDescription")
                ' Single quotes in the description are doubled to keep the SQL text literal
                ' intact. The numeric columns are concatenated as they are.
                OAccessTrans.InsertStatement("INSERT INTO BillDetailsOthers (bihID,nproID,bidoDescription,bidoQty,bidoRate,bidoAmount) " & _
                                                " VALUES(" & wl_BihID & "," & wd_DataRow("nproID") & ",'" & ws_Description.Replace("'", "''") & "'," & _
                                                wd_DataRow("bidoQty") & "," & wd_DataRow("bidoRate") & "," & wd_DataRow("bidoAmount") & ")")
            Next wd_DataRow
        Catch ex As Exception
            Throw ex
        Finally
            wd_DataRow = Nothing
        End Try
    End Sub
#End Region

#Region "AddTax"
    ''' <summary>
    ''' Skips rows flagged IsDeleted, since a new bill has nothing stored to delete.
    ''' </summary>
    Private Sub wp_AddTax()
        Dim wd_DataRow As DataRow
        Try
            For Each wd_DataRow In odt_Tax.Rows
                If wd_DataRow("IsDeleted") = False Then
                    wd_DataRow("bihID") = wl_BihID
                    ' ToString turns a DBNull taxable item into empty text before the quotes are
                    ' doubled.
                    OAccessTrans.InsertStatement("INSERT INTO BillTax (bihID,taxID,btTaxableItem,btTaxableAmount,btPercentage,btAmount) " & _
                                                    " VALUES(" & wl_BihID & "," & wd_DataRow("taxID") & ",'" & wd_DataRow("btTaxableItem").ToString().Replace("'", "''") & "'," & wd_DataRow("btTaxableAmount") & "," & wd_DataRow("btPercentage") & "," & wd_DataRow("btAmount") & ")")
                End If
            Next wd_DataRow
        Catch ex As Exception
            Throw ex
        Finally
            wd_DataRow = Nothing
        End Try
    End Sub
#End Region

#Region "Add Terms and Conditions Details"
    ''' <summary>
    ''' Like the tax insert, this writes only rows not flagged IsDeleted, each under wl_BihID.
    ''' </summary>
    Private Sub wp_AddTermsAndConditions()
        Dim wd_DataRow As DataRow
        Dim ws_tcDesc As String
        Try
            For Each wd_DataRow In odt_TermsConditions.Rows
                If wd_DataRow("IsDeleted") = False Then
                    wd_DataRow("bihID") = wl_BihID
                    ws_tcDesc = wd_DataRow("btcDescription")
                    OAccessTrans.InsertStatement("INSERT INTO BillTerms(bihID,btcDescription) VALUES(" & wl_BihID & ",'" & ws_tcDesc.Replace("'", "''") & "')")
                End If
            Next
        Catch ex As Exception
            Throw ex
        Finally
            wd_DataRow = Nothing
        End Try
    End Sub
#End Region

#Region "New"
    ''' <summary>
    ''' Resets the form for a fresh bill. The rights checks are skipped when bg_Laptop is True.
    ''' </summary>
    Private Sub wp_New()
        Try
            If bg_Laptop = False Then
                wp_CheckRightsOnNew()
                wp_CheckRightsOnLoad()
            End If
            ' A header id of 0 marks the form as holding an unsaved bill.
            wl_BihID = 0
            wp_Clear()
            wp_FillComboPendingBills()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "ORGANiZER")
        End Try
    End Sub
#End Region

#Region "RetCusAmount"
    ''' <summary>
    ''' Reads the customer's stored billed total and subtracts this bill's current amount, so the
    ''' total no longer counts this bill. A blank amount box counts as 0. For example, a stored 5000
    ''' with a bill of 1200 leaves 3800 in wd_CusBilledAmount.
    ''' </summary>
    Private Sub wp_RetCusBillAmount()
        Dim ws_Select As String
        Try
            ws_Select = "SELECT cusBilledAmount FROM Customer WHERE cusID = " & wl_CusID
            wd_CusBilledAmount = clsDataStore.Access.GetSingleValue(ws_Select)
            If Trim(txtBilledAmount.Text) = "" Then
                wd_BilledAmount = 0
            Else
                wd_BilledAmount = txtBilledAmount.Text
            End If
            wd_CusBilledAmount -= wd_BilledAmount
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "ORGANiZER")
        Finally
            ws_Select = Nothing
        End Try
    End Sub
#End Region

#Region "Fill Tax Grid Details"
    ''' <summary>
    ''' The LEFT JOIN keeps bill tax rows whose taxID has no match in Tax. Those rows get null
    ''' taxName and taxAddDeduct.
    ''' </summary>
    Private Sub wp_FillGridTaxDetails()
        Dim ws_Select As String
        Try
            ws_Select = "SELECT BillTax.btId, BillTax.bihID, BillTax.taxID, Tax.taxName, BillTax.btTaxableItem, BillTax.btTaxableAmount, BillTax.btPercentage, BillTax.btAmount, Tax.taxAddDeduct " & _
                                        "FROM BillTax LEFT JOIN Tax ON BillTax.taxID = Tax.taxId " & _
                                        "WHERE bihID = " & wl_BihID
            clsDataStore.Access.FillStatement(ws_Select, odt_Tax)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "ORGANiZER")
        Finally
            ws_Select = Nothing
        End Try
    End Sub
#End Region

#Region "Fill Terms And Conditions Grid Details"
    ''' <summary>
    ''' Loads the stored terms for the current header and shows their count on the button. For
    ''' example, 3 rows give "Terms and Conditions (3)".
    ''' </summary>
    Private Sub wp_FillGridTACDetails()
        Dim ws_Select As String
        Try
            ws_Select = "SELECT * FROM BillTerms WHERE bihID = " & wl_BihID
            clsDataStore.Access.FillStatement(ws_Select, odt_TermsConditions)
            btnTermsAndCondition.Text = "Terms and Conditions (" & odt_TermsConditions.Rows.Count & ")"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "ORGANiZER")
        Finally
            ws_Select = Nothing
        End Try
    End Sub
#End Region

#Region "Update Methods"

#Region "Update Other Details"
    ''' <summary>
    ''' Rows with bidoID 0 are inserted, and rows with a positive id are rewritten in full. Rows
    ''' with any other id are left alone, and this method deletes nothing.
    ''' </summary>
    Private Sub wp_UpdateOtherDetails()
        Dim wd_DataRow As DataRow
        Dim ws_Description As String
        Try
            For Each wd_DataRow In odt_Others.Rows
                If wd_DataRow("bidoID") = 0 Then
                    ws_Description = wd_DataRow("bidoDescription")
                    OAccessTrans.InsertStatement("INSERT INTO BillDetailsOthers(bihID,nproID, bidoDescription,bidoQty,bidoRate,bidoAmount)" & _
                                                    " VALUES (" & wl_BihID & "," & wd_DataRow("nproID") & ",'" & ws_Description.Replace("'", "''") & "'," & _
                                                    wd_DataRow("bidoQty") & "," & wd_DataRow("bidoRate") & "," & wd_DataRow("bidoAmount") & ")")
                ElseIf wd_DataRow("bidoID") > 0 Then
                    ws_Description = wd_DataRow("bidoDescription")
                    OAccessTrans.UpdateStatement("UPDATE BillDetailsOthers SET" & _
                                                    " bihID = " & wl_BihID & "," & _
                                                    " nproID = " & wd_DataRow("nproID") & "," & _
                                                    " bidoDescription = '" & ws_Description.Replace("'", "''") & "'," & _
                                                    " bidoQty = " & wd_DataRow("bidoQty") & "," & _
                                                    " bidoRate = " & wd_DataRow("bidoRate") & "," & _
                                                    " bidoAmount = " & wd_DataRow("bidoAmount") & " " & _
                                                    " WHERE bidoID = " & wd_DataRow("bidoID") & "")
                End If
            Next wd_DataRow
        Catch ex As Exception
            Throw ex
        Finally
            wd_DataRow = Nothing
        End Try
    End Sub
#End Region

#Region "Update Tax Details"
    ''' <summary>
    ''' A deleted row is removed from BillTax only if it was stored (btId &gt; 0). A row added and
    ''' deleted before saving is simply skipped. The update does not change bihID.
    ''' </summary>
    Private Sub wp_UpdateTaxDetails()
        Dim wd_DataRow As DataRow
        Try
            For Each wd_DataRow In odt_Tax.Rows
                If wd_DataRow("IsDeleted") = True Then
                    If wd_DataRow("btId") > 0 Then
                        OAccessTrans.DeleteStatement("DELETE FROM BillTax WHERE btId = " & wd_DataRow("btID"))
                    End If
                ElseIf wd_DataRow("btID") = 0 Then
                    OAccessTrans.InsertStatement("INSERT INTO BillTax (bihID,taxID,btTaxableItem,btTaxableAmount,btPercentage,btAmount)  VALUES(" & wl_BihID & "," & wd_DataRow("taxID") & ",'" & wd_DataRow("btTaxableItem").ToString().Replace("'", "''") & "'," & wd_DataRow("btTaxableAmount") & "," & wd_DataRow("btPercentage") & "," & wd_DataRow("btAmount") & ")")
                ElseIf wd_DataRow("btID") > 0 Then
                    OAccessTrans.UpdateStatement("UPDATE BillTax SET " & _
                                                 " taxID = " & wd_DataRow("taxID") & "," & _
                                                 " btTaxableItem = '" & wd_DataRow("btTaxableItem").ToString().Replace("'", "''") & "'," & _
                                                 " btTaxableAmount = " & wd_DataRow("btTaxableAmount") & "," & _
                                                 " btPercentage = " & wd_DataRow("btPercentage") & "," & _
                                                 " btAmount = " & wd_DataRow("btAmount") & " " & _
                                                 " WHERE btID = " & wd_DataRow("btID") & "")
                End If
            Next wd_DataRow
        Catch ex As Exception
            Throw ex
        Finally
            wd_DataRow = Nothing
        End Try
    End Sub
#End Region

#Region "Update Terms and Conditions Details"
    ''' <summary>
    ''' Applies the same delete, insert or update choice as the tax update, keyed on btcID. The
    ''' update sets bihID from the row itself rather than from wl_BihID.
    ''' </summary>
    Private Sub wp_UpdateTermsDetails()
        Dim wd_DataRow As DataRow
        Try
            Dim ws_Desc As String
            For Each wd_DataRow In odt_TermsConditions.Rows
                If wd_DataRow("IsDeleted") = True Then
                    If wd_DataRow("btcId") > 0 Then
                        OAccessTrans.DeleteStatement("DELETE FROM BillTerms WHERE btcId = " & wd_DataRow("btcID"))
                    End If
                ElseIf wd_DataRow("btcID") = 0 Then
                    ws_Desc = wd_DataRow("btcDescription")
                    OAccessTrans.InsertStatement("INSERT INTO BillTerms(bihID,btcDescription) VALUES(" & wl_BihID & ",'" & ws_Desc.Replace("'", "''") & "')")
                ElseIf wd_DataRow("btcID") > 0 Then
                    ws_Desc = wd_DataRow("btcDescription")
                    OAccessTrans.UpdateStatement("UPDATE BillTerms SET " & _
                                                 "bihID = " & wd_DataRow("bihID") & "," & _
                                                 " btcDescription = '" & ws_Desc.Replace("'", "''") & "'" & _
                                                 " WHERE btcID = " & wd_DataRow("btcID") & "")
                End If
            Next wd_DataRow
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
#End Region

#Region "EditCusBilledAmount"
    ''' <summary>
    ''' Adds the current amount to the total left by wp_RetCusBillAmount and writes the sum to the
    ''' customer. For example, 3800 plus an edited amount of 1500 stores 5300.
    ''' </summary>
    Private Sub wp_EditCusBilledAmount()
        Dim ws_Update As String
        Try
            If txtBilledAmount.Text = "" Then
                wd_BilledAmount = 0
            Else
                wd_BilledAmount = txtBilledAmount.Text
            End If
            wd_CusBilledAmount += wd_BilledAmount
            ' The new total is concatenated into the SQL text as it stands.
            ws_Update = "UPDATE Customer SET cusBilledAmount = " & wd_CusBilledAmount & " WHERE cusID = " & wl_CusID
            OAccessTrans.UpdateStatement(ws_Update)
        Catch ex As Exception
            Throw ex
        Finally
            ws_Update = Nothing
        End Try
    End Sub
#End Region

#End Region

#Region "CheckCancelBill"
    ''' <summary>
    ''' Counts this bill's Payment rows with payBillType 1. The result is 0 when there are none.
    ''' </summary>
    Private Function wf_CheckCancelBill() As Long
        Dim ws_Select As String
        Try
            ws_Select = "SELECT count(bihID) FROM Payment WHERE bihID = " & wl_BihID & " AND payBillType = 1"
            wf_CheckCancelBill = clsDataStore.Access.GetSingleValue(ws_Select)
            Return wf_CheckCancelBill
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "ORGANiZER")
            ' The payment count is unknown, so the bill is treated as paid and is not cancelled.
            Return 1
        Finally
            ws_Select = Nothing
        End Try
    End Function
#End Region

#End Region

End Class
End Namespace
