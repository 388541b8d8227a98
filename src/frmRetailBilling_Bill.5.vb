' Saves and reloads a bill's line items, extra charges, taxes and terms, and keeps the customer's
' running billed total in step with the bill amount. Each save routine walks one DataTable, copies
' the current bill key wl_BihID into its rows and builds SQL text from the row values. Writes go
' through OAccessTrans, while reads go through clsDataStore.Access. The Add routines insert rows
' for a bill just created. The Update routines use each row's ID column to choose between insert
' (0), update (positive) and, for taxes and terms flagged IsDeleted, delete. wl_BihID must already
' hold the bill's key before any of these routines runs.
Namespace Organizer
Partial Public Class frmRetailBilling_Bill
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    ''' <summary>
    ''' Saves each ticked line item not yet saved, then links its delivery-detail and serial-number
    ''' rows to the new BillDetails key.
    ''' </summary>
    Private Sub wp_AddBillDetails()
        Dim lo_row As DataRow
        Dim ls_SQL As String
        Dim ll_bidID As Long
        Dim ll_dcdID As Long
        Dim ll_proID As Long
        Dim ll_srnID As Long
        Dim ld_Rate As Double
        Try
            For Each lo_row In odt_BillDetails.Rows
                ' Only rows marked "Y" whose bidID is still 0 are inserted. Writing the new key
                ' back into bidID makes a later pass skip the row instead of inserting it twice.
                If lo_row.Item("YN") = "Y" And lo_row.Item("bidID") = 0 Then
                    lo_row.Item("bihID") = wl_BihID
                    ll_dcdID = lo_row.Item("dcdID")
                    ll_srnID = lo_row.Item("srnID")
                    ll_proID = lo_row.Item("proID")
                    ld_Rate = lo_row.Item("bidRate")
                    ' Quantity is fixed at 1 and amount equals rate, so a rate of 250 stores qty 1
                    ' and amount 250. The value InsertStatement returns is taken as the new row's
                    ' key.
                    ll_bidID = OAccessTrans.InsertStatement("INSERT INTO BillDetails(bihID,dcdID,proID,bidQty,bidRate,bidAmount) VALUES(" & wl_BihID & "," & ll_dcdID & "," & ll_proID & ",1," & ld_Rate & "," & ld_Rate & ")")
                    lo_row.Item("bidID") = ll_bidID
                    ' Both UPDATEs reuse the key just inserted, so they must run after the INSERT.
                    ls_SQL = "UPDATE dcDetail SET bidID = " & ll_bidID & " WHERE dcdID = " & ll_dcdID & ""
                    OAccessTrans.UpdateStatement(ls_SQL)
                    ls_SQL = "UPDATE SerialNo SET bidID = " & ll_bidID & " WHERE srnID = " & ll_srnID & ""
                    OAccessTrans.UpdateStatement(ls_SQL)
                End If
            Next
        Catch ex As Exception
            Throw ex
        Finally
            lo_row = Nothing
            ls_SQL = Nothing
            ll_bidID = 0
            ll_dcdID = 0
            ll_proID = 0
            ll_srnID = 0
            ld_Rate = 0
        End Try
    End Sub

    ''' <summary>
    ''' Inserts every row of odt_Others with no ID or deleted check, so it fits only a bill whose
    ''' extra charges have not been stored yet.
    ''' </summary>
    Private Sub wp_AddOtherDetails()
        Dim ls_bidoDescription As String
        Dim lo_row As DataRow
        Try
            For Each lo_row In odt_Others.Rows
                lo_row.Item("bihID") = wl_BihID
                ls_bidoDescription = lo_row.Item("bidoDescription")
                ' Single quotes in the description are doubled so the text stays inside its SQL
                ' string literal; for example, it's becomes it''s.
                OAccessTrans.InsertStatement("INSERT INTO BillDetailsOthers (bihID,nproID,bidoDescription,bidoQty,bidoRate,bidoAmount) " & _
                                             " VALUES(" & wl_BihID & "," & lo_row.Item("nproID") & "," & "'" & ls_bidoDescription.Replace("'", "''") & "'," & "" & lo_row.Item("bidoQty") & "," & "" & lo_row.Item("bidoRate") & "," & "" & lo_row.Item("bidoAmount") & ")")
            Next
        Catch ex As Exception
            Throw ex
        Finally
            lo_row = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Inserts the tax rows not flagged IsDeleted. A tax removed before the first save is therefore
    ''' never stored.
    ''' </summary>
    Private Sub wp_AddTax()
        Dim lo_row As DataRow
        Try
            For Each lo_row In odt_Tax.Rows
                If lo_row.Item("IsDeleted") = False Then
                    lo_row.Item("bihID") = wl_BihID
                    ' Convert.ToString turns a DBNull taxable-item value into an empty string
                    ' before the quotes are doubled.
                    OAccessTrans.InsertStatement("INSERT INTO BillTax (bihID,taxID,btTaxableItem,btTaxableAmount,btPercentage,btAmount) " & _
                                             " VALUES(" & wl_BihID & "," & lo_row.Item("taxID") & "," & "'" & Convert.ToString(lo_row.Item("btTaxableItem")).Replace("'", "''") & "'," & "" & lo_row.Item("btTaxableAmount") & _
                                             "," & "" & lo_row.Item("btPercentage") & "," & "" & lo_row.Item("btAmount") & ")")
                End If
            Next
        Catch ex As Exception
            Throw ex
        Finally
            lo_row = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Inserts the terms not flagged IsDeleted, with the same quote doubling as the other text
    ''' columns.
    ''' </summary>
    Private Sub wp_AddTermsAndConditions()
        Dim lo_row As DataRow
        Try
            For Each lo_row In odt_TermsConditions.Rows
                If lo_row.Item("IsDeleted") = False Then
                    lo_row.Item("bihID") = wl_BihID
                    OAccessTrans.InsertStatement("INSERT INTO BillTerms(bihID,btcDescription) VALUES(" & wl_BihID & ",'" & Convert.ToString(lo_row.Item("btcDescription")).Replace("'", "''") & "')")
                End If
            Next
        Catch ex As Exception
            Throw ex
        Finally
            lo_row = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Resets the form for a new bill. Rights checks run only when bg_Laptop is False, and any
    ''' error is shown in a message box instead of being passed on.
    ''' </summary>
    Private Sub wp_New()
        Try
            If bg_Laptop = False Then
                wp_CheckRightsOnNew()
                wp_CheckRightsOnLoad()
            End If
            ' Zeroing the bill key before clearing means later routines see no current bill.
            wl_BihID = 0
            wp_Clear()
            wp_FillComboPendingBills()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Loads the customer's stored billed total and takes away the amount now in the box, leaving
    ''' the total without this bill. For example, a stored total of 1500 with 200 in the box leaves
    ''' 1300.
    ''' </summary>
    Private Sub wp_RetCusBillAmount()
        Dim ls_SQL As String
        Try
            ls_SQL = "SELECT cusBilledAmount FROM Customer WHERE cusID = " & wl_CusID
            wd_CusBilledAmount = clsDataStore.Access.GetSingleValue(ls_SQL)
            If Trim(txtBilledAmount.Text) = "" Then
                wd_BilledAmount = 0
            Else
                wd_BilledAmount = txtBilledAmount.Text
            End If
            ' On error, the exception goes back to the caller, whose handler shows the message.
            wd_CusBilledAmount = wd_CusBilledAmount - wd_BilledAmount
        Catch ex As Exception
            Throw ex
        Finally
            ls_SQL = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Reloads odt_Tax from the saved rows of the current bill. The LEFT JOIN keeps BillTax rows
    ''' whose taxID has no Tax row, leaving taxName and taxAddDeduct null. Errors are shown here,
    ''' not rethrown.
    ''' </summary>
    Private Sub wp_FillGridTaxDetails()
        Dim ls_SQL As String
        Try
            ls_SQL = "SELECT BillTax.btId, BillTax.bihID, BillTax.taxID, Tax.taxName, BillTax.btTaxableItem, BillTax.btTaxableAmount, " & _
                                          "BillTax.btPercentage, BillTax.btAmount, Tax.taxAddDeduct FROM BillTax LEFT JOIN Tax ON BillTax.taxID = Tax.taxId " & _
                                          "WHERE bihID = " & wl_BihID
            clsDataStore.Access.FillStatement(ls_SQL, odt_Tax)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ls_SQL = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the saved terms and shows their count on the button, so 3 rows give "Terms and
    ''' Conditions (3)".
    ''' </summary>
    Private Sub wp_FillGridTACDetails()
        Dim ls_SQL As String
        Try
            ls_SQL = "SELECT * FROM BillTerms WHERE bihID = " & wl_BihID
            clsDataStore.Access.FillStatement(ls_SQL, odt_TermsConditions)
            btnTermsAndCondition.Text = "Terms and Conditions (" & odt_TermsConditions.Rows.Count & ")"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ls_SQL = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' A bidoID of 0 means the row is new and is inserted. A positive bidOID rewrites the stored
    ''' row, including its bihID. A negative ID matches neither branch and is skipped, and no row is
    ''' ever deleted here.
    ''' </summary>
    Private Sub wp_UpdateOtherDetails()
        Dim ls_bidoDescription As String
        Dim lo_row As DataRow
        Try
            For Each lo_row In odt_Others.Rows
                If lo_row.Item("bidoID") = 0 Then
                    ls_bidoDescription = lo_row.Item("bidoDescription")
                    OAccessTrans.InsertStatement("INSERT INTO BillDetailsOthers(bihID,nproID, bidoDescription,bidoQty,bidoRate,bidoAmount) " & _
                                            "VALUES (" & wl_BihID & "," & lo_row.Item("nproID") & "," & "'" & ls_bidoDescription.Replace("'", "''") & "'," & lo_row.Item("bidoQty") & "," & "" & lo_row.Item("bidoRate") & "," & lo_row.Item("bidoAmount") & ")")
                ElseIf lo_row.Item("bidoID") > 0 Then
                    ls_bidoDescription = lo_row.Item("bidoDescription")
                    OAccessTrans.UpdateStatement("UPDATE BillDetailsOthers SET bihID = " & wl_BihID & "," & _
                                            " nproID = " & lo_row.Item("nproID") & "," & _
                                            " bidoDescription = '" & ls_bidoDescription.Replace("'", "''") & "'," & _
                                            " bidoQty = " & lo_row.Item("bidoQty") & "," & _
                                            " bidoRate = " & lo_row.Item("bidoRate") & "," & _
                                            " bidoAmount = " & lo_row.Item("bidoAmount") & " " & _
                                            " WHERE bidoID = " & lo_row.Item("bidoID") & "")

                End If
            Next
        Catch ex As Exception
            Throw ex
        Finally
            lo_row = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Flagged rows with a positive btId are deleted. Flagged rows never saved (btId 0) are simply
    ''' skipped. Unflagged rows are inserted when btID is 0 and updated when it is positive.
    ''' </summary>
    Private Sub wp_UpdateTaxDetails()
        Dim lo_row As DataRow
        Try
            For Each lo_row In odt_Tax.Rows
                If lo_row.Item("IsDeleted") = True Then
                    If lo_row.Item("btId") > 0 Then
                        OAccessTrans.DeleteStatement("DELETE FROM BillTax WHERE btId = " & lo_row.Item("btID"))
                    End If
                Else

                    If lo_row.Item("btID") = 0 Then
                        OAccessTrans.InsertStatement("INSERT INTO BillTax (bihID,taxID,btTaxableItem,btTaxableAmount,btPercentage,btAmount) " & _
                                                 " VALUES(" & wl_BihID & "," & lo_row.Item("taxID") & "," & "'" & Convert.ToString(lo_row.Item("btTaxableItem")).Replace("'", "''") & "'," & "" & lo_row.Item("btTaxableAmount") & _
                                                 "," & "" & lo_row.Item("btPercentage") & "," & "" & lo_row.Item("btAmount") & ")")
                    ElseIf lo_row.Item("btID") > 0 Then
                        ' The update leaves bihID unchanged and rewrites only the tax fields,
                        ' matched by btID.
                        OAccessTrans.UpdateStatement("UPDATE BillTax SET " & _
                                                " taxID = " & lo_row.Item("taxID") & "," & _
                                                " btTaxableItem = '" & Convert.ToString(lo_row.Item("btTaxableItem")).Replace("'", "''") & "'," & _
                                                " btTaxableAmount = " & lo_row.Item("btTaxableAmount") & "," & _
                                                " btPercentage = " & lo_row.Item("btPercentage") & "," & _
                                                " btAmount = " & lo_row.Item("btAmount") & " " & _
                                                " WHERE btID = " & lo_row.Item("btID") & "")
                    End If
                End If
            Next
        Catch ex As Exception
            Throw ex
        Finally
            lo_row = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Follows the same delete, insert or update choice as wp_UpdateTaxDetails, keyed on btcID.
    ''' </summary>
    Private Sub wp_UpdateTermsDetails()
        Dim lo_row As DataRow
        Try
            For Each lo_row In odt_TermsConditions.Rows
                If lo_row.Item("IsDeleted") = True Then
                    If lo_row.Item("btcId") > 0 Then
                        OAccessTrans.DeleteStatement("DELETE FROM BillTerms WHERE btcId = " & lo_row.Item("btcID"))
                    End If
                Else
                    If lo_row.Item("btcID") = 0 Then
                        OAccessTrans.InsertStatement("INSERT INTO BillTerms(bihID,btcDescription) VALUES(" & wl_BihID & ",'" & Convert.ToString(lo_row.Item("btcDescription")).Replace("'", "''") & "')")
                    ElseIf lo_row.Item("btcID") > 0 Then
                        ' Unlike the insert above, this takes bihID from the row itself rather
                        ' than from wl_BihID.
                        OAccessTrans.UpdateStatement("UPDATE BillTerms SET bihID = " & lo_row.Item("bihID") & "," & _
                                                     " btcDescription = '" & Convert.ToString(lo_row.Item("btcDescription")).Replace("'", "''") & "'" & _
                                                     " WHERE btcID = " & lo_row.Item("btcID") & "")
                    End If
                End If

            Next
        Catch ex As Exception
            Throw ex
        Finally
            lo_row = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Adds the box amount back to wd_CusBilledAmount, rounds to 2 places and stores it on the
    ''' customer. It relies on wd_CusBilledAmount already holding the total without this bill, as
    ''' wp_RetCusBillAmount leaves it.
    ''' </summary>
    Private Sub wp_EditCusBilledAmount()
        Dim ls_SQL As String
        Try
            ' As in wp_RetCusBillAmount, a blank or space-only box counts as zero.
            If Trim(txtBilledAmount.Text) = "" Then
                wd_BilledAmount = 0
            Else
                wd_BilledAmount = txtBilledAmount.Text
            End If
            ' Continuing the example, 1300 with 250 now in the box stores 1550.
            wd_CusBilledAmount = Math.Round(wd_CusBilledAmount + wd_BilledAmount, 2)
            ls_SQL = "UPDATE Customer SET cusBilledAmount = " & wd_CusBilledAmount & " WHERE cusID = " & wl_CusID
            OAccessTrans.UpdateStatement(ls_SQL)
        Catch ex As Exception
            Throw ex
        Finally
            ls_SQL = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Returns how many Payment rows with payBillType 1 refer to the current bill; 0 means none.
    ''' </summary>
    Private Function wf_CheckCancelBill() As Long
        Dim ls_SQL As String
        Try
            ls_SQL = "SELECT count(bihID) FROM Payment WHERE bihID = " & wl_BihID & " AND payBillType = 1"
            wf_CheckCancelBill = clsDataStore.Access.GetSingleValue(ls_SQL)
        Catch ex As Exception
            ' On error, the exception goes back to the caller, whose handler shows the message.
            Throw ex
        Finally
            ls_SQL = Nothing
        End Try
    End Function

End Class
End Namespace
