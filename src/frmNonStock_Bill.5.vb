' Code for the non-stock bill form: it builds in-memory tables for bill lines, taxes and terms,
' totals the selected lines and the non-deleted taxes into the amount boxes, and saves a bill
' through OAccessTrans. The save helpers share wl_NBihID, which must already hold the bill header
' id before wp_AddNSBillDetails, wp_AddTax and wp_AddTAC run, because each stamps it onto every
' row it inserts. wp_GetBillNo makes sure a LastNo counter row exists for the department and year
' and computes the next number into wl_NBillNumber, and wp_UpdateBillNo later writes that same
' number back. The save helpers rethrow errors to their caller, while the form-level helpers show
' them in a message box.
Option Strict Off
Option Explicit On

Imports CrystalDecisions.CrystalReports.Engine


Namespace Organizer
Partial Public Class frmNonStock_Bill
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region "--Class Level variables--"
#End Region


    ''' <summary>
    ''' Fills the billing name and address boxes from the purchase order linked to the delivery
    ''' challan in wl_NDchID.
    ''' </summary>
    Private Sub wp_RetBillingNameNAddress()
        Dim ls_SQL As String
        Dim dt As New DataTable
        Try
            ' With the LEFT JOIN, a challan with no matching purchase order still returns one row,
            ' but both columns are null, so both boxes are cleared.
            ls_SQL = "SELECT poHeaderNonStock.npohBillingName, poHeaderNonStock.npohBillingAddress FROM dcHeaderNonStock LEFT JOIN poHeaderNonStock ON dcHeaderNonStock.npohID = poHeaderNonStock.npohID WHERE dcHeaderNonStock.ndchID = " & wl_NDchID
            clsDataStore.Access.FillStatement(ls_SQL, dt)
            ' If no challan matches wl_NDchID, no row comes back and both boxes keep whatever text
            ' they already had.
            If dt.Rows.Count > 0 Then
                If dt.Rows(0).IsNull("npohBillingName") Then
                    Me.txtBillingName.Text = ""
                Else
                    Me.txtBillingName.Text = dt.Rows(0).Item("npohBillingName")
                End If
                If dt.Rows(0).IsNull("npohBillingAddress") Then
                    Me.txtBillingAddress.Text = ""
                Else
                    Me.txtBillingAddress.Text = dt.Rows(0).Item("npohBillingAddress")
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ls_SQL = Nothing
            dt = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Defines the columns of the three working tables and applies the view filters. Each table
    ''' gets an auto-increment Long primary key seeded at 1, so rows have a local identity before
    ''' they have database ids. The database id columns default to 0.
    ''' </summary>
    Private Sub wp_DataTable()
        Try
            'Bill Details Data Table
            odt_NBillDetails = New DataTable()
            odt_NBillDetails.Columns.Add().ColumnName = "NBidStaticID"
            odt_NBillDetails.Columns.Item("NBidStaticID").DataType = GetType(Long)
            ' The first row added gets key 1 and the next gets 2. These keys exist only in memory
            ' and are never written by the insert helpers.
            odt_NBillDetails.PrimaryKey = New DataColumn() {odt_NBillDetails.Columns.Item("NBidStaticID")}
            odt_NBillDetails.Columns.Item("NBidStaticID").AutoIncrement = True
            odt_NBillDetails.Columns.Item("NBidStaticID").AutoIncrementSeed = 1

            odt_NBillDetails.Columns.Add().ColumnName = "nbidID"
            odt_NBillDetails.Columns.Item("nbidID").DataType = GetType(Long)
            ' A 0 here marks a line that has not been inserted yet. wp_AddNSBillDetails inserts
            ' only rows whose nbidID is still 0, then stores the new id.
            odt_NBillDetails.Columns.Item("nbidID").DefaultValue = 0

            odt_NBillDetails.Columns.Add().ColumnName = "nbihID"
            odt_NBillDetails.Columns.Item("nbihID").DataType = GetType(Long)
            odt_NBillDetails.Columns.Item("nbihID").DefaultValue = 0

            odt_NBillDetails.Columns.Add().ColumnName = "ndcdID"
            odt_NBillDetails.Columns.Item("ndcdID").DataType = GetType(Long)
            odt_NBillDetails.Columns.Item("ndcdID").DefaultValue = 0

            odt_NBillDetails.Columns.Add().ColumnName = "nProID"
            odt_NBillDetails.Columns.Item("nProID").DataType = GetType(Long)
            odt_NBillDetails.Columns.Item("nProID").DefaultValue = 0

            odt_NBillDetails.Columns.Add().ColumnName = "nProName"
            odt_NBillDetails.Columns.Item("nProName").DataType = GetType(String)
            odt_NBillDetails.Columns.Item("nProName").DefaultValue = ""

            odt_NBillDetails.Columns.Add().ColumnName = "nbidQty"
            odt_NBillDetails.Columns.Item("nbidQty").DataType = GetType(Long)
            odt_NBillDetails.Columns.Item("nbidQty").DefaultValue = 0

            odt_NBillDetails.Columns.Add().ColumnName = "nPodRate"
            odt_NBillDetails.Columns.Item("nPodRate").DataType = GetType(Double)
            odt_NBillDetails.Columns.Item("nPodRate").DefaultValue = 0

            odt_NBillDetails.Columns.Add().ColumnName = "nbidAmount"
            odt_NBillDetails.Columns.Item("nbidAmount").DataType = GetType(Double)
            odt_NBillDetails.Columns.Item("nbidAmount").DefaultValue = 0

            odt_NBillDetails.Columns.Add().ColumnName = "nbidRate"
            odt_NBillDetails.Columns.Item("nbidRate").DataType = GetType(Double)
            odt_NBillDetails.Columns.Item("nbidRate").DefaultValue = 0

            'Tax Data Table
            odt_NTax = New DataTable()
            odt_NTax.Columns.Add().ColumnName = "TDStaticID"
            odt_NTax.Columns.Item("TDStaticID").DataType = GetType(Long)
            odt_NTax.PrimaryKey = New DataColumn() {odt_NTax.Columns.Item("TDStaticID")}
            odt_NTax.Columns.Item("TDStaticID").AutoIncrement = True
            odt_NTax.Columns.Item("TDStaticID").AutoIncrementSeed = 1

            odt_NTax.Columns.Add().ColumnName = "nbtId"
            odt_NTax.Columns.Item("nbtId").DataType = GetType(Long)
            odt_NTax.Columns.Item("nbtId").DefaultValue = 0

            odt_NTax.Columns.Add().ColumnName = "nbihId"
            odt_NTax.Columns.Item("nbihId").DataType = GetType(Long)
            odt_NTax.Columns.Item("nbihId").DefaultValue = 0

            odt_NTax.Columns.Add().ColumnName = "taxID"
            odt_NTax.Columns.Item("taxID").DataType = GetType(Long)
            odt_NTax.Columns.Item("taxID").DefaultValue = 0

            odt_NTax.Columns.Add().ColumnName = "taxName"
            odt_NTax.Columns.Item("taxName").DataType = GetType(String)
            odt_NTax.Columns.Item("taxName").DefaultValue = ""

            odt_NTax.Columns.Add().ColumnName = "nbtTaxableItem"
            odt_NTax.Columns.Item("nbtTaxableItem").DataType = GetType(String)
            odt_NTax.Columns.Item("nbtTaxableItem").DefaultValue = ""

            odt_NTax.Columns.Add().ColumnName = "nbtTaxableAmount"
            odt_NTax.Columns.Item("nbtTaxableAmount").DataType = GetType(Double)
            odt_NTax.Columns.Item("nbtTaxableAmount").DefaultValue = 0

            odt_NTax.Columns.Add().ColumnName = "nbtPercentage"
            odt_NTax.Columns.Item("nbtPercentage").DataType = GetType(Double)
            odt_NTax.Columns.Item("nbtPercentage").DefaultValue = 0

            odt_NTax.Columns.Add().ColumnName = "nbtAmount"
            odt_NTax.Columns.Item("nbtAmount").DataType = GetType(Double)
            odt_NTax.Columns.Item("nbtAmount").DefaultValue = 0

            odt_NTax.Columns.Add().ColumnName = "TaxAddDeduct"
            odt_NTax.Columns.Item("TaxAddDeduct").DataType = GetType(Boolean)
            odt_NTax.Columns.Item("TaxAddDeduct").DefaultValue = False

            ' Soft-delete flag. Flagged rows stay in the table, but the view filter hides them and
            ' the tax total and save loops skip them.
            odt_NTax.Columns.Add().ColumnName = "IsDeleted"
            odt_NTax.Columns.Item("IsDeleted").DataType = GetType(Boolean)
            odt_NTax.Columns.Item("IsDeleted").DefaultValue = False
            ' The filter is applied only after the IsDeleted column exists, because a RowFilter
            ' that names a missing column throws.
            wp_FillGridTax()

            'Terms And Conditions Data Table
            odt_NTermsConditions = New DataTable()
            odt_NTermsConditions.Columns.Add().ColumnName = "NTCStaticID"
            odt_NTermsConditions.Columns.Item("NTCStaticID").DataType = GetType(Long)
            odt_NTermsConditions.PrimaryKey = New DataColumn() {odt_NTermsConditions.Columns.Item("NTCStaticID")}
            odt_NTermsConditions.Columns.Item("NTCStaticID").AutoIncrement = True
            odt_NTermsConditions.Columns.Item("NTCStaticID").AutoIncrementSeed = 1

            odt_NTermsConditions.Columns.Add().ColumnName = "btcnId"
            odt_NTermsConditions.Columns.Item("btcnId").DataType = GetType(Long)
            odt_NTermsConditions.Columns.Item("btcnId").DefaultValue = 0

            odt_NTermsConditions.Columns.Add().ColumnName = "nbihId"
            odt_NTermsConditions.Columns.Item("nbihId").DataType = GetType(Long)
            odt_NTermsConditions.Columns.Item("nbihId").DefaultValue = 0

            odt_NTermsConditions.Columns.Add().ColumnName = "btcnDescription"
            odt_NTermsConditions.Columns.Item("btcnDescription").DataType = GetType(String)
            odt_NTermsConditions.Columns.Item("btcnDescription").DefaultValue = ""

            odt_NTermsConditions.Columns.Add().ColumnName = "IsDeleted"
            odt_NTermsConditions.Columns.Item("IsDeleted").DataType = GetType(Boolean)
            odt_NTermsConditions.Columns.Item("IsDeleted").DefaultValue = False
            ' The terms filter is applied the same way, once its IsDeleted column has been added.
            wp_FillGridTermsAndConditons()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Sums nbidAmount over the lines whose YN is "Y" and sums nbtAmount over the non-deleted tax
    ''' rows, rounding to 2 places after each addition. It then writes the gross, tax and billed
    ''' amounts. Example: selected lines of 120.50 and 79.50 with taxes of 18 and 2 give gross 200,
    ''' tax 20 and billed 220.
    ''' </summary>
    Private Sub wp_CalculateTotalAmount()
        Dim ld_Total As Double
        Dim ld_TotalTax As Double
        Dim dr As DataRow
        Try
            For Each dr In odt_NBillDetails.Rows
                If dr("YN") = "Y" Then
                    ld_Total = Math.Round(ld_Total + dr("nbidAmount"), 2)
                End If
            Next

            If odt_NTax.Rows.Count > 0 Then
                For Each dr In odt_NTax.Rows
                    If dr.Item("IsDeleted") = False Then
                        ld_TotalTax = Math.Round(ld_TotalTax + dr.Item("nbtAmount"), 2)
                    Else
                        txtTaxAmount.Text = 0
                        txtBilledAmount.Text = ld_Total
                    End If
                Next
                ' Whatever the loop above wrote, txtTaxAmount ends up holding the total of the
                ' non-deleted tax rows.
                txtTaxAmount.Text = ld_TotalTax
            Else
                txtTaxAmount.Text = 0
                txtBilledAmount.Text = ld_Total
            End If

            txtGrossTotal.Text = ld_Total
            ' The tax box text is added to a Double here, which relies on Option Strict Off to
            ' convert the text back to a number.
            txtBilledAmount.Text = Math.Round(ld_Total + txtTaxAmount.Text, 2)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ld_Total = 0
            dr = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Reapplies the filter that hides soft-deleted tax rows from the table's default view.
    ''' </summary>
    Private Sub wp_FillGridTax()
        Try
            odt_NTax.DefaultView.RowFilter = "IsDeleted = FALSE"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Reapplies the filter that hides soft-deleted terms rows from the table's default view.
    ''' </summary>
    Private Sub wp_FillGridTermsAndConditons()
        Try
            odt_NTermsConditions.DefaultView.RowFilter = "IsDeleted = FALSE"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Function to check there is any item selected or not
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function wf_CheckProRate() As Boolean
        Dim dr As DataRow
        Try
            ' Starts at True, so an empty table returns True. For rows "" then "Y", the first row
            ' sets False and the second sets True and ends the loop. The result is False only when
            ' every row's YN is "" or when an error occurs.
            wf_CheckProRate = True
            For Each dr In odt_NBillDetails.Rows
                If dr.Item("YN") = "" Then
                    wf_CheckProRate = False
                Else
                    wf_CheckProRate = True
                    Exit For
                End If
            Next
            Return wf_CheckProRate
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
            wf_CheckProRate = False
        Finally
            dr = Nothing
        End Try
    End Function

#Region "Save Saga"
#Region "AddINTABLES"
    ''' <summary>
    ''' Reads the last number for this department and year and adds 1, giving wl_NBillNumber. For
    ''' example, a stored 41 gives 42. Nothing is saved here: wp_UpdateBillNo writes the number
    ''' back.
    ''' </summary>
    Private Sub wp_GetBillNo()
        Dim ls_Sql As String
        Try

            ' A result of 0 is taken to mean no counter row exists. The inserted row starts at 0,
            ' so the first bill number becomes 1.
            If wf_CheckNSBillNo() = 0 Then
                wp_InitBillNo()
            End If

            ls_Sql = "SELECT lnoLastNumber FROM LastNo WHERE lnoType_lstID = " & 10 & " AND YearID = " & ObjectForm.comm_lw_YearID & " AND depID = " & ObjectForm.comm_lw_depID
            wl_NBillNumber = OAccessTrans.GetSingleValue(ls_Sql)
            wl_NBillNumber = wl_NBillNumber + 1

        Catch ex As Exception
            ' Errors go up to the saving caller instead of being shown here.
            Throw ex
        Finally
            ls_Sql = Nothing
        End Try
    End Sub

    Private Function wf_CheckNSBillNo() As Long
        Dim ls_sql As String
        Dim ll_Id As Long
        Try
            ' Uses the same type, department and year filter as the read, insert and update
            ' statements, so all four address the same counter row.
            ls_sql = "SELECT lnoID FROM LastNo WHERE lnoType_lstID = " & 10 & " AND depID = " & ObjectForm.comm_lw_depID & " AND YearID = " & ObjectForm.comm_lw_YearID
            ll_Id = OAccessTrans.GetSingleValue(ls_sql)
            wf_CheckNSBillNo = ll_Id
        Catch ex As Exception
            Throw ex
        Finally
            ls_sql = Nothing
        End Try
    End Function

    Private Sub wp_InitBillNo()

        Dim ls_Sql As String
        Try
            ' Creates the counter row for this department and year with a last number of 0.
            ls_Sql = "INSERT INTO LastNo(depID,lnoType_lstID,lnoLastNumber,lnoDescription,YearID) VALUES(" & ObjectForm.comm_lw_depID & ", " & 10 & ",0,'Non - Stock - Bill'," & ObjectForm.comm_lw_YearID & ")"
            OAccessTrans.InsertStatement(ls_Sql)
        Catch ex As Exception
            Throw ex
        Finally
            ls_Sql = Nothing
        End Try
    End Sub


    ''' <summary>
    ''' This function is used to get cusID
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks>it uses wl_NDchID</remarks>
    Private Function wf_GetCusID() As Long
        Dim ls_Sql As String
        Try
            ' Looks up the customer of the challan in wl_NDchID. If an error occurs, the message
            ' is shown and the function returns the Long default, 0.
            ls_Sql = "SELECT cusID FROM dcHeaderNonStock WHERE ndchID = " & wl_NDchID
            wf_GetCusID = OAccessTrans.GetSingleValue(ls_Sql)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ls_Sql = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Inserts each selected, unsaved bill line under wl_NBihID and stores the value returned by
    ''' InsertStatement as the row's nbidID. It then marks the matching delivery challan detail row
    ''' with that bill detail id and the billed quantity.
    ''' </summary>
    Private Sub wp_AddNSBillDetails()
        Dim dr As DataRow
        Dim ll_BidID As Long
        Dim ll_bihID As Long
        Dim ll_Qty As Long
        Dim ll_ndcdID As Long
        Dim ll_nproID As Long
        Dim ld_Rate As Double
        Dim ld_Amount As Double
        Dim ls_sql As String
        Try
            For Each dr In odt_NBillDetails.Rows

                ' Rows that already have a non-zero nbidID are skipped, so running this again does
                ' not insert those lines twice.
                If (dr("YN") = "Y") And (dr("nbidID") = 0) Then
                    dr("nbihID") = wl_NBihID
                    ll_bihID = dr("nbihID")
                    ll_ndcdID = dr("ndcdID")
                    ll_nproID = dr("nproID")
                    ll_Qty = dr("nbidQty")
                    ' The database rate comes from nbidRate, not from the nPodRate column.
                    ld_Rate = dr("nbidRate")
                    ld_Amount = dr("nbidAmount")

                    ls_sql = "INSERT INTO BillDetailsNonStock(nbihID,ndcdID,nproID,nbidQty,nbidRate,nbidAmount) " & _
                             "VALUES(" & ll_bihID & "," & ll_ndcdID & "," & ll_nproID & "," & ll_Qty & "," & ld_Rate & "," & ld_Amount & ")"

                    ll_BidID = OAccessTrans.InsertStatement(ls_sql)
                    dr("nbidID") = ll_BidID

                    'Update DelCHallan Qty and Bill ID
                    ls_sql = "UPDATE dcDetailNonStock SET nBidID = " & ll_BidID & ",ndcdBilledQty = " & ll_Qty & " WHERE ndcdID = " & ll_ndcdID

                    OAccessTrans.UpdateStatement(ls_sql)
                End If
            Next
        Catch ex As Exception
            Throw ex
        Finally
            ls_sql = Nothing
            ll_BidID = Nothing
            ll_bihID = Nothing
            ll_ndcdID = Nothing
            ll_nproID = Nothing
            ld_Amount = Nothing
            ll_Qty = Nothing
            ld_Rate = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Writes wl_NBillNumber back to the counter row. It must run after wp_GetBillNo in the same
    ''' save so the stored last number matches the number just used.
    ''' </summary>
    Private Sub wp_UpdateBillNo()
        Dim ls_Sql As String
        Try
            ls_Sql = "UPDATE LastNo set lnoLastNumber = " & wl_NBillNumber & " WHERE lnoType_lstID = " & 10 & " AND YearID = " & ObjectForm.comm_lw_YearID & " AND depID = " & ObjectForm.comm_lw_depID
            OAccessTrans.UpdateStatement(ls_Sql)
        Catch ex As Exception
            Throw ex
        Finally
            ls_Sql = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Inserts every non-deleted tax row under wl_NBihID. Single quotes in the taxable item are
    ''' doubled so the text stays inside its SQL literal, for example Men's becomes 'Men''s'. The
    ''' numbers are concatenated as they are.
    ''' </summary>
    Private Sub wp_AddTax()
        Dim dr As DataRow
        Try
            For Each dr In odt_NTax.Rows
                If dr.Item("IsDeleted") = False Then
                    dr("nbihID") = wl_NBihID

                    OAccessTrans.InsertStatement("INSERT INTO BillTaxNonStock " & _
                    "(nbihId" & _
                    ",taxID" & _
                    ",nbtTaxableItem" & _
                    ",nbtTaxableAmount" & _
                    ",nbtPercentage" & _
                    ",nbtAmount" & _
                    ")  " & _
                    "VALUES(" & _
                    wl_NBihID & "," & _
                    dr("taxID") & "," & _
                    "'" & Replace(dr("nbtTaxableItem").ToString(), "'", "''") & "'," & "" & _
                    dr("nbtTaxableAmount") & "," & "" & _
                    dr("nbtPercentage") & "," & "" & _
                    dr("nbtAmount") & _
                    ")")
                End If
            Next
        Catch ex As Exception
            Throw ex
        Finally
            dr = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Inserts every non-deleted terms row under wl_NBihID, doubling single quotes in the
    ''' description the same way as the tax insert.
    ''' </summary>
    Private Sub wp_AddTAC()
        Dim dr As DataRow
        Try
            For Each dr In odt_NTermsConditions.Rows
                If dr.Item("IsDeleted") = False Then
                    dr("nbihID") = wl_NBihID
                    OAccessTrans.InsertStatement("INSERT INTO BillTermsNonStock" & _
                             "(nbihId" & _
                             ",btcnDescription" & _
                             ") " & _
                             "VALUES(" & wl_NBihID & "," & _
                             "'" & Replace(dr("btcnDescription").ToString(), "'", "''") & "'" & _
                             ")")
                End If
            Next
        Catch ex As Exception
            Throw ex
        Finally
            dr = Nothing
        End Try
    End Sub
#End Region

#Region "OTHERFUNCTIONS"
    ''' <summary>
    ''' Adds this bill's wd_BilledAmount to the customer's stored billed total, treating a null
    ''' total as 0 and rounding to 2 places. For example, 1000 plus 220.50 gives 1220.5.
    ''' </summary>
    Private Sub wp_AddCusBilledAmount()
        Dim ls_Sql As String
        Try
            ls_Sql = "SELECT cusBilledAmount FROM Customer WHERE cusID = " & wl_CusID
            ' IIf evaluates both of its branches, so this query always runs twice before the null
            ' check picks a result.
            wd_CusBilledAmount = IIf(IsDBNull(OAccessTrans.GetSingleValue(ls_Sql)), 0, OAccessTrans.GetSingleValue(ls_Sql))
            wd_CusBilledAmount = Math.Round(wd_CusBilledAmount + wd_BilledAmount, 2)
            ls_Sql = "UPDATE Customer SET cusBilledAmount = " & wd_CusBilledAmount & " WHERE cusID = " & wl_CusID
            OAccessTrans.UpdateStatement(ls_Sql)
        Catch ex As Exception
            Throw ex
        Finally
            ls_Sql = Nothing
        End Try
    End Sub
#End Region
#End Region

    ''' <summary>
    ''' Starts a new bill: runs the rights checks only when bg_Laptop is False, clears the current
    ''' header id, clears the form and refills the pending bills combo.
    ''' </summary>
    Private Sub wp_New()
        Try
            If bg_Laptop = False Then
                wp_CheckRightsOnNew()
                wp_CheckRightsOnLoad()
            End If
            wl_NBihID = 0
            wp_Clear()
            wp_FillComboPendingBills()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub
End Class
End Namespace
