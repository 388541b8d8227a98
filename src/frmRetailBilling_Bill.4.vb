' Part of a retail bill form. It lays out the columns of the bill header, detail and other-item
' grids, builds the in-memory tables for a bill's detail lines, other items, taxes and terms, and
' totals them into the gross, tax and billed amount boxes. The customer, billing name and address
' are read from the poHeader row joined to the dcHeader row in wl_DchID. Bill numbers come from a
' LastNo counter row kept per department and year: wp_GetBillNo puts the next number in
' wl_BillNumber, and wp_UpdateBillNo must later write that same value back. The counter and
' customer helpers pass errors back to the caller, while the layout and calculation helpers only
' show a message box.
#Region " Imports "

Imports System.Data.OleDb
Imports Infragistics.Win.UltraWinGrid
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

#End Region

Namespace Organizer
Partial Public Class frmRetailBilling_Bill
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region " Private Sub Procedures & Functions "

    ''' <summary>
    ''' Lays out grdRBBillHeader and grdBillOthers by column position, so the grids must already be
    ''' bound. For grdBillOthers the positions follow the odt_Others column order set in
    ''' wp_DataTable: 4 is nproName, 5 the hidden bidoDescription, 6 bidoQty, 7 bidoRate and 8 the
    ''' hidden bidoAmount.
    ''' </summary>
    Private Sub wp_AddTableStyles()
        Try
            With Me.grdRBBillHeader
                .Columns(0).Visible = False
                .Columns(1).Visible = False

                .Columns(2).HeaderText = "Bill No." : .Columns(2).Width = 90
                .Columns(2).Resizable = DataGridViewTriState.True : .Columns(2).ReadOnly = True
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(3).HeaderText = "Bill Date" : .Columns(3).Width = 150
                .Columns(3).Resizable = DataGridViewTriState.True : .Columns(3).ReadOnly = True
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(4).HeaderText = "Billing Name" : .Columns(4).Width = 190
                .Columns(4).Resizable = DataGridViewTriState.True : .Columns(4).ReadOnly = True
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            End With

            With Me.grdBillOthers
                .Columns(0).Visible = False
                .Columns(1).Visible = False
                .Columns(2).Visible = False
                .Columns(3).Visible = False

                .Columns(4).HeaderText = "Product" : .Columns(4).Width = 150
                .Columns(4).Resizable = DataGridViewTriState.True : .Columns(4).ReadOnly = True
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(5).Visible = False

                .Columns(6).HeaderText = "Qty." : .Columns(6).Width = 150
                .Columns(6).Resizable = DataGridViewTriState.True : .Columns(6).ReadOnly = True
                .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(7).HeaderText = "Rate" : .Columns(7).Width = 150
                .Columns(7).Resizable = DataGridViewTriState.True : .Columns(7).ReadOnly = True
                .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(8).Visible = False
            End With

        Catch er As Exception
            ' A grid with too few columns fails here as an index error and is only reported, so
            ' the caller carries on with a partly styled grid.
            MsgBox(er.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Lays out grdRBDetails by position using the odt_BillDetails order: 6 is ProName, 7 bidRate,
    ''' 8 and 9 are the hidden bidAmount and srnID, and 10 is srnSerialNumber. Column 11 is the Y/N
    ''' marker that wf_CheckProRate and wp_CalTotalAmount read as "YN".
    ''' </summary>
    Private Sub wp_AddTblStyDet1()
        Try
            With Me.grdRBDetails
                .Columns(0).Visible = False
                .Columns(1).Visible = False
                .Columns(2).Visible = False
                .Columns(3).Visible = False
                .Columns(4).Visible = False
                .Columns(5).Visible = False

                .Columns(6).HeaderText = "Product" : .Columns(6).Width = 150
                .Columns(6).Resizable = DataGridViewTriState.True : .Columns(6).ReadOnly = True
                .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(7).HeaderText = "Rate" : .Columns(7).Width = 90
                .Columns(7).Resizable = DataGridViewTriState.True : .Columns(7).ReadOnly = True
                .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(8).Visible = False
                .Columns(9).Visible = False

                .Columns(10).HeaderText = "Serial No." : .Columns(10).Width = 150
                .Columns(10).Resizable = DataGridViewTriState.True : .Columns(10).ReadOnly = True
                .Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(11).HeaderText = "    Y / N" : .Columns(11).Width = 80
                .Columns(11).Resizable = DataGridViewTriState.True : .Columns(11).ReadOnly = True
                .Columns(11).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            End With

        Catch er As Exception
            MsgBox(er.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Fills wl_CusID and the billing name and address from the poHeader row linked to the dcHeader
    ''' row wl_DchID.
    ''' </summary>
    Private Sub wp_RetBillingNamenAddress()
        Dim ls_sql As String
        Dim odt_Address As DataTable

        odt_Address = New DataTable
        Try
            ' The LEFT JOIN still returns the dcHeader row when it has no matching poHeader. In
            ' that case every po field is null, so the customer becomes 0 and both text boxes are
            ' cleared.
            ls_sql = "SELECT po.cusID, po.pohBillingName, po.pohBillingAddress " & _
                     "FROM dcHeader AS dc LEFT JOIN poHeader AS po ON dc.pohID = po.pohID " & _
                     "WHERE dc.dchID = " & wl_DchID

            ' This read goes through clsDataStore.Access rather than OAccessTrans, so it runs
            ' outside the bill's save transaction.
            clsDataStore.Access.FillStatement(ls_sql, odt_Address)
            ' If wl_DchID matches no dcHeader row, nothing is assigned, and wl_CusID and both text
            ' boxes keep their earlier values.
            If odt_Address.Rows.Count > 0 Then
                If (odt_Address.Rows(0).IsNull("cusId")) Then
                    wl_CusID = 0
                Else
                    wl_CusID = odt_Address.Rows(0).Item("cusID")
                End If
                If (odt_Address.Rows(0).IsNull("pohBillingName")) Then
                    txtBillingName.Text = ""
                Else
                    txtBillingName.Text = odt_Address.Rows(0).Item("pohBillingName")
                End If
                If (odt_Address.Rows(0).IsNull("pohBillingAddress")) Then
                    txtBillingAddress.Text = ""
                Else
                    txtBillingAddress.Text = odt_Address.Rows(0).Item("pohBillingAddress")
                End If

            End If

        Catch er As Exception
            MsgBox(er.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ls_sql = Nothing
            odt_Address = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Creates the four working tables that back the bill grids. Column order matters here, because
    ''' the grid layout methods hide and label columns by position.
    ''' </summary>
    Private Sub wp_DataTable()

        Try
            ' BidStaticID is a local auto-number key starting at 1, separate from the database
            ' bidID, which defaults to 0. Rows can therefore be keyed before they have a stored
            ' ID.
            odt_BillDetails = New DataTable
            With odt_BillDetails.Columns.Add
                .ColumnName = "BidStaticID" : .DataType = GetType(System.Int64)
            End With
            odt_BillDetails.PrimaryKey = New DataColumn() {odt_BillDetails.Columns("BidStaticID")}
            odt_BillDetails.Columns("BidStaticID").AutoIncrement = True
            odt_BillDetails.Columns("BidStaticID").AutoIncrementSeed = 1

            With odt_BillDetails.Columns.Add
                .ColumnName = "bidID" : .DataType = GetType(System.Int64) : .DefaultValue = 0
            End With
            With odt_BillDetails.Columns.Add
                .ColumnName = "bihID" : .DataType = GetType(System.Int64) : .DefaultValue = 0
            End With
            With odt_BillDetails.Columns.Add
                .ColumnName = "dcdID" : .DataType = GetType(System.Int64) : .DefaultValue = 0
            End With
            With odt_BillDetails.Columns.Add
                .ColumnName = "ProID" : .DataType = GetType(System.Int64) : .DefaultValue = 0
            End With
            With odt_BillDetails.Columns.Add
                ' Detail quantities are whole numbers (Int64), while bidoQty in odt_Others is a
                ' Double and can hold fractions.
                .ColumnName = "bidQty" : .DataType = GetType(System.Int64) : .DefaultValue = 0
            End With
            With odt_BillDetails.Columns.Add
                .ColumnName = "ProName" : .DataType = GetType(System.String) : .DefaultValue = ""
            End With
            With odt_BillDetails.Columns.Add
                .ColumnName = "bidRate" : .DataType = GetType(System.Double) : .DefaultValue = 0
            End With
            With odt_BillDetails.Columns.Add
                .ColumnName = "bidAmount" : .DataType = GetType(System.Double) : .DefaultValue = 0
            End With

            With odt_BillDetails.Columns.Add
                .ColumnName = "srnID" : .DataType = GetType(System.Int64) : .DefaultValue = 0
            End With
            With odt_BillDetails.Columns.Add
                .ColumnName = "srnSerialNumber" : .DataType = GetType(System.String) : .DefaultValue = ""
            End With

            odt_Others = New DataTable
            With odt_Others.Columns.Add
                .ColumnName = "ProNSStaticID" : .DataType = GetType(System.Int64)
            End With
            odt_Others.PrimaryKey = New DataColumn() {odt_Others.Columns("ProNSStaticID")}
            odt_Others.Columns("ProNSStaticID").AutoIncrement = True
            odt_Others.Columns("ProNSStaticID").AutoIncrementSeed = 1

            With odt_Others.Columns.Add
                .ColumnName = "bidoID" : .DataType = GetType(System.Int64) : .DefaultValue = 0
            End With
            With odt_Others.Columns.Add
                .ColumnName = "bihID" : .DataType = GetType(System.Int64) : .DefaultValue = 0
            End With
            With odt_Others.Columns.Add
                .ColumnName = "nproID" : .DataType = GetType(System.Int64) : .DefaultValue = 0
            End With

            With odt_Others.Columns.Add
                .ColumnName = "nproName" : .DataType = GetType(System.String) : .DefaultValue = ""
            End With
            With odt_Others.Columns.Add
                .ColumnName = "bidoDescription" : .DataType = GetType(System.String) : .DefaultValue = ""
            End With
            With odt_Others.Columns.Add
                .ColumnName = "bidoQty" : .DataType = GetType(System.Double) : .DefaultValue = 0
            End With
            With odt_Others.Columns.Add
                .ColumnName = "bidoRate" : .DataType = GetType(System.Double) : .DefaultValue = 0
            End With
            With odt_Others.Columns.Add
                .ColumnName = "bidoAmount" : .DataType = GetType(System.Double) : .DefaultValue = 0
            End With

            odt_Tax = New DataTable
            With odt_Tax.Columns.Add
                .ColumnName = "TDStaticID" : .DataType = GetType(System.Int64)
            End With
            odt_Tax.PrimaryKey = New DataColumn() {odt_Tax.Columns("TDStaticID")}
            odt_Tax.Columns("TDStaticID").AutoIncrement = True
            odt_Tax.Columns("TDStaticID").AutoIncrementSeed = 1

            With odt_Tax.Columns.Add
                .ColumnName = "btID" : .DataType = GetType(System.Int64) : .DefaultValue = 0
            End With
            With odt_Tax.Columns.Add
                .ColumnName = "bihID" : .DataType = GetType(System.Int64) : .DefaultValue = 0
            End With

            With odt_Tax.Columns.Add
                .ColumnName = "taxID" : .DataType = GetType(System.Int64) : .DefaultValue = 0
            End With
            With odt_Tax.Columns.Add
                .ColumnName = "taxName" : .DataType = GetType(System.String) : .DefaultValue = ""
            End With
            With odt_Tax.Columns.Add
                .ColumnName = "btTaxableItem" : .DataType = GetType(System.String) : .DefaultValue = ""
            End With
            With odt_Tax.Columns.Add
                .ColumnName = "btTaxableAmount" : .DataType = GetType(System.Double) : .DefaultValue = 0
            End With
            With odt_Tax.Columns.Add
                .ColumnName = "btPercentage" : .DataType = GetType(System.Double) : .DefaultValue = 0
            End With
            With odt_Tax.Columns.Add
                .ColumnName = "btAmount" : .DataType = GetType(System.Double) : .DefaultValue = 0
            End With

            ' TaxAddDeduct defaults to False, and wp_CalTotalAmount subtracts False rows. A tax
            ' row added without setting this flag therefore lowers the bill.
            With odt_Tax.Columns.Add
                .ColumnName = "TaxAddDeduct" : .DataType = GetType(System.Boolean) : .DefaultValue = False
            End With

            ' IsDeleted marks a row as removed without taking it out of the table. The view filter
            ' hides it, and the total skips it.
            With odt_Tax.Columns.Add
                .ColumnName = "IsDeleted" : .DataType = GetType(System.Boolean) : .DefaultValue = False
            End With
            ' Sets the filter on the empty table's DefaultView so that rows added later are
            ' filtered as they arrive.
            wp_FillGridTax()

            odt_TermsConditions = New DataTable
            With odt_TermsConditions.Columns.Add
                .ColumnName = "TCStaticID" : .DataType = GetType(System.Int64)
            End With
            odt_TermsConditions.PrimaryKey = New DataColumn() {odt_TermsConditions.Columns("TCStaticID")}
            odt_TermsConditions.Columns("TCStaticID").AutoIncrement = True
            odt_TermsConditions.Columns("TCStaticID").AutoIncrementSeed = 1

            With odt_TermsConditions.Columns.Add
                .ColumnName = "btcID" : .DataType = GetType(System.Int64) : .DefaultValue = 0
            End With
            With odt_TermsConditions.Columns.Add
                .ColumnName = "bihID" : .DataType = GetType(System.Int64) : .DefaultValue = 0
            End With

            With odt_TermsConditions.Columns.Add
                .ColumnName = "btcDescription" : .DataType = GetType(System.String) : .DefaultValue = ""
            End With

            With odt_TermsConditions.Columns.Add
                .ColumnName = "IsDeleted" : .DataType = GetType(System.Boolean) : .DefaultValue = False
            End With
            wp_FillGridTermsConditions()

        Catch er As Exception
            MsgBox(er.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Adds up the bill and writes the gross, tax and billed amounts, rounding to 2 places after
    ''' each addition. Example: detail rows of 100.50 (Y) and 80 (N) and one other item of 50 give a
    ''' gross of 150.50. Tax rows of 18 (add), 5 (deduct) and 10 (deleted) give a tax of 13 and a
    ''' billed amount of 163.50.
    ''' </summary>
    Private Sub wp_CalTotalAmount()
        Dim ldr_Det As DataRow
        Dim ld_TotalTaxAmount As Double
        Dim ld_TotalAmount As Double

        Try
            For Each ldr_Det In odt_BillDetails.Rows
                ' Only detail rows marked "Y" are billed. Rows marked any other way stay in the
                ' table but add nothing.
                If ldr_Det.Item("YN") = "Y" Then
                    ld_TotalAmount = Math.Round(ld_TotalAmount + CDbl(ldr_Det.Item("bidAmount")), 2)
                End If
            Next
            ' Other items carry no Y/N marker, so every one of them is added.
            For Each ldr_Det In odt_Others.Rows
                ld_TotalAmount = Math.Round(ld_TotalAmount + CDbl(ldr_Det.Item("bidoAmount")), 2)
            Next
            If odt_Tax.Rows.Count > 0 Then
                For Each ldr_Det In odt_Tax.Rows
                    If ldr_Det.Item("IsDeleted") = False Then
                        ' As in frmRBTaxDetails, a tax that deducts counts negative.
                        If IsDBNull(ldr_Det.Item("TaxAddDeduct")) OrElse CBool(ldr_Det.Item("TaxAddDeduct")) Then
                            ld_TotalTaxAmount = Math.Round(ld_TotalTaxAmount + CDbl(ldr_Det.Item("btAmount")), 2)
                        Else
                            ld_TotalTaxAmount = Math.Round(ld_TotalTaxAmount - CDbl(ldr_Det.Item("btAmount")), 2)
                        End If
                    End If
                Next
                Me.txtTaxAmount.Text = ld_TotalTaxAmount
                Me.txtBilledAmount.Text = Math.Round(ld_TotalAmount + ld_TotalTaxAmount, 2)
            Else
                Me.txtTaxAmount.Text = 0
                Me.txtBilledAmount.Text = ld_TotalAmount
            End If

            Me.txtGrossTotal.Text = ld_TotalAmount

        Catch er As Exception
            MsgBox(er.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub


    Private Sub wp_FillGridTax()
        Try
            odt_Tax.DefaultView.RowFilter = "IsDeleted = FALSE"

        Catch er As Exception
            MsgBox(er.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub wp_FillGridTermsConditions()
        Try
            odt_TermsConditions.DefaultView.RowFilter = "IsDeleted = FALSE"

        Catch er As Exception
            MsgBox(er.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub
    ''' <summary>
    ''' Returns True as soon as any detail row has a YN value other than the empty string, including
    ''' "N". It returns False only when every row is empty. Example: "", "", "N" gives True, and an
    ''' empty table also gives True because lb_Prorate starts as True.
    ''' </summary>
    Private Function wf_CheckProRate() As Boolean
        Dim ldr_Details As DataRow
        Dim lb_Prorate As Boolean

        Try
            lb_Prorate = True
            For Each ldr_Details In odt_BillDetails.Rows
                If ldr_Details.Item("YN") = "" Then
                    lb_Prorate = False
                Else
                    lb_Prorate = True
                    Exit For
                End If
            Next
            Return lb_Prorate
        Catch er As Exception
            MsgBox(er.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ldr_Details = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Puts the next bill number in wl_BillNumber without saving it. Example: a stored
    ''' lnoLastNumber of 41 gives 42, and the counter stays at 41 until wp_UpdateBillNo runs.
    ''' </summary>
    Private Sub wp_GetBillNo()

        Dim ls_SQL As String

        Try
            ' A result of 0 is taken to mean that this department and year have no counter row
            ' yet. A row starting at 0 is then created, so the first bill is number 1.
            If wf_CheckBillNo() = 0 Then wp_InitBillNo()
            ' Type 14 picks the retail-bill counter. The same type, year and department must be
            ' used in wf_CheckBillNo, wp_InitBillNo and wp_UpdateBillNo, or the calls would read
            ' and write different rows.
            ls_SQL = "SELECT lnoLastNumber FROM LastNo WHERE lnoType_lstID = " & 14 & " AND YearID = " & ObjectForm.comm_lw_YearID & " AND depID = " & ObjectForm.comm_lw_depID & ""
            wl_BillNumber = OAccessTrans.GetSingleValue(ls_SQL)
            wl_BillNumber = wl_BillNumber + 1
        Catch er As Exception
            Throw er
        Finally
            ls_SQL = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Returns the lnoID of the counter row. Only the zero and non-zero cases are used by
    ''' wp_GetBillNo.
    ''' </summary>
    Private Function wf_CheckBillNo() As Long

        Dim ls_SQL As String
        Try

            ls_SQL = "SELECT lnoID FROM LastNo WHERE lnoType_lstID = " & 14 & " AND depID = " & ObjectForm.comm_lw_depID & " AND YearID = " & ObjectForm.comm_lw_YearID & ""
            wf_CheckBillNo = OAccessTrans.GetSingleValue(ls_SQL)
        Catch er As Exception
            Throw er
        End Try

    End Function

    ''' <summary>
    ''' Creates the counter row at 0 through OAccessTrans, so it belongs to the same transaction as
    ''' the number read right after it.
    ''' </summary>
    Private Sub wp_InitBillNo()
        Dim ls_SQL As String

        Try
            ls_SQL = "INSERT INTO LastNo(depID,lnoType_lstID,lnoLastNumber,lnoDescription,YearID)" & _
                     " VALUES(" & ObjectForm.comm_lw_depID & ", " & 14 & ",0,'Retail Billing - Bill'," & ObjectForm.comm_lw_YearID & ")"

            OAccessTrans.InsertStatement(ls_SQL)
        Catch er As Exception
            Throw er
        Finally
            ls_SQL = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Stores wl_BillNumber as the new last number and so claims it. It must run after wp_GetBillNo
    ''' within the same save. If it is skipped, the next bill gets the same number again.
    ''' </summary>
    Private Sub wp_UpdateBillNo()

        Dim ls_SQL As String

        Try

            ls_SQL = "UPDATE LastNo" & _
                    " SET lnoLastNumber = " & wl_BillNumber & _
                    " WHERE lnoType_lstID = " & 14 & _
                    " AND YearID = " & ObjectForm.comm_lw_YearID & _
                    " AND depID = " & ObjectForm.comm_lw_depID & ""
            OAccessTrans.UpdateStatement(ls_SQL)

        Catch er As Exception
            Throw er
        Finally
            ls_SQL = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Adds this bill's wd_BilledAmount to the stored running total for the customer in wl_CusID,
    ''' which wp_RetBillingNamenAddress set. Example: a stored 1200.40 plus a bill of 163.50 is
    ''' saved as 1363.90.
    ''' </summary>
    Private Sub wp_AddCusBilledAmount()
        Dim ls_sql As String

        Try
            ls_sql = "SELECT cusBilledAmount FROM Customer WHERE cusID = " & wl_CusID

            ' A null stored total is treated as 0 before the addition. When it is not null, the
            ' same query is run a second time to get the value.
            wd_CusBilledAmount = IIf(IsDBNull(OAccessTrans.GetSingleValue(ls_sql)), 0, OAccessTrans.GetSingleValue(ls_sql))
            wd_CusBilledAmount = Math.Round(wd_CusBilledAmount + wd_BilledAmount, 2)

            ls_sql = "UPDATE Customer SET cusBilledAmount = " & wd_CusBilledAmount & " " & _
                     " WHERE cusID = " & wl_CusID
            OAccessTrans.UpdateStatement(ls_sql)
        Catch er As Exception
            ' The error is passed up so that the caller's save can handle the failed update along
            ' with the rest of the bill.
            Throw er
        Finally
            ls_sql = Nothing
        End Try
    End Sub

#End Region

End Class
End Namespace
