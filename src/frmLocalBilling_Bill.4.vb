' Prepares a billing form's grids and in-memory tables, fills the billing name and address, totals
' the bill, and keeps the stored bill-number counter and customer balance in step. wp_DataTable
' builds four DataTables, and the grid layout methods address their grids by column position in
' the same order. It also puts soft-delete filters on the tax and terms views. wp_CalTotalAmount
' and wf_CheckProRate read the YN flag on odt_BillDetails rows. Numbering runs wp_GetBillNo to
' compute the next number, creating the LastNo counter row through wp_InitBillNo when needed, and
' wp_UpdateBillNo writes that number back; those database methods rethrow errors, while the
' form-side methods show them in a message box.
Namespace Organizer
Partial Public Class frmLocalBilling_Bill
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    ''' <summary>
    ''' Columns are addressed only by position, so this must run after both grids have their
    ''' columns; an index past the end throws, and the error is only shown in a message box.
    ''' </summary>
    Private Sub wp_AddTableStyles()
        Try
            With grdLBBillHeader

                ' The first two header columns are hidden, leaving bill number, date and billing
                ' name as the only visible, read-only columns.
                .Columns(0).Visible = False
                .Columns(1).Visible = False
                .Columns(2).HeaderText = "Bill No."
                .Columns(2).Width = 90
                .Columns(2).Resizable = DataGridViewTriState.True
                .Columns(2).ReadOnly = True
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(3).HeaderText = "Bill Date"
                .Columns(3).Width = 150
                .Columns(3).Resizable = DataGridViewTriState.True
                .Columns(3).ReadOnly = True
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(4).HeaderText = "Billing Name"
                .Columns(4).Width = 190
                .Columns(4).Resizable = DataGridViewTriState.True
                .Columns(4).ReadOnly = True
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            End With

            ' These positions follow the column order wp_DataTable gives odt_Others: 4 is
            ' nproName, 6 bidoQty and 7 bidoRate, while the keys at 0–3, bidoDescription at 5 and
            ' bidoAmount at 8 stay hidden. Adding or reordering columns there shifts what each
            ' caption sits over.
            With grdBillOthers

                .Columns(0).Visible = False
                .Columns(1).Visible = False
                .Columns(2).Visible = False
                .Columns(3).Visible = False
                .Columns(4).HeaderText = "Product"
                .Columns(4).Width = 150
                .Columns(4).Resizable = DataGridViewTriState.True
                .Columns(4).ReadOnly = True
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(5).Visible = False
                .Columns(6).HeaderText = "Qty."
                .Columns(6).Width = 150
                .Columns(6).Resizable = DataGridViewTriState.True
                .Columns(6).ReadOnly = True
                .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(7).HeaderText = "Rate"
                .Columns(7).Width = 150
                .Columns(7).Resizable = DataGridViewTriState.True
                .Columns(7).ReadOnly = True
                .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(8).Visible = False

            End With

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Positions match the odt_BillDetails order built in wp_DataTable: 6 is ProName, 7 bidRate and
    ''' 10 srnSerialNumber, with the IDs, bidQty, bidAmount and srnID hidden. Index 11 is the first
    ''' position after the eleven columns created there.
    ''' </summary>
    Private Sub wp_AddTblStyDet1()
        Try
            With grdLBDetails
                .Columns(0).Visible = False
                .Columns(1).Visible = False
                .Columns(2).Visible = False
                .Columns(3).Visible = False
                .Columns(4).Visible = False
                .Columns(5).Visible = False

                .Columns(6).HeaderText = "Product"
                .Columns(6).Width = 150
                .Columns(6).Resizable = DataGridViewTriState.True
                .Columns(6).ReadOnly = True
                .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(7).HeaderText = "Rate"
                .Columns(7).Width = 90
                .Columns(7).Resizable = DataGridViewTriState.True
                .Columns(7).ReadOnly = True
                .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(8).Visible = False
                .Columns(9).Visible = False

                .Columns(10).HeaderText = "Serial No."
                .Columns(10).Width = 150
                .Columns(10).Resizable = DataGridViewTriState.True
                .Columns(10).ReadOnly = True
                .Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(11).HeaderText = "    Y / N"
                .Columns(11).Width = 80
                .Columns(11).Resizable = DataGridViewTriState.True
                .Columns(11).ReadOnly = True
                .Columns(11).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            End With

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Loads the customer key and billing text for the current wl_DchID, so wl_DchID must be set
    ''' first. The wl_CusID it sets is the key that wp_AddCusBilledAmount later updates.
    ''' </summary>
    Private Sub wp_RetBillingNamenAddress()
        Dim ls_SQL As String
        Dim ldt_NameNAddr As New DataTable
        Try
            ' The LEFT JOIN returns a row even when the dcHeader row has no matching poHeader; its
            ' po fields are then null, giving wl_CusID 0 and two blank boxes. If no dcHeader row
            ' matches at all, no row comes back and the boxes and wl_CusID keep their previous
            ' values.
            ls_SQL = "SELECT po.cusID, po.pohBillingName, po.pohBillingAddress " & _
                     "FROM dcHeader AS dc LEFT JOIN poHeader AS po " & _
                     "ON dc.pohID = po.pohID " & _
                     "WHERE dc.dchID = " & wl_DchID
            clsDataStore.Access.FillStatement(ls_SQL, ldt_NameNAddr)
            ' Only the first returned row is read; each null column is replaced by 0 or an empty
            ' string before assignment.
            If ldt_NameNAddr.Rows.Count > 0 Then
                If ldt_NameNAddr.Rows(0).IsNull("cusId") = True Then
                    wl_CusID = 0
                Else
                    wl_CusID = ldt_NameNAddr.Rows(0).Item("cusID")
                End If

                If ldt_NameNAddr.Rows(0).IsNull("pohBillingName") = True Then
                    txtBillingName.Text = ""
                Else
                    txtBillingName.Text = ldt_NameNAddr.Rows(0).Item("pohBillingName")
                End If

                If ldt_NameNAddr.Rows(0).IsNull("pohBillingAddress") = True Then
                    txtBillingAddress.Text = ""
                Else
                    txtBillingAddress.Text = ldt_NameNAddr.Rows(0).Item("pohBillingAddress")
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ls_SQL = Nothing
            ldt_NameNAddr = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Recreates the product, others, tax and terms tables from scratch, so any rows already held
    ''' in these fields are discarded. It must run before the grid layout methods and before any
    ''' totalling.
    ''' </summary>
    Private Sub wp_DataTable()
        Try
            'Product Details
            odt_BillDetails = New DataTable

            ' Each table gets an auto-incrementing primary key seeded at 1, so rows are numbered
            ' 1, 2, 3 as they are added. This keeps every row uniquely addressable even while its
            ' stored ID columns still hold the default 0.
            odt_BillDetails.Columns.Add().ColumnName = "BidStaticID"
            odt_BillDetails.Columns("BidStaticID").DataType = System.Type.GetType("System.Int64")
            odt_BillDetails.PrimaryKey = New DataColumn() {odt_BillDetails.Columns("BidStaticID")}
            odt_BillDetails.Columns("BidStaticID").AutoIncrement = True
            odt_BillDetails.Columns("BidStaticID").AutoIncrementSeed = 1

            odt_BillDetails.Columns.Add().ColumnName = "bidID"
            odt_BillDetails.Columns("bidID").DataType = System.Type.GetType("System.Int64")
            ' Numeric defaults of 0 and string defaults of "" mean a row added with only some
            ' fields set still has no nulls in these columns, so sums such as bidAmount in
            ' wp_CalTotalAmount add plain numbers.
            odt_BillDetails.Columns("bidID").DefaultValue = 0
            odt_BillDetails.Columns.Add().ColumnName = "bihID"
            odt_BillDetails.Columns("bihID").DataType = System.Type.GetType("System.Int64")
            odt_BillDetails.Columns("bihID").DefaultValue = 0
            odt_BillDetails.Columns.Add().ColumnName = "dcdID"
            odt_BillDetails.Columns("dcdID").DataType = System.Type.GetType("System.Int64")
            odt_BillDetails.Columns("dcdID").DefaultValue = 0
            odt_BillDetails.Columns.Add().ColumnName = "ProID"
            odt_BillDetails.Columns("ProID").DataType = System.Type.GetType("System.Int64")
            odt_BillDetails.Columns("ProID").DefaultValue = 0
            odt_BillDetails.Columns.Add().ColumnName = "bidQty"
            odt_BillDetails.Columns("bidQty").DataType = System.Type.GetType("System.Int64")
            odt_BillDetails.Columns("bidQty").DefaultValue = 0
            odt_BillDetails.Columns.Add().ColumnName = "ProName"
            odt_BillDetails.Columns("ProName").DataType = System.Type.GetType("System.String")
            odt_BillDetails.Columns("ProName").DefaultValue = ""
            odt_BillDetails.Columns.Add().ColumnName = "bidRate"
            odt_BillDetails.Columns("bidRate").DataType = System.Type.GetType("System.Double")
            odt_BillDetails.Columns("bidRate").DefaultValue = 0
            odt_BillDetails.Columns.Add().ColumnName = "bidAmount"
            odt_BillDetails.Columns("bidAmount").DataType = System.Type.GetType("System.Double")
            odt_BillDetails.Columns("bidAmount").DefaultValue = 0
            odt_BillDetails.Columns.Add().ColumnName = "srnID"
            odt_BillDetails.Columns("srnID").DataType = System.Type.GetType("System.Int64")
            odt_BillDetails.Columns("srnID").DefaultValue = 0
            odt_BillDetails.Columns.Add().ColumnName = "srnSerialNumber"
            odt_BillDetails.Columns("srnSerialNumber").DataType = System.Type.GetType("System.String")
            odt_BillDetails.Columns("srnSerialNumber").DefaultValue = ""

            ''Others Table

            odt_Others = New DataTable
            odt_Others.Columns.Add().ColumnName = "ProNSStaticID"
            odt_Others.Columns("ProNSStaticID").DataType = System.Type.GetType("System.Int64")
            odt_Others.PrimaryKey = New DataColumn() {odt_Others.Columns("ProNSStaticID")}
            odt_Others.Columns("ProNSStaticID").AutoIncrement = True
            odt_Others.Columns("ProNSStaticID").AutoIncrementSeed = 1

            odt_Others.Columns.Add().ColumnName = "bidoID"
            odt_Others.Columns("bidoID").DataType = System.Type.GetType("System.Int64")
            odt_Others.Columns("bidoID").DefaultValue = 0
            odt_Others.Columns.Add().ColumnName = "bihID"
            odt_Others.Columns("bihID").DataType = System.Type.GetType("System.Int64")
            odt_Others.Columns("bihID").DefaultValue = 0
            odt_Others.Columns.Add().ColumnName = "nproID"
            odt_Others.Columns("nproID").DataType = System.Type.GetType("System.Int64")
            odt_Others.Columns("nproID").DefaultValue = 0
            odt_Others.Columns.Add().ColumnName = "nproName"
            odt_Others.Columns("nproName").DataType = System.Type.GetType("System.String")
            odt_Others.Columns("nproName").DefaultValue = ""
            odt_Others.Columns.Add().ColumnName = "bidoDescription"
            odt_Others.Columns("bidoDescription").DataType = System.Type.GetType("System.String")
            odt_Others.Columns("bidoDescription").DefaultValue = ""
            odt_Others.Columns.Add().ColumnName = "bidoQty"
            ' Quantity here is Double, unlike the Int64 bidQty in the product table, so fractional
            ' quantities are allowed for these rows.
            odt_Others.Columns("bidoQty").DataType = System.Type.GetType("System.Double")
            odt_Others.Columns("bidoQty").DefaultValue = 0
            odt_Others.Columns.Add().ColumnName = "bidoRate"
            odt_Others.Columns("bidoRate").DataType = System.Type.GetType("System.Double")
            odt_Others.Columns("bidoRate").DefaultValue = 0
            odt_Others.Columns.Add().ColumnName = "bidoAmount"
            odt_Others.Columns("bidoAmount").DataType = System.Type.GetType("System.Double")
            odt_Others.Columns("bidoAmount").DefaultValue = 0

            ''Tax Table
            odt_Tax = New DataTable
            odt_Tax.Columns.Add().ColumnName = "TDStaticID"
            odt_Tax.Columns("TDStaticID").DataType = System.Type.GetType("System.Int64")
            odt_Tax.PrimaryKey = New DataColumn() {odt_Tax.Columns("TDStaticID")}
            odt_Tax.Columns("TDStaticID").AutoIncrement = True
            odt_Tax.Columns("TDStaticID").AutoIncrementSeed = 1

            odt_Tax.Columns.Add().ColumnName = "btID"
            odt_Tax.Columns("btID").DataType = System.Type.GetType("System.Int64")
            odt_Tax.Columns("btID").DefaultValue = 0
            odt_Tax.Columns.Add().ColumnName = "bihID"
            odt_Tax.Columns("bihID").DataType = System.Type.GetType("System.Int64")
            odt_Tax.Columns("bihID").DefaultValue = 0
            odt_Tax.Columns.Add().ColumnName = "taxID"
            odt_Tax.Columns("taxID").DataType = System.Type.GetType("System.Int64")
            odt_Tax.Columns("taxID").DefaultValue = 0
            odt_Tax.Columns.Add().ColumnName = "taxName"
            odt_Tax.Columns("taxName").DataType = System.Type.GetType("System.String")
            odt_Tax.Columns("taxName").DefaultValue = ""
            odt_Tax.Columns.Add().ColumnName = "btTaxableItem"
            odt_Tax.Columns("btTaxableItem").DataType = System.Type.GetType("System.String")
            odt_Tax.Columns("btTaxableItem").DefaultValue = ""
            odt_Tax.Columns.Add().ColumnName = "btTaxableAmount"
            odt_Tax.Columns("btTaxableAmount").DataType = System.Type.GetType("System.Double")
            odt_Tax.Columns("btTaxableAmount").DefaultValue = 0
            odt_Tax.Columns.Add().ColumnName = "btPercentage"
            odt_Tax.Columns("btPercentage").DataType = System.Type.GetType("System.Double")
            odt_Tax.Columns("btPercentage").DefaultValue = 0
            odt_Tax.Columns.Add().ColumnName = "btAmount"
            odt_Tax.Columns("btAmount").DataType = System.Type.GetType("System.Double")
            odt_Tax.Columns("btAmount").DefaultValue = 0
            ' The default False is what wp_CalTotalAmount treats as a deducting tax, so a tax row
            ' added without setting this column lowers the bill.
            odt_Tax.Columns.Add().ColumnName = "TaxAddDeduct"
            odt_Tax.Columns("TaxAddDeduct").DataType = System.Type.GetType("System.Boolean")
            odt_Tax.Columns("TaxAddDeduct").DefaultValue = False
            ' Rows are flagged here rather than removed, so they stay in the table; the view
            ' filter hides them, and code that loops over Rows must skip them itself.
            odt_Tax.Columns.Add().ColumnName = "IsDeleted"
            odt_Tax.Columns("IsDeleted").DataType = System.Type.GetType("System.Boolean")
            odt_Tax.Columns("IsDeleted").DefaultValue = False

            ' The filter can only be set once odt_Tax exists, which is why it is called here right
            ' after the table is built and before any rows arrive.
            wp_FillGridTax()

            'Terms and Conditions Table
            odt_TermsConditions = New DataTable
            odt_TermsConditions.Columns.Add().ColumnName = "TCStaticID"
            odt_TermsConditions.Columns("TCStaticID").DataType = System.Type.GetType("System.Int64")
            odt_TermsConditions.PrimaryKey = New DataColumn() {odt_TermsConditions.Columns("TCStaticID")}
            odt_TermsConditions.Columns("TCStaticID").AutoIncrement = True
            odt_TermsConditions.Columns("TCStaticID").AutoIncrementSeed = 1

            odt_TermsConditions.Columns.Add().ColumnName = "btcID"
            odt_TermsConditions.Columns("btcID").DataType = System.Type.GetType("System.Int64")
            odt_TermsConditions.Columns("btcID").DefaultValue = 0
            odt_TermsConditions.Columns.Add().ColumnName = "bihID"
            odt_TermsConditions.Columns("bihID").DataType = System.Type.GetType("System.Int64")
            odt_TermsConditions.Columns("bihID").DefaultValue = 0
            odt_TermsConditions.Columns.Add().ColumnName = "btcDescription"
            odt_TermsConditions.Columns("btcDescription").DataType = System.Type.GetType("System.String")
            odt_TermsConditions.Columns("btcDescription").DefaultValue = ""
            odt_TermsConditions.Columns.Add().ColumnName = "IsDeleted"
            odt_TermsConditions.Columns("IsDeleted").DataType = System.Type.GetType("System.Boolean")
            odt_TermsConditions.Columns("IsDeleted").DefaultValue = False

            ' Applies the same IsDeleted filter to the terms table's view right after that table
            ' is created.
            wp_FillGridTermsConditions()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Totals the bill into the text boxes: gross from product and other rows, with the tax and
    ''' billed boxes set from the active tax rows.
    ''' </summary>
    Private Sub wp_CalTotalAmount()
        Dim ldr_TempRow As DataRow
        Dim ld_TotalAmount, ld_GrossAmount As Double
        Try
            ' Only product rows whose YN value equals "Y" count toward the gross; any other value,
            ' including an empty string, leaves the row out.
            For Each ldr_TempRow In odt_BillDetails.Rows
                If ldr_TempRow.Item("YN") = "Y" Then
                    ' The sum is rounded to 2 places after every addition. Math.Round with no mode
                    ' rounds halves to even, so a running value of exactly 0.125 becomes 0.12.
                    ld_GrossAmount = Math.Round(ld_GrossAmount + ldr_TempRow.Item("bidAmount"), 2)
                End If
            Next

            ' Other-item rows have no flag and are always added to the gross.
            For Each ldr_TempRow In odt_Others.Rows
                ld_GrossAmount = Math.Round(ld_GrossAmount + ldr_TempRow.Item("bidoAmount"), 2)
            Next

            If odt_Tax.Rows.Count > 0 Then
                For Each ldr_TempRow In odt_Tax.Rows
                    ' The loop runs over Rows, not the filtered DefaultView, so rows flagged
                    ' IsDeleted are still visited and this test is what keeps them out of the tax
                    ' total.
                    If ldr_TempRow.Item("IsDeleted") = False Then
                        ' A deducting tax is taken off, as the tax dialog does.
                        If IsDBNull(ldr_TempRow.Item("TaxAddDeduct")) OrElse ldr_TempRow.Item("TaxAddDeduct") = True Then
                            ' True or DBNull adds btAmount and False subtracts it. The running tax
                            ' total can therefore go negative when deductions exceed additions.
                            ld_TotalAmount = Math.Round(ld_TotalAmount + ldr_TempRow.Item("btAmount"), 2)
                        Else
                            ld_TotalAmount = Math.Round(ld_TotalAmount - ldr_TempRow.Item("btAmount"), 2)
                        End If
                    Else
                        ' A row marked IsDeleted writes zero tax and the full gross into the
                        ' boxes. These values are replaced by the active tax total once the loop
                        ' ends.
                        txtTaxAmount.Text = 0
                        txtBilledAmount.Text = ld_GrossAmount
                    End If
                Next
                ' Example: product rows Y 250.50 and N 99.00 plus an other row of 40.00 give a
                ' gross of 290.50. An adding tax of 29.05 and a deducting tax of 5.00 give a tax
                ' of 24.05 and a billed amount of 314.55.
                txtTaxAmount.Text = ld_TotalAmount
                txtBilledAmount.Text = Math.Round(ld_GrossAmount + ld_TotalAmount, 2)
            Else
                ' With no tax rows at all, the tax is 0 and the billed amount equals the gross.
                txtTaxAmount.Text = 0
                txtBilledAmount.Text = ld_GrossAmount
            End If

            txtGrossTotal.Text = ld_GrossAmount

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Hides soft-deleted tax rows from anything bound to odt_Tax.DefaultView. The rows stay in the
    ''' table, so odt_Tax must already exist when this is called.
    ''' </summary>
    Private Sub wp_FillGridTax()
        Try
            odt_Tax.DefaultView.RowFilter = "IsDeleted = FALSE"

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Hides terms rows flagged IsDeleted from the default view, like the tax filter. It likewise
    ''' needs odt_TermsConditions to exist first.
    ''' </summary>
    Private Sub wp_FillGridTermsConditions()
        Try
            odt_TermsConditions.DefaultView.RowFilter = "IsDeleted = FALSE"

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Returns True as soon as any product row has a non-empty YN, and False only when rows exist
    ''' and every YN is empty. An empty table also gives True, from the first assignment.
    ''' </summary>
    Private Function wf_CheckProRate() As Boolean
        Dim ldr_temRow As DataRow
        Try
            wf_CheckProRate = True
            For Each ldr_temRow In odt_BillDetails.Rows
                ' Example: YN values "", "" and "Y" set False, then False again, then True and
                ' stop at the third row. If every value is "", the last assignment leaves False.
                If ldr_temRow.Item("YN") = "" Then
                    wf_CheckProRate = False
                Else
                    wf_CheckProRate = True
                    Exit For
                End If
            Next
            Return wf_CheckProRate

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ldr_temRow = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Computes the next bill number into wl_BillNumber without storing it. wp_UpdateBillNo must
    ''' follow to record it, or a later call reads the same last number and yields the same bill
    ''' number again.
    ''' </summary>
    Private Sub wp_GetBillNo()
        Dim ls_sql As String
        Try
            ' A result of 0 means no counter row exists yet for this department and year, so one
            ' is created with a last number of 0.
            If wf_CheckBillNo() = 0 Then
                wp_InitBillNo()
            End If

            ' The type key, department and year here must match those in wf_CheckBillNo,
            ' wp_InitBillNo and wp_UpdateBillNo, so all four touch the same LastNo row.
            ls_sql = "SELECT lnoLastNumber FROM LastNo WHERE lnoType_lstID = " & 6 & " AND YearID = " & comm_lw_YearID & " AND depID = " & comm_lw_depID & ""
            wl_BillNumber = OAccessTrans.GetSingleValue(ls_sql)
            ' Example: a stored last number of 41 gives bill 42; a freshly created counter row
            ' gives bill 1.
            wl_BillNumber = wl_BillNumber + 1

        Catch ex As Exception
            Throw ex
        Finally
            ls_sql = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Returns the lnoID of the counter row for the current department and year. A Nothing result
    ''' converts to 0 when assigned to the Long, and the caller reads 0 as no row.
    ''' </summary>
    Private Function wf_CheckBillNo() As Long
        Dim ls_sql As String
        Dim ll_LnoId As Long
        Try
            ls_sql = "SELECT lnoID FROM LastNo WHERE lnoType_lstID = " & 6 & " AND depID = " & comm_lw_depID & " AND YearID = " & comm_lw_YearID & ""
            ll_LnoId = OAccessTrans.GetSingleValue(ls_sql)

            Return ll_LnoId

        Catch ex As Exception
            ' Errors are rethrown rather than shown, so the caller that runs the OAccessTrans
            ' statements handles them. wp_InitBillNo, wp_UpdateBillNo and wp_AddCusBilledAmount do
            ' the same.
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Inserts the counter row with lnoLastNumber 0 and a fixed description, so the first number
    ''' handed out by wp_GetBillNo is 1.
    ''' </summary>
    Private Sub wp_InitBillNo()
        Dim ls_sql As String
        Try
            ls_sql = "INSERT INTO LastNo(depID,lnoType_lstID,lnoLastNumber,lnoDescription,YearID) " & _
                    "VALUES(" & comm_lw_depID & ", " & 6 & ",0,'Local Billing - Bill'," & comm_lw_YearID & ")"
            OAccessTrans.InsertStatement(ls_sql)
        Catch ex As Exception
            Throw ex
        Finally
            ls_sql = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Stores wl_BillNumber as the new last number on the same counter row, so it must run after
    ''' wp_GetBillNo has set that field.
    ''' </summary>
    Private Sub wp_UpdateBillNo()
        Dim ls_sql As String
        Try
            ls_sql = "UPDATE LastNo SET lnoLastNumber = " & wl_BillNumber & " WHERE lnoType_lstID = " & 6 & " AND YearID = " & comm_lw_YearID & " AND depID = " & comm_lw_depID & ""
            OAccessTrans.UpdateStatement(ls_sql)

        Catch ex As Exception
            Throw ex
        Finally
            ls_sql = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Adds the current bill's wd_BilledAmount to the customer's stored running total, using the
    ''' wl_CusID filled by wp_RetBillingNamenAddress.
    ''' </summary>
    Private Sub wp_AddCusBilledAmount()
        Dim ls_SQL As String
        Try
            ls_SQL = "SELECT cusBilledAmount FROM Customer WHERE cusID = " & wl_CusID
            ' A DBNull stored balance counts as 0, so a customer who has never been billed starts
            ' from zero.
            wd_CusBilledAmount = IIf(IsDBNull(OAccessTrans.GetSingleValue(ls_SQL)), 0, OAccessTrans.GetSingleValue(ls_SQL))
            wd_CusBilledAmount = wd_CusBilledAmount + wd_BilledAmount

            ' Example: a stored 1500 plus a billed 314.55 writes 1814.55 back to that customer's
            ' row.
            ls_SQL = "UPDATE Customer SET cusBilledAmount = " & wd_CusBilledAmount & " " & _
                     " WHERE cusID = " & wl_CusID
            OAccessTrans.UpdateStatement(ls_SQL)

        Catch ex As Exception
            Throw ex
        Finally
            ls_SQL = Nothing
        End Try
    End Sub

End Class
End Namespace
