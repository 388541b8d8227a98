Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinGrid.ExcelExport

Imports Microsoft.Office.Interop
Imports System.Runtime.InteropServices


Namespace Organizer
Partial Public Class frmReports
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region "Selection Query"

    ''' <summary>
    ''' Builds ws_Query for the report picked in tvtreeReport, using the node Tag as the report
    ''' code. Show All adds only an ORDER BY; Filter first adds a number range or a date range. Some
    ''' codes also load ugrdReports and then call wp_SetControlEditionQueries with the same code.
    ''' Others only leave the text in ws_Query.
    ''' </summary>
    Private Sub wp_SetFilterQuery()
        Try
            ' Every fragment is emptied at the start of each run, so a number range typed for one
            ' report does not carry into the next report or into a Show All run.
            ws_Query = ""
            ws_Selection = ""
            ' Nothing else in this method assigns ws_DBSelection, so it stays empty for the whole
            ' run once this line has cleared it.
            ws_DBSelection = ""
            ' ws_LBSelection and ws_RBSelection hold the range for the two BillHeader parts of
            ' codes 51, 62 and 63. Only the number branches of those three cases fill them, and
            ' always just before wp_SetSQLQuery is called.
            ws_LBSelection = ""
            ws_RBSelection = ""
            ' ws_NSSelection and ws_ServiceSelection hold the range for the non-stock and service
            ' parts. For code 51 they begin with WHERE, while for 62 and 63 they begin with AND.
            ' The same field can therefore carry a different keyword depending on which report set
            ' it.
            ws_NSSelection = ""
            ws_ServiceSelection = ""
            ' ws_StockSelection is filled only in the number branch of code 2002 in Filter mode.
            ' Every other path leaves it as cleared here.
            ws_StockSelection = ""
            ' Show All adds no range; each case appends at most an ORDER BY to the base query from
            ' wp_SetSQLQuery.
            If rbShowAll.Checked = True Then
                ' The Tag is turned into a string and compared with numeric Case values, so the
                ' string is converted to a number on each comparison. A Tag that is not numeric,
                ' or a missing selected node, raises an error that the Catch below reports.
                Select Case CStr(tvtreeReport.SelectedNode.Tag)
                    ' Codes 11, 12, 13, 14, 16, 17, 18 and 19 have the same three steps: build,
                    ' bind, then wp_SetControlEditionQueries. None of them appends an ORDER BY, so
                    ' the grid shows rows in whatever order the base text in ws_Query produces. A
                    ' Tag that matches no Case leaves ws_Query empty and does not touch the grid.
                    Case 11
                        ' wp_SetSQLQuery must run before the bind because ws_Query was emptied at
                        ' the top of the method. Binding first would send an empty statement to
                        ' FillStatement.
                        wp_SetSQLQuery()
                        ' The grid gets its data source first, and wp_SetControlEditionQueries
                        ' then runs with the same code as the case.
                        ugrdReports.DataSource = ClsDataStore.Access.FillStatement(ws_Query)
                        ' The number passed here is the same as the Case value. When a case is
                        ' copied for a new report, both the Case label and this argument have to
                        ' change together.
                        wp_SetControlEditionQueries(11)
                    Case 12
                        wp_SetSQLQuery()
                        ugrdReports.DataSource = ClsDataStore.Access.FillStatement(ws_Query)
                        wp_SetControlEditionQueries(12)
                    Case 13
                        wp_SetSQLQuery()
                        ugrdReports.DataSource = ClsDataStore.Access.FillStatement(ws_Query)
                        wp_SetControlEditionQueries(13)
                    Case 14
                        wp_SetSQLQuery()
                        ugrdReports.DataSource = ClsDataStore.Access.FillStatement(ws_Query)
                        wp_SetControlEditionQueries(14)
                    ' No case exists for code 15 in either mode. A node tagged 15 leaves ws_Query
                    ' empty and the grid keeps its earlier rows.
                    Case 16
                        wp_SetSQLQuery()
                        ugrdReports.DataSource = ClsDataStore.Access.FillStatement(ws_Query)
                        wp_SetControlEditionQueries(16)
                    Case 17
                        wp_SetSQLQuery()
                        ugrdReports.DataSource = ClsDataStore.Access.FillStatement(ws_Query)
                        wp_SetControlEditionQueries(17)
                    Case 18
                        wp_SetSQLQuery()
                        ugrdReports.DataSource = ClsDataStore.Access.FillStatement(ws_Query)
                        wp_SetControlEditionQueries(18)
                    Case 19
                        wp_SetSQLQuery()
                        ugrdReports.DataSource = ClsDataStore.Access.FillStatement(ws_Query)
                        wp_SetControlEditionQueries(19)
                    ' Codes 1001, 1002, 2001, 2002, 91, 92 and the 5000 series only build ws_Query
                    ' in this branch. Nothing here binds the grid or calls
                    ' wp_SetControlEditionQueries for them.
                    Case 1001
                        wp_SetSQLQuery()
                        ' The ORDER BY is appended straight onto the text from wp_SetSQLQuery, so
                        ' that text must end without an ORDER BY of its own. Rows run from the
                        ' latest financial year name down, and from the highest order number down
                        ' within a year.
                        ws_Selection = " ORDER BY FinYear.yearName DESC, OrderHeader.orhNumber DESC, " & _
                                       "OrderHeader.orhCompanyOrderNo DESC , OrderHeader.orhDate DESC"
                        ' For code 1001 the finished text stays in ws_Query and is not run against
                        ' the database in this method. Its final shape is the base text, then
                        ' ORDER BY yearName descending, order number descending, company order
                        ' number descending and order date descending.
                        ws_Query += ws_Selection
                    Case 1002
                        wp_SetSQLQuery()
                        ' This sort matches 1001 without the company order number key. Rows with
                        ' the same year name and order number fall back to the latest order date
                        ' first.
                        ws_Selection = " ORDER BY FinYear.yearName DESC , OrderHeader.orhNumber DESC , OrderHeader.orhDate DESC"
                        ws_Query += ws_Selection
                    Case 2001 'Dealer wise delivery report
                        wp_SetSQLQuery()
                        ' Unlike its neighbours, this fragment has no leading space. The base text
                        ' for 2001 must therefore end in whitespace, or ORDER BY would run into
                        ' the last word of that text.
                        ws_Selection = "ORDER BY s.srnDealerlDeliveryDate DESC"
                        ws_Query += ws_Selection
                    Case 2002 'Datewise stock received report
                        ' Show All builds the stock query with this fragment empty. In Filter mode
                        ' the number branch fills it before calling wp_SetSQLQuery.
                        ws_StockSelection = ""
                        wp_SetSQLQuery()
                        ' ReceivedDate is sorted as an alias, so the 2002 stock query must return
                        ' a column with that name. The newest received date comes first.
                        ws_Selection = " ORDER BY ReceivedDate DESC"
                        ws_Query += ws_Selection
                    ' Code 21 differs from 1001 in one way: it binds the grid after the ORDER BY
                    ' is appended, so the grid receives the sorted text.
                    Case 21
                        wp_SetSQLQuery()
                        ' Latest financial year name first, then highest bill number within it.
                        ws_Selection = " ORDER BY FinYear.yearName DESC, bh.bihNumber DESC"
                        ws_Query += ws_Selection
                        ' The load comes after the append on purpose. If the load moved above the
                        ' append, the grid would get the base text without the year and bill
                        ' number sort.
                        ugrdReports.DataSource = ClsDataStore.Access.FillStatement(ws_Query)
                        wp_SetControlEditionQueries(21)
                    ' In Show All, code 22 binds the base text as it stands, with no ORDER BY
                    ' added by this method.
                    Case 22
                        wp_SetSQLQuery()
                        ugrdReports.DataSource = ClsDataStore.Access.FillStatement(ws_Query)
                        wp_SetControlEditionQueries(22)
                    ' Code 101 repeats 21 step for step, with the same bh alias and the same sort
                    ' keys. A change to one usually has to be made in the other.
                    Case 101
                        wp_SetSQLQuery()
                        ws_Selection = " ORDER BY FinYear.yearName DESC, bh.bihNumber DESC"
                        ws_Query += ws_Selection
                        ugrdReports.DataSource = ClsDataStore.Access.FillStatement(ws_Query)
                        wp_SetControlEditionQueries(101)
                    ' Code 102 mirrors 22: the base text is bound as built, and the same code is
                    ' then passed on to wp_SetControlEditionQueries.
                    Case 102
                        wp_SetSQLQuery()
                        ugrdReports.DataSource = ClsDataStore.Access.FillStatement(ws_Query)
                        wp_SetControlEditionQueries(102)

                    ' Code 31 sorts on bh.nbihNumber. The alias bh here refers to the header in
                    ' the 31 base text, whose number column is nbihNumber.
                    Case 31
                        wp_SetSQLQuery()

                        ws_Selection = " ORDER BY FinYear.yearName DESC , bh.nbihNumber DESC"
                        ws_Query += ws_Selection
                        ugrdReports.DataSource = ClsDataStore.Access.FillStatement(ws_Query)
                        wp_SetControlEditionQueries(31)
                    ' Code 32 names BillHeaderNonStock directly instead of using an alias. Its
                    ' base text must expose that table under its own name for the sort to resolve.
                    Case 32
                        wp_SetSQLQuery()
                        ws_Selection = " ORDER BY FinYear.yearName DESC ,BillHeaderNonStock.nbihNumber DESC"
                        ws_Query += ws_Selection
                        ugrdReports.DataSource = ClsDataStore.Access.FillStatement(ws_Query)
                        wp_SetControlEditionQueries(32)

                    ' yearName and bhsNumber have no table prefix here. Each must be a single,
                    ' unambiguous column in the 41 base text, or the database rejects the ORDER
                    ' BY.
                    Case 41
                        wp_SetSQLQuery()
                        ws_Selection = " ORDER BY yearName DESC, bhsNumber DESC"
                        ws_Query += ws_Selection
                        ugrdReports.DataSource = ClsDataStore.Access.FillStatement(ws_Query)
                        wp_SetControlEditionQueries(41)
                    ' Code 42 uses exactly the same sort as 41. Only the code passed to
                    ' wp_SetControlEditionQueries differs.
                    Case 42
                        wp_SetSQLQuery()
                        ws_Selection = " ORDER BY yearName DESC, bhsNumber DESC"
                        ws_Query += ws_Selection
                        ugrdReports.DataSource = ClsDataStore.Access.FillStatement(ws_Query)
                        wp_SetControlEditionQueries(42)
                    ' Code 51 builds the combined tax text and sorts it by the BillType literal
                    ' and then by bill number. Both names are aliases that the first part of that
                    ' text must define.
                    Case 51 'All bill tax
                        wp_SetSQLQuery()
                        ' Clearing the fragments here does not change the ws_Query text already
                        ' built. It only affects builds that come later.
                        ws_RBSelection = ""
                        ws_LBSelection = ""
                        ws_NSSelection = ""
                        ws_ServiceSelection = ""
                        ' Rows group alphabetically by the BillType literal of each part, then by
                        ' highest bill number first. For example, 'Local Billing' rows come before
                        ' 'Retail Billing' rows.
                        ws_Selection = " ORDER BY BillType ASC, BillNo DESC"
                        ws_Query += ws_Selection
                        ' The grid is bound only after the fragments are cleared and the ORDER BY
                        ' is appended. The cleared fragments do not affect this load, because
                        ' ws_Query was already built.
                        ugrdReports.DataSource = ClsDataStore.Access.FillStatement(ws_Query)
                        wp_SetControlEditionQueries(51)
                    ' Code 61 binds its base text with no sort added here, in the same way as
                    ' codes 11 to 19.
                    Case 61
                        wp_SetSQLQuery()
                        ugrdReports.DataSource = ClsDataStore.Access.FillStatement(ws_Query)
                        wp_SetControlEditionQueries(61)
                    ' Code 62 follows the pattern of 51: build the text, clear the four per-part
                    ' fragments, append the sort, then bind.
                    Case 62 ' Bill Details
                        wp_SetSQLQuery()
                        ws_RBSelection = "" : ws_LBSelection = "" : ws_NSSelection = "" : ws_ServiceSelection = ""
                        ' The sort is bill type ascending, then financial year descending, then
                        ' bill number descending. For example, two 'Local Bill' rows from the same
                        ' year with numbers 40 and 41 list 41 first.
                        ws_Selection = "  ORDER BY  BillType ASC, FinancialYear DESC, BillNo DESC"
                        ws_Query += ws_Selection
                        ugrdReports.DataSource = ClsDataStore.Access.FillStatement(ws_Query)
                        wp_SetControlEditionQueries(62)
                    ' Code 63 lists payments. The four per-part fragments are cleared after the
                    ' build, as in 51 and 62, so they are empty for the next report.
                    Case 63 'Customer Payment details

                        wp_SetSQLQuery()
                        ws_RBSelection = "" : ws_LBSelection = "" : ws_NSSelection = "" : ws_ServiceSelection = ""
                        ' Payments are grouped by customer name A to Z, then by bill type, and
                        ' within those by the newest payment date first.
                        ws_Selection = " ORDER BY Customer ASC, BillType ASC, PaymentDate DESC"
                        ws_Query += ws_Selection
                        ugrdReports.DataSource = ClsDataStore.Access.FillStatement(ws_Query)
                        wp_SetControlEditionQueries(63)
                    ' Codes 64 and 71 only run wp_SetSQLQuery in Show All. No sort is appended and
                    ' the grid is not loaded for them in this method.
                    Case 64
                        wp_SetSQLQuery()

                    Case 71
                        wp_SetSQLQuery()

                    Case 72
                        wp_SetSQLQuery()
                        ' Code 72 sorts by parent company name only. Rows within one company have
                        ' no fixed order set here.
                        ws_Selection = " ORDER BY ParentCompany.pcoName"
                        ws_Query += ws_Selection
                        ugrdReports.DataSource = ClsDataStore.Access.FillStatement(ws_Query)
                        wp_SetControlEditionQueries(72)
                    Case 73
                        wp_SetSQLQuery()


                        ' Rows group by parent company name. Within a company they run from
                        ' highest order number, then latest order date, then latest cheque date.
                        ' The last key needs ParentPayment to be joined in the 73 base text.
                        ws_Selection = "  ORDER BY pconame ASC, OrderHeader.orhNumber DESC, OrderHeader.orhDate DESC, ParentPayment.ppaChequeDate DESC"

                        ' Code 73 is not bound to the grid in Show All. The sorted text is left in
                        ' ws_Query only.
                        ws_Query += ws_Selection

                    ' Code 81 sorts service vouchers by svrDate, oldest first, and then binds.
                    Case 81
                        wp_SetSQLQuery()
                        ' Oldest service voucher date first, unlike most reports here, which list
                        ' newest first.
                        ws_Selection = " ORDER BY svrDate ASC"
                        ws_Query += ws_Selection
                        ugrdReports.DataSource = ClsDataStore.Access.FillStatement(ws_Query)
                        wp_SetControlEditionQueries(81)

                    ' Code 82 sorts by assigned date with the latest first, then by voucher date
                    ' with the latest first.
                    Case 82
                        wp_SetSQLQuery()
                        ws_Selection = " ORDER BY svhAssignedDate  DESC, svhDate DESC"
                        ws_Query += ws_Selection
                        ugrdReports.DataSource = ClsDataStore.Access.FillStatement(ws_Query)
                        wp_SetControlEditionQueries(82)
                    ' Completed vouchers are listed from the earliest completion date to the
                    ' latest.
                    Case 83 ' Service Voucher Complete
                        wp_SetSQLQuery()
                        ws_Selection = " ORDER BY svhCompletedDate ASC"
                        ws_Query += ws_Selection
                        ugrdReports.DataSource = ClsDataStore.Access.FillStatement(ws_Query)
                        wp_SetControlEditionQueries(83)
                    ' Code 84 sorts by the com alias, while 85 names the Complain table directly.
                    ' Each ORDER BY has to follow the naming of its own base text.
                    Case 84 ' Complaint deatil report

                        wp_SetSQLQuery()
                        ws_Selection = " ORDER BY com.compNumber DESC"
                        ws_Query += ws_Selection
                        ugrdReports.DataSource = ClsDataStore.Access.FillStatement(ws_Query)
                        wp_SetControlEditionQueries(84)
                    ' Code 85 lists complaints from the lowest number up, the reverse of 84.
                    Case 85
                        wp_SetSQLQuery()
                        ws_Selection = " ORDER BY Complain.compNumber ASC"
                        ws_Query += ws_Selection
                        ugrdReports.DataSource = ClsDataStore.Access.FillStatement(ws_Query)
                        wp_SetControlEditionQueries(85)
                    ' Codes 91, 92 and 93 use the same sort, highest card number first. Of the
                    ' three, only 93 binds the grid and calls wp_SetControlEditionQueries.
                    Case 91
                        wp_SetSQLQuery()
                        ws_Selection = " ORDER BY s.srnCardNo DESC"
                        ws_Query += ws_Selection
                    Case 92
                        wp_SetSQLQuery()
                        ws_Selection = " ORDER BY s.srnCardNo DESC"
                        ws_Query += ws_Selection
                    Case 93
                        wp_SetSQLQuery()
                        ws_Selection = " ORDER BY s.srnCardNo DESC"
                        ws_Query += ws_Selection
                        ugrdReports.DataSource = ClsDataStore.Access.FillStatement(ws_Query)
                        wp_SetControlEditionQueries(93)
                    Case 3000
                        wp_SetSQLQuery()
                        ' With no ASC or DESC, the sort is ascending, so the earliest installation
                        ' date comes first.
                        ws_Selection = " ORDER BY InstalledDate"
                        ws_Query += ws_Selection
                        ugrdReports.DataSource = ClsDataStore.Access.FillStatement(ws_Query)
                        wp_SetControlEditionQueries(3000)

                    ' Codes 5001 to 5008 only build text here. 5001 and 5005 sort by year name and
                    ' then purchase order number. The other six sort by year name alone, so their
                    ' order within a year is not fixed.
                    Case 5001
                        wp_SetSQLQuery()
                        ws_Selection = " ORDER BY FinYear.yearName DESC , poHeader.pohNumber DESC"
                        ws_Query += ws_Selection
                    Case 5002
                        wp_SetSQLQuery()
                        ws_Selection = " ORDER BY FinYear.yearName DESC"
                        ws_Query += ws_Selection
                    Case 5003
                        wp_SetSQLQuery()
                        ws_Selection = " ORDER BY FinYear.yearName DESC"
                        ws_Query += ws_Selection
                    Case 5004
                        wp_SetSQLQuery()
                        ws_Selection = " ORDER BY FinYear.yearName DESC"
                        ws_Query += ws_Selection
                    Case 5005
                        wp_SetSQLQuery()
                        ws_Selection = " ORDER BY FinYear.yearName DESC , poHeader.pohNumber DESC"
                        ws_Query += ws_Selection
                    Case 5006
                        wp_SetSQLQuery()
                        ws_Selection = " ORDER BY FinYear.yearName DESC"
                        ws_Query += ws_Selection
                    Case 5007
                        wp_SetSQLQuery()
                        ws_Selection = " ORDER BY FinYear.yearName DESC"
                        ws_Query += ws_Selection
                    Case 5008
                        wp_SetSQLQuery()
                        ws_Selection = " ORDER BY FinYear.yearName DESC"
                        ws_Query += ws_Selection
                End Select
            Else
                ' When neither Show All nor Filter is checked, nothing is built and the grid stays
                ' as it was. Within Filter, rbNumber or rbDate picks the range kind; if neither is
                ' checked, most cases run only their base query.
                If rbFilter.Checked = True Then
                    ' The Tag is read again for Filter mode. Codes 12 to 19 have no case here, so
                    ' a Filter run on them builds nothing and ws_Query stays empty.
                    Select Case CStr(tvtreeReport.SelectedNode.Tag)
                        ' Filter mode adds no range for this code, so the grid gets the same query
                        ' as Show All.
                        Case 11
                            ' Code 11 ignores rbNumber and rbDate alike. The same base text is
                            ' bound whatever range the user entered.
                            wp_SetSQLQuery()
                            ugrdReports.DataSource = ClsDataStore.Access.FillStatement(ws_Query)
                            wp_SetControlEditionQueries(11)
                        ' As in Show All, code 1001 only builds text in Filter mode and never
                        ' binds the grid.
                        Case 1001
                            wp_SetSQLQuery()
                            ' rbNumber is tested first, so rbDate is read only when rbNumber is
                            ' not checked.
                            If rbNumber.Checked = True Then
                                ' Both boxes must pass IsNumeric or no range is added, and in that
                                ' case the query also gets no ORDER BY. The bounds are inclusive:
                                ' From 10 To 20 keeps order numbers 10 through 20, eleven values.
                                ' A From larger than To returns no rows.
                                If IsNumeric(txtFromNo.Text) And IsNumeric(txtToNo.Text) Then
                                    ' Trim strips the blanks that IsNumeric tolerates around the
                                    ' digits before the text goes into the SQL.
                                    ws_Selection = " AND OrderHeader.orhNumber >= " & Trim(txtFromNo.Text) & " AND" & " OrderHeader.orhNumber <= " & Trim(txtToNo.Text) & " ORDER BY " & "FinYear.yearName DESC, OrderHeader.orhNumber DESC, OrderHeader.orhCompanyOrderNo DESC , OrderHeader.orhDate DESC"
                                    ' Worked example: From " 100 " To "105" becomes " AND
                                    ' OrderHeader.orhNumber >= 100 AND OrderHeader.orhNumber <=
                                    ' 105 ORDER BY FinYear.yearName DESC, ...". The AND start
                                    ' means the 1001 base text already has a WHERE.
                                    ws_Query += ws_Selection
                                End If
                            ElseIf rbDate.Checked = True Then
                                ' The date condition is attached to the base query before the
                                ' ORDER BY is appended, because a condition placed after ORDER BY
                                ' would not be valid SQL. Every date branch below keeps this
                                ' order.
                                wo_Reports.BaseQuery = ws_Query
                                ' dtpFromDate and dtpToDate are passed as the two Between bounds
                                ' on the order date.
                                wo_Reports.Add("OrderHeader.orhDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, dtpToDate.Value, True)
                                ' GetQuery's result replaces ws_Query completely. From here on,
                                ' ws_Query is the base text with the date condition attached.
                                ws_Query = wo_Reports.GetQuery()
                                ws_Selection = " ORDER BY FinYear.yearName DESC , OrderHeader.orhNumber DESC , " & _
                                               "OrderHeader.orhCompanyOrderNo DESC , OrderHeader.orhDate DESC "
                                ' The ORDER BY goes last, after the date condition, so the
                                ' finished text reads base, condition, sort.
                                ws_Query += ws_Selection
                            End If
                        ' Code 1002 follows 1001 branch for branch. Only the sort keys differ:
                        ' there is no company order number key.
                        Case 1002
                            wp_SetSQLQuery()
                            If rbNumber.Checked = True Then
                                If IsNumeric(txtFromNo.Text) And IsNumeric(txtToNo.Text) Then
                                    ' Example: From 1 To 3 keeps orders 1, 2 and 3, listed by year
                                    ' name descending and then by order number 3, 2, 1.
                                    ws_Selection = " AND OrderHeader.orhNumber >= " & Trim(txtFromNo.Text) & " AND" & " OrderHeader.orhNumber <= " & Trim(txtToNo.Text) & " ORDER BY " & "FinYear.yearName DESC, OrderHeader.orhNumber DESC, OrderHeader.orhDate DESC"
                                    ws_Query += ws_Selection
                                End If
                            ElseIf rbDate.Checked = True Then
                                wo_Reports.BaseQuery = ws_Query
                                ' Between is applied to OrderHeader.orhDate with the two picker
                                ' values, the same column 1001 filters on.
                                wo_Reports.Add("OrderHeader.orhDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, dtpToDate.Value, True)
                                ws_Query = wo_Reports.GetQuery()
                                ws_Selection = " ORDER BY FinYear.yearName DESC, OrderHeader.orhNumber DESC, OrderHeader.orhDate DESC "
                                ws_Query += ws_Selection
                            End If
                        ' Code 2001 filters numbers on the order number but dates on the dealer
                        ' delivery date. The two modes therefore select by different columns.
                        Case 2001 ' Dealer wise Delivery report
                            wp_SetSQLQuery()
                            If rbNumber.Checked = True Then
                                If IsNumeric(txtFromNo.Text) And IsNumeric(txtToNo.Text) Then
                                    ' The number range is on the order number, but the rows are
                                    ' sorted by dealer delivery date.
                                    ws_Selection = " AND OrderHeader.orhNumber >= " & Trim(txtFromNo.Text) & " AND" & " OrderHeader.orhNumber <= " & Trim(txtToNo.Text) & " ORDER BY " & "s.srnDealerlDeliveryDate DESC"
                                    ws_Query += ws_Selection
                                End If
                            ElseIf rbDate.Checked = True Then
                                wo_Reports.BaseQuery = ws_Query
                                ' The date range applies to s.srnDealerlDeliveryDate, the same
                                ' column the rows are sorted by.
                                wo_Reports.Add("s.srnDealerlDeliveryDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, dtpToDate.Value, True)
                                ws_Query = wo_Reports.GetQuery()
                                ws_Selection = " ORDER BY s.srnDealerlDeliveryDate DESC "
                                ws_Query += ws_Selection
                            End If
                        ' Code 2002 does not call wp_SetSQLQuery at the top. The number branch
                        ' calls it after setting the fragment, and the date branch does not call
                        ' it at all and writes ws_Query from scratch.
                        Case 2002 'Datewise stock received
                            ' The label changes before either branch runs. It shows the report
                            ' name even when non-numeric boxes stop the number branch from
                            ' building anything.
                            lblDisplay.Text = "Datewise Stock Received"
                            If rbNumber.Checked = True Then
                                ' ws_StockSelection is set before wp_SetSQLQuery builds the stock
                                ' query. ws_Selection holds only the ORDER BY and is appended
                                ' after that build.
                                If IsNumeric(txtFromNo.Text) And IsNumeric(txtToNo.Text) Then
                                    ws_StockSelection = " AND OrderHeader.orhNumber >= " & Trim(txtFromNo.Text) & " AND" & " OrderHeader.orhNumber <= " & Trim(txtToNo.Text)
                                    ws_Selection = " ORDER BY ReceivedDate DESC"
                                    ' wp_SetSQLQuery is called only after ws_StockSelection has
                                    ' its range. Calling it before the assignment would build the
                                    ' stock text without the range.
                                    wp_SetSQLQuery()
                                    ' The ORDER BY is appended after the build, so it ends up at
                                    ' the very end of the finished text.
                                    ws_Query += ws_Selection
                                End If
                            ElseIf rbDate.Checked = True Then
                                ' This is the in-stock part: serials with no delivered date. The
                                ' WHERE on orhBillingType_lstID drops serials with no order header
                                ' too, since a null type never passes the <> 1 test.
                                ws_Query1 = "SELECT 'In Stock' as Status,  s.srnDealerlDeliveryDate AS ReceivedDate," & _
                                            "ParentCompany.pcoName AS ParentCompany, p.proName AS Model, sysChild.lstName AS Capacity, " & _
                                            "s.srnSerialNumber AS SerialNumber, s.srnParentInvoiceNo AS CompanyInvoiceNo," & _
                                            " s.srnParentInvoiceDate AS CompanyInvoiceDate, s.srnRemarks AS Remarks," & _
                                            "OrderDetail.ordRate AS Rate, OrderHeader.orhNumber AS OrderNo, OrderHeader.orhDate AS OrderDate" & _
                                            " FROM ((((SerialNo AS s LEFT JOIN Product AS p ON s.proID = p.proID) LEFT JOIN OrderDetail " & _
                                            "ON s.ordID = OrderDetail.ordID) LEFT JOIN OrderHeader ON OrderDetail.orhID = OrderHeader.orhID) " & _
                                            "LEFT JOIN ParentCompany ON p.pcoID = ParentCompany.pcoID) LEFT JOIN sysChild ON p.proCapacity_lstID = sysChild.lstID " & _
                                            "WHERE(((OrderHeader.orhBillingType_lstID) <> 1) And ((s.srnDelivedDate) Is Null))"

                                ' This is the sold part: srnDelivedDate is set. Rate here is the
                                ' product street price, while the in-stock part takes it from the
                                ' order line. Both parts leave out orders whose billing type is 1.
                                ws_Query2 = "SELECT 'Sold' as Status, s.srnDealerlDeliveryDate AS ReceivedDate, " & _
                                            " ParentCompany.pcoName AS ParentCompany, p.proName AS Model, sysChild.lstName AS Capacity, " & _
                                            " s.srnSerialNumber AS SerialNumber, s.srnParentInvoiceNo AS CompanyInvoiceNo, " & _
                                            "s.srnParentInvoiceDate AS CompanyInvoiceDate, s.srnRemarks AS Remarks,p.proStreetPrice" & _
                                            " AS Rate, OrderHeader.orhNumber AS OrderNo, OrderHeader.orhDate AS OrderDate FROM ((((SerialNo " & _
                                            "AS s LEFT JOIN Product AS p ON s.proID = p.proID) LEFT JOIN OrderDetail ON s.ordID = OrderDetail.ordID)" & _
                                            " LEFT JOIN OrderHeader ON OrderDetail.orhID = OrderHeader.orhID) LEFT JOIN ParentCompany ON p.pcoID = ParentCompany.pcoID)" & _
                                            " LEFT JOIN sysChild ON p.proCapacity_lstID = sysChild.lstID WHERE (((OrderHeader.orhBillingType_lstID)<>1) " & _
                                            "AND ((s.srnDelivedDate) Is Not Null))"


                                ' The first builder receives the in-stock text as its base, and
                                ' the condition on the dealer delivery date is added to that part.
                                wo_Reports.BaseQuery = ws_Query1
                                wo_Reports.Add("s.srnDealerlDeliveryDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, dtpToDate.Value, True)
                                ' ws_Query1 now holds the in-stock part with its date condition.
                                ' ws_Query2 is still the bare sold text.
                                ws_Query1 = wo_Reports.GetQuery()

                                ' A fresh ClsConditionBuilder is made for each part. Otherwise the
                                ' condition already added for the previous part would also be
                                ' applied to this one.
                                wo_Reports = New ClsConditionBuilder
                                ' The new builder starts from the sold text, so only the condition
                                ' added just below applies to it.
                                wo_Reports.BaseQuery = ws_Query2
                                wo_Reports.Add("s.srnDealerlDeliveryDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, dtpToDate.Value, True)
                                ' Both parts now carry the same date range on
                                ' s.srnDealerlDeliveryDate. The union below therefore covers one
                                ' period for both statuses.
                                ws_Query2 = wo_Reports.GetQuery()

                                ' ReceivedDate is the alias from the first SELECT. A union takes
                                ' its column names from its first part, so the ORDER BY sorts the
                                ' combined rows by that name.
                                ws_Selection = " ORDER BY ReceivedDate DESC"
                                ' UNION ALL pairs columns by position, not by name, so both SELECT
                                ' lists must keep the same number and order of columns. The parts
                                ' cannot overlap, because one requires srnDelivedDate to be null
                                ' and the other requires it to be set. A serial row therefore
                                ' appears under only one status.
                                ws_Query = ws_Query1 & " UNION ALL " & ws_Query2 & ws_Selection

                            End If
                        ' Code 21 binds the grid in both modes. Number and date ranges apply to
                        ' bh.bihNumber and bh.bihDate.
                        Case 21
                            wp_SetSQLQuery()
                            If rbNumber.Checked = True Then
                                If IsNumeric(txtFromNo.Text) And IsNumeric(txtToNo.Text) Then


                                    ' This fragment starts with AND, so the base query for this
                                    ' report must already have a WHERE.
                                    ws_Selection = " AND bh.bihNumber >= " & Trim(txtFromNo.Text) & " AND" & " bh.bihNumber <= " & Trim(txtToNo.Text) & " ORDER BY FinYear.yearName DESC, bh.bihNumber DESC"
                                    ' Example: From 5 To 7 adds " AND bh.bihNumber >= 5 AND
                                    ' bh.bihNumber <= 7" and then the sort, so bills 5, 6 and 7
                                    ' are listed as 7, 6, 5 within each year name.
                                    ws_Query += ws_Selection
                                End If
                                ' This load runs whether or not the range was added, so
                                ' non-numeric boxes load the unfiltered list.
                                ugrdReports.DataSource = ClsDataStore.Access.FillStatement(ws_Query)
                                wp_SetControlEditionQueries(21)

                            ElseIf rbDate.Checked = True Then
                                ' The date branch reuses the base text from wp_SetSQLQuery at the
                                ' top of this case and hands it to the builder.
                                wo_Reports.BaseQuery = ws_Query
                                wo_Reports.Add("bh.bihDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, dtpToDate.Value, True)
                                ws_Query = wo_Reports.GetQuery()

                                ws_Selection = " ORDER BY FinYear.yearName DESC, bh.bihNumber DESC "
                                ws_Query += ws_Selection
                                ' The bind follows the appended sort, so the grid shows the
                                ' date-filtered rows by year name and then by bill number, highest
                                ' first.
                                ugrdReports.DataSource = ClsDataStore.Access.FillStatement(ws_Query)
                                wp_SetControlEditionQueries(21)

                            End If
                        ' Code 22 in number mode relies on wp_SetSQLQuery. In date mode it writes
                        ' its own two-part union for billing type 2.
                        Case 22
                            wp_SetSQLQuery()
                            If rbNumber.Checked = True Then
                                If IsNumeric(txtFromNo.Text) And IsNumeric(txtToNo.Text) Then
                                    ' ws_Selection holds only the range, with no ORDER BY, and is
                                    ' set before wp_SetSQLQuery runs a second time. Nothing in
                                    ' this branch appends it to ws_Query after that call.
                                    ws_Selection = " AND BillHeader.bihNumber >= " & Trim(txtFromNo.Text) & " AND" & " BillHeader.bihNumber <= " & Trim(txtToNo.Text)
                                    wp_SetSQLQuery()
                                End If
                                ' The load reads whatever ws_Query holds after the build. With
                                ' non-numeric boxes, that is the text from the first
                                ' wp_SetSQLQuery call.
                                ugrdReports.DataSource = ClsDataStore.Access.FillStatement(ws_Query)
                                wp_SetControlEditionQueries(22)
                            ElseIf rbDate.Checked = True Then
                                ' These are the stock lines of bills with billing type 2. The LEFT
                                ' JOINs from billDetails keep lines that have no challan or
                                ' serial; such lines show a null serial.
                                ws_Query1 = _
                                "SELECT FinYear.yearName as FinancialYear,'Stock Items' AS Items,BillHeader.bihNumber AS BillNo,BillHeader.bihBillSeries as CustomBillSeries, BillHeader.bihDate AS BillDate, BillHeader.bihName AS BillingName, " & _
                                "ParentCompany.pcoName AS ParentCompany, p.proName AS ProductName, " & _
                                "Ton.lstName AS Capacity, s.srnSerialNumber AS SerialNoOrDescription, bd.bidRate AS Rate," & _
                                " bd.bidQty AS Qty, bd.bidAmount AS Amount, BillHeader.bihCancelledDate AS" & _
                                " CancelledDate, BillHeader.bihCancelledReason AS CancelledReason" & _
                                " FROM ((((((billDetails AS bd LEFT JOIN dcDetail AS dc ON bd.dcdID =" & _
                                " dc.dcdID) LEFT JOIN SerialNo AS s ON dc.srnID = s.srnID) LEFT JOIN " & _
                                "Product AS p ON bd.proID = p.proID) LEFT JOIN BillHeader ON bd.bihID" & _
                                " = BillHeader.bihId) LEFT JOIN ParentCompany ON p.pcoID = ParentCompany.pcoID)" & _
                                " LEFT JOIN sysChild AS Ton ON p.proCapacity_lstID = Ton.lstID)" & _
                                " LEFT JOIN FinYear ON BillHeader.YearID = FinYear.yearID WHERE(((BillHeader.bihBillingType_lstID) = 2))"

                                ' These are the non-stock lines of the same bills. The two ''
                                ' columns sit in the ParentCompany and Capacity positions, and the
                                ' description lands under SerialNoOrDescription, so the column
                                ' count matches the stock part at 15.
                                ws_Query2 = _
                                " SELECT FinYear.yearName as FinancialYear, 'Non-Stock Items' AS Items, BillHeader.bihNumber AS BillNo, BillHeader.bihBillSeries as CustomBillSeries, BillHeader.bihDate AS BillDate, BillHeader.bihName AS BillingName, '' AS Expr2, ProductNonStock.nproName AS Product, '' AS Expr3, BillDetailsOthers.bidoDescription AS Item, BillDetailsOthers.bidoRate AS Rate, BillDetailsOthers.bidoQty AS Qty, BillDetailsOthers.bidoAmount AS Amount, BillHeader.bihCancelledDate AS" & _
                                " CancelledDate, BillHeader.bihCancelledReason AS CancelledReason" & _
                                " FROM ((BillDetailsOthers LEFT JOIN BillHeader ON BillDetailsOthers.bihID =" & _
                                " BillHeader.bihId) LEFT JOIN ProductNonStock ON BillDetailsOthers.nproID =" & _
                                " ProductNonStock.nproID)" & _
                                " LEFT JOIN FinYear ON BillHeader.YearID = FinYear.yearID WHERE (((BillHeader.bihBillingType_lstID)=2))"

                                ' The first builder filters the stock part on BillHeader.bihDate.
                                wo_Reports.BaseQuery = ws_Query1
                                wo_Reports.Add("BillHeader.bihDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, dtpToDate.Value, True)
                                ws_Query1 = wo_Reports.GetQuery()

                                ' A fresh builder is made for the non-stock part. Its
                                ' BillHeader.bihDate condition is added on its own.
                                wo_Reports = New ClsConditionBuilder
                                wo_Reports.BaseQuery = ws_Query2
                                wo_Reports.Add("BillHeader.bihDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, dtpToDate.Value, True)
                                ws_Query2 = wo_Reports.GetQuery()

                                ' Within one bill, Items DESC puts 'Stock Items' ahead of
                                ' 'Non-Stock Items', because S sorts after N. Sorting uses the
                                ' aliases of the first part.
                                ws_Selection = " ORDER BY FinancialYear DESC,  BillNo DESC, Items DESC "

                                ' The finished text is: stock part, UNION ALL, non-stock part,
                                ' then the sort. The sort uses FinancialYear, BillNo and Items
                                ' from the stock part.
                                ws_Query = ws_Query1 & " UNION ALL " & ws_Query2 & ws_Selection
                                ugrdReports.DataSource = ClsDataStore.Access.FillStatement(ws_Query)
                                wp_SetControlEditionQueries(22)

                            End If

                        ' Code 101 repeats 21 line for line, with the same bh fields and sort,
                        ' passing 101 to wp_SetControlEditionQueries.
                        Case 101
                            wp_SetSQLQuery()
                            If rbNumber.Checked = True Then
                                If IsNumeric(txtFromNo.Text) And IsNumeric(txtToNo.Text) Then


                                    ws_Selection = " AND bh.bihNumber >= " & Trim(txtFromNo.Text) & " AND" & " bh.bihNumber <= " & Trim(txtToNo.Text) & " ORDER BY FinYear.yearName DESC, bh.bihNumber DESC"
                                    ws_Query += ws_Selection
                                End If
                                ugrdReports.DataSource = ClsDataStore.Access.FillStatement(ws_Query)
                                wp_SetControlEditionQueries(101)

                            ElseIf rbDate.Checked = True Then
                                wo_Reports.BaseQuery = ws_Query
                                wo_Reports.Add("bh.bihDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, dtpToDate.Value, True)
                                ws_Query = wo_Reports.GetQuery()

                                ws_Selection = " ORDER BY FinYear.yearName DESC, bh.bihNumber DESC "
                                ws_Query += ws_Selection
                                ugrdReports.DataSource = ClsDataStore.Access.FillStatement(ws_Query)
                                wp_SetControlEditionQueries(101)

                            End If
                        ' Code 102 repeats 22. In the number branch, the range goes into
                        ' ws_Selection before the second wp_SetSQLQuery call.
                        Case 102
                            wp_SetSQLQuery()
                            If rbNumber.Checked = True Then
                                If IsNumeric(txtFromNo.Text) And IsNumeric(txtToNo.Text) Then
                                    ' As with 22, this fragment is a bare range on
                                    ' BillHeader.bihNumber with no ORDER BY, and it is not
                                    ' appended here after the call.
                                    ws_Selection = " AND BillHeader.bihNumber >= " & Trim(txtFromNo.Text) & " AND" & " BillHeader.bihNumber <= " & Trim(txtToNo.Text)
                                    wp_SetSQLQuery()
                                End If
                                ugrdReports.DataSource = ClsDataStore.Access.FillStatement(ws_Query)
                                wp_SetControlEditionQueries(102)
                            ElseIf rbDate.Checked = True Then
                                ' This uses the same layout as the report 22 union, but for
                                ' billing type 7. A column change in one must be made in both
                                ' parts here and in both parts there.
                                ws_Query1 = _
                                "SELECT FinYear.yearName as FinancialYear,'Stock Items' AS Items,BillHeader.bihNumber AS BillNo,BillHeader.bihBillSeries as CustomBillSeries, BillHeader.bihDate AS BillDate, BillHeader.bihName AS BillingName, " & _
                                "ParentCompany.pcoName AS ParentCompany, p.proName AS ProductName, " & _
                                "Ton.lstName AS Capacity, s.srnSerialNumber AS SerialNoOrDescription, bd.bidRate AS Rate," & _
                                " bd.bidQty AS Qty, bd.bidAmount AS Amount, BillHeader.bihCancelledDate AS" & _
                                " CancelledDate, BillHeader.bihCancelledReason AS CancelledReason" & _
                                " FROM ((((((billDetails AS bd LEFT JOIN dcDetail AS dc ON bd.dcdID =" & _
                                " dc.dcdID) LEFT JOIN SerialNo AS s ON dc.srnID = s.srnID) LEFT JOIN " & _
                                "Product AS p ON bd.proID = p.proID) LEFT JOIN BillHeader ON bd.bihID" & _
                                " = BillHeader.bihId) LEFT JOIN ParentCompany ON p.pcoID = ParentCompany.pcoID)" & _
                                " LEFT JOIN sysChild AS Ton ON p.proCapacity_lstID = Ton.lstID)" & _
                                " LEFT JOIN FinYear ON BillHeader.YearID = FinYear.yearID WHERE(((BillHeader.bihBillingType_lstID) = 7))"

                                ' This part must keep its 15 columns in the same order as
                                ' ws_Query1 for the UNION ALL to line up.
                                ws_Query2 = _
                                "SELECT FinYear.yearName as FinancialYear, 'Non-Stock Items' AS Items, BillHeader.bihNumber AS BillNo, BillHeader.bihBillSeries as CustomBillSeries, BillHeader.bihDate AS BillDate, BillHeader.bihName AS BillingName, '' AS Expr2, ProductNonStock.nproName AS Product, '' AS Expr3, BillDetailsOthers.bidoDescription AS Item, BillDetailsOthers.bidoRate AS Rate, BillDetailsOthers.bidoQty AS Qty, BillDetailsOthers.bidoAmount AS Amount, BillHeader.bihCancelledDate AS" & _
                                " CancelledDate, BillHeader.bihCancelledReason AS CancelledReason" & _
                                " FROM ((BillDetailsOthers LEFT JOIN BillHeader ON BillDetailsOthers.bihID =" & _
                                " BillHeader.bihId) LEFT JOIN ProductNonStock ON BillDetailsOthers.nproID =" & _
                                " ProductNonStock.nproID)" & _
                                " LEFT JOIN FinYear ON BillHeader.YearID = FinYear.yearID WHERE (((BillHeader.bihBillingType_lstID) = 7))"

                                ' The stock part for billing type 7 is filtered on
                                ' BillHeader.bihDate by the first builder.
                                wo_Reports.BaseQuery = ws_Query1
                                wo_Reports.Add("BillHeader.bihDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, dtpToDate.Value, True)
                                ws_Query1 = wo_Reports.GetQuery()

                                wo_Reports = New ClsConditionBuilder
                                wo_Reports.BaseQuery = ws_Query2
                                wo_Reports.Add("BillHeader.bihDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, dtpToDate.Value, True)
                                ws_Query2 = wo_Reports.GetQuery()

                                ws_Selection = " ORDER BY FinancialYear DESC,  BillNo DESC, Items DESC "

                                ' As in 22, the union is sorted by year, then bill number, and
                                ' stock lines come ahead of non-stock lines within a bill.
                                ws_Query = ws_Query1 & " UNION ALL " & ws_Query2 & ws_Selection
                                ugrdReports.DataSource = ClsDataStore.Access.FillStatement(ws_Query)
                                wp_SetControlEditionQueries(102)


                            End If

                        ' Code 31 filters the non-stock header through the alias bh, on nbihNumber
                        ' and nbihDate.
                        Case 31
                            wp_SetSQLQuery()
                            If rbNumber.Checked = True Then
                                If IsNumeric(txtFromNo.Text) And IsNumeric(txtToNo.Text) Then
                                    ' This fragment starts with WHERE, so the base query for this
                                    ' report must have no WHERE of its own. The date branch adds
                                    ' its condition through ClsConditionBuilder instead.
                                    ws_Selection = " WHERE bh.nbihNumber >= " & Trim(txtFromNo.Text) & " AND" & " bh.nbihNumber <= " & Trim(txtToNo.Text) & " ORDER BY FinYear.yearName DESC, bh.nbihNumber DESC"
                                    ' Example: From 12 To 12 gives " WHERE bh.nbihNumber >= 12 AND
                                    ' bh.nbihNumber <= 12", which keeps bill 12 in every year.
                                    ws_Query += ws_Selection
                                End If
                                ugrdReports.DataSource = ClsDataStore.Access.FillStatement(ws_Query)
                                wp_SetControlEditionQueries(31)
                            ElseIf rbDate.Checked = True Then
                                ' In date mode the builder takes the base text and adds the
                                ' condition on bh.nbihDate itself.
                                wo_Reports.BaseQuery = ws_Query
                                wo_Reports.Add("bh.nbihDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, dtpToDate.Value, True)
                                ws_Query = wo_Reports.GetQuery()
                                ws_Selection = " ORDER BY FinYear.yearName DESC , bh.nbihNumber DESC "
                                ws_Query += ws_Selection
                                ugrdReports.DataSource = ClsDataStore.Access.FillStatement(ws_Query)
                                wp_SetControlEditionQueries(31)

                            End If

                        ' Code 32 has the same steps as 31 but names BillHeaderNonStock directly
                        ' in the range, the date condition and the sort.
                        Case 32
                            wp_SetSQLQuery()
                            If rbNumber.Checked = True Then
                                If IsNumeric(txtFromNo.Text) And IsNumeric(txtToNo.Text) Then
                                    ' Starts with WHERE for the same reason: this report's base
                                    ' query carries no WHERE clause.
                                    ws_Selection = " WHERE BillHeaderNonStock.nbihNumber >= " & Trim(txtFromNo.Text) & " AND" & " BillHeaderNonStock.nbihNumber <= " & Trim(txtToNo.Text) & " ORDER BY FinYear.yearName DESC, BillHeaderNonStock.nbihNumber DESC"
                                    ws_Query += ws_Selection
                                End If
                                ugrdReports.DataSource = ClsDataStore.Access.FillStatement(ws_Query)
                                wp_SetControlEditionQueries(32)
                            ElseIf rbDate.Checked = True Then
                                wo_Reports.BaseQuery = ws_Query
                                wo_Reports.Add("BillHeaderNonStock.nbihDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, dtpToDate.Value, True)
                                ws_Query = wo_Reports.GetQuery()
                                ws_Selection = " ORDER BY FinYear.yearName DESC, BillHeaderNonStock.nbihNumber DESC "
                                ws_Query += ws_Selection
                                ugrdReports.DataSource = ClsDataStore.Access.FillStatement(ws_Query)
                                wp_SetControlEditionQueries(32)

                            End If
                        ' Code 41 filters service bills by bhs.bhsNumber or bhs.bhsDate but sorts
                        ' on the unqualified yearName and bhsNumber.
                        Case 41
                            wp_SetSQLQuery()
                            If rbNumber.Checked = True Then
                                If IsNumeric(txtFromNo.Text) And IsNumeric(txtToNo.Text) Then
                                    ' Starts with WHERE, so the service bill base query must have
                                    ' no WHERE of its own.
                                    ws_Selection = " WHERE bhs.bhsNumber >= " & Trim(txtFromNo.Text) & " AND" & " bhs.bhsNumber <= " & Trim(txtToNo.Text) & " ORDER BY yearName DESC, bhsNumber DESC"
                                    ' Example: From 1 To 50 keeps service bills 1 through 50 and
                                    ' lists them by year name descending, then by bill number
                                    ' descending.
                                    ws_Query += ws_Selection

                                End If
                                ugrdReports.DataSource = ClsDataStore.Access.FillStatement(ws_Query)
                                wp_SetControlEditionQueries(41)

                            ElseIf rbDate.Checked = True Then
                                ' The date condition is applied to bhs.bhsDate.
                                wo_Reports.BaseQuery = ws_Query
                                wo_Reports.Add("bhs.bhsDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, dtpToDate.Value, True)
                                ws_Query = wo_Reports.GetQuery()
                                ws_Selection = " ORDER BY yearName DESC, bhsNumber DESC "
                                ws_Query += ws_Selection
                            End If
                            ' This load runs after the If for either mode. In date mode it is the
                            ' only place the grid gets filled.
                            ugrdReports.DataSource = ClsDataStore.Access.FillStatement(ws_Query)
                            wp_SetControlEditionQueries(41)
                        ' Code 42 repeats 41, including the WHERE-started range and the bhs date
                        ' column, and passes 42 on.
                        Case 42
                            wp_SetSQLQuery()
                            If rbNumber.Checked = True Then
                                If IsNumeric(txtFromNo.Text) And IsNumeric(txtToNo.Text) Then
                                    ws_Selection = " WHERE bhs.bhsNumber >= " & Trim(txtFromNo.Text) & " AND" & " bhs.bhsNumber <= " & Trim(txtToNo.Text) & " ORDER BY yearName DESC, bhsNumber DESC"
                                    ws_Query += ws_Selection

                                End If
                                ugrdReports.DataSource = ClsDataStore.Access.FillStatement(ws_Query)
                                wp_SetControlEditionQueries(42)
                            ElseIf rbDate.Checked = True Then
                                wo_Reports.BaseQuery = ws_Query
                                wo_Reports.Add("bhs.bhsDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, dtpToDate.Value, True)
                                ws_Query = wo_Reports.GetQuery()
                                ws_Selection = " ORDER BY yearName DESC, bhsNumber DESC "
                                ws_Query += ws_Selection
                                ugrdReports.DataSource = ClsDataStore.Access.FillStatement(ws_Query)
                                wp_SetControlEditionQueries(42)
                            End If
                        ' Code 51 does not call wp_SetSQLQuery at the top. The number branch calls
                        ' it once the four fragments are set, and the date branch writes four
                        ' parts of its own.
                        Case 51 'All bill tax

                            lblDisplay.Text = "All Bill Tax"
                            ' Local and retail fragments start with AND, while non-stock and
                            ' service start with WHERE. This matches the parts as written in the
                            ' date branch: the first two already filter on billing type, the last
                            ' two have no WHERE.
                            If rbNumber.Checked = True Then
                                ' Nothing is built or loaded unless both boxes are numeric.
                                ' Otherwise the grid keeps the rows it had before.
                                If IsNumeric(txtFromNo.Text) And IsNumeric(txtToNo.Text) Then
                                    ' Example: From 10 To 20 gives " AND BillHeader.bihNumber >=
                                    ' 10 AND BillHeader.bihNumber <= 20". The same bounds are
                                    ' copied into all four fragments, so each bill family is cut
                                    ' to numbers 10 to 20.
                                    ws_LBSelection = " AND BillHeader.bihNumber >= " & Trim(txtFromNo.Text) & " AND BillHeader.bihNumber <= " & Trim(txtToNo.Text)
                                    ws_RBSelection = " AND BillHeader.bihNumber >= " & Trim(txtFromNo.Text) & " AND BillHeader.bihNumber <= " & Trim(txtToNo.Text)
                                    ws_NSSelection = " WHERE BillHeaderNonStock.nbihNumber >= " & Trim(txtFromNo.Text) & " AND BillHeaderNonStock.nbihNumber <= " & Trim(txtToNo.Text)
                                    ws_ServiceSelection = " WHERE BillHeaderService.bhsNumber >= " & Trim(txtFromNo.Text) & " AND BillHeaderService.bhsNumber <= " & Trim(txtToNo.Text)
                                    ws_Selection = " ORDER BY BillType ASC, BillNo DESC"
                                    ' The fragments must be set before wp_SetSQLQuery runs.
                                    ' ws_Selection is added afterwards so the ORDER BY lands at
                                    ' the end of the built query.
                                    wp_SetSQLQuery()
                                    ws_Query += ws_Selection
                                    ugrdReports.DataSource = ClsDataStore.Access.FillStatement(ws_Query)
                                    wp_SetControlEditionQueries(51)
                                End If
                            ElseIf rbDate.Checked = True Then
                                ' The RIGHT JOIN keeps every BillTax row. A tax row without a
                                ' header has a null billing type, however, and the WHERE drops it,
                                ' so only taxes of type 2 bills remain.
                                ws_Query1 = "SELECT  FinYear.yearName AS FinancialYear,  'Local Billing' AS BillType, BillHeader.bihNumber AS BillNo, " & _
                                        " BillHeader.bihBillSeries as CustomBillSeries, BillHeader.bihDate AS BillDate, Tax.taxName AS Tax, " & _
                                        "BillTax.btTaxableAmount AS TaxableAmount, BillTax.btPercentage AS Percentage, " & _
                                        " BillTax.btAmount AS Amount, BillHeader.bihCancelledDate AS CancelledDate," & _
                                        " BillHeader.bihCancelledReason AS CancelledRemarks FROM ((BillHeader RIGHT" & _
                                        " JOIN BillTax  ON BillHeader.bihId = BillTax.bihID) LEFT " & _
                                        "JOIN FinYear ON BillHeader.YearID = FinYear.yearID) LEFT JOIN Tax ON BillTax.taxID = Tax.taxId WHERE" & _
                                        " (((BillHeader.bihBillingType_lstID)=2))"
                                ' The retail part has the same eleven columns as the local part.
                                ' Only the BillType literal and billing type 7 differ.
                                ws_Query2 = "SELECT  FinYear.yearName AS FinancialYear,'Retail Billing' AS BillType, BillHeader.bihNumber " & _
                                       " AS BillNo, BillHeader.bihBillSeries as CustomBillSeries, " & _
                                       "BillHeader.bihDate AS BillDate, Tax.taxName AS Tax," & _
                                       " BillTax.btTaxableAmount AS TaxableAmount, BillTax.btPercentage AS Percentage, " & _
                                       " BillTax.btAmount AS Amount, BillHeader.bihCancelledDate AS CancelledDate, " & _
                                       "BillHeader.bihCancelledReason AS CancelledRemarks" & _
                                       " FROM ((BillHeader RIGHT JOIN BillTax  ON BillHeader.bihId" & _
                                       " = BillTax.bihID) LEFT JOIN FinYear ON BillHeader.YearID =" & _
                                       " FinYear.yearID) LEFT JOIN Tax ON BillTax.taxID = Tax.taxId WHERE" & _
                                       " (((BillHeader.bihBillingType_lstID)=7))"
                                ' The later parts carry no aliases; the grid shows the names of
                                ' the first part, such as BillNo and TaxableAmount. Non-stock and
                                ' service taxes are not restricted by any billing type.
                                ws_Query3 = "SELECT  FinYear.yearName as FinancialYear,'Non-Stock Bill' as BillType, " & _
                                        " BillHeaderNonStock.nbihNumber, BillHeaderNonStock.nbihBillSeries as CustomBillSeries, " & _
                                        "BillHeaderNonStock.nbihDate, Tax.taxName, " & _
                                        " BillTaxNonStock.nbtTaxableAmount, BillTaxNonStock.nbtPercentage, " & _
                                        " BillTaxNonStock.nbtAmount, BillHeaderNonStock.nbihCancelledDate," & _
                                        " BillHeaderNonStock.nbihCancelledReason" & _
                                        " FROM ((BillHeaderNonStock RIGHT JOIN BillTaxNonStock ON BillHeaderNonStock.nbihId = " & _
                                        " BillTaxNonStock.nbihId) LEFT JOIN Tax ON BillTaxNonStock.taxID =" & _
                                        " Tax.taxId) LEFT JOIN FinYear ON BillHeaderNonStock.YearID = FinYear.yearID"

                                ' This part has no aliases apart from CustomBillSeries. Its
                                ' columns appear under the first part's names, so its year name
                                ' shows as FinancialYear and the 'Service Bill' literal as
                                ' BillType.
                                ws_Query4 = "SELECT  FinYear.yearName,'Service Bill', " & _
                                        "BillHeaderService.bhsNumber, " & _
                                        " BillHeaderService.bhsBillSeries as CustomBillSeries," & _
                                        "BillHeaderService.bhsDate,Tax.taxName," & _
                                        "BillTaxService.btsTaxableAmount, BillTaxService.btsPercentage," & _
                                        " BillTaxService.btsAmount, BillHeaderService.bhsCancelledDate, " & _
                                        " BillHeaderService.bhsCancelledReason" & _
                                        " FROM ((BillHeaderService RIGHT JOIN BillTaxService ON BillHeaderService.bhsID =" & _
                                        " BillTaxService.bhsID) LEFT JOIN FinYear ON " & _
                                        " BillHeaderService.YearID = FinYear.yearID) LEFT JOIN Tax ON BillTaxService.taxID =" & _
                                        " Tax.taxID"


                                ' The four builders each filter on their own header date:
                                ' BillHeader.bihDate twice, then nbihDate, then bhsDate.
                                wo_Reports.BaseQuery = ws_Query1

                                wo_Reports.Add("BillHeader.bihDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, dtpToDate.Value, True)
                                ws_Query1 = wo_Reports.GetQuery()

                                ' A new builder is made for the retail part, so the local part's
                                ' condition is not added to it a second time.
                                wo_Reports = New ClsConditionBuilder
                                wo_Reports.BaseQuery = ws_Query2

                                wo_Reports.Add("BillHeader.bihDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, dtpToDate.Value, True)
                                ws_Query2 = wo_Reports.GetQuery()

                                ' The non-stock part is filtered on BillHeaderNonStock.nbihDate by
                                ' its own builder.
                                wo_Reports = New ClsConditionBuilder
                                wo_Reports.BaseQuery = ws_Query3

                                wo_Reports.Add("BillHeaderNonStock.nbihDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, dtpToDate.Value, True)
                                ws_Query3 = wo_Reports.GetQuery()


                                ' The service part is filtered on BillHeaderService.bhsDate, which
                                ' completes the four date conditions.
                                wo_Reports = New ClsConditionBuilder
                                wo_Reports.BaseQuery = ws_Query4

                                wo_Reports.Add("BillHeaderService.bhsDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, dtpToDate.Value, True)
                                ws_Query4 = wo_Reports.GetQuery()

                                ' No ORDER BY is appended on this path, so the rows come back in
                                ' whatever order the database returns them.
                                ws_Query = ws_Query1 & " UNION ALL " & ws_Query2 & " UNION ALL " & ws_Query3 & " UNION ALL " & ws_Query4
                                ' The grid is bound to the four-part union, and code 51 is then
                                ' passed to wp_SetControlEditionQueries as in the number branch.
                                ugrdReports.DataSource = ClsDataStore.Access.FillStatement(ws_Query)
                                wp_SetControlEditionQueries(51)
                            End If
                        ' For code 61 both filter branches are empty. Only the base text is built,
                        ' and the grid is not loaded in Filter mode.
                        Case 61
                            wp_SetSQLQuery()
                            If rbNumber.Checked = True Then

                            ElseIf rbDate.Checked = True Then

                            End If

                        ' Code 62 builds nothing at the top. In number mode the four fragments go
                        ' through wp_SetSQLQuery. In date mode the four parts are written here in
                        ' full.
                        Case 62
                            lblDisplay.Text = "Customer Bill Details"
                            If rbNumber.Checked = True Then
                                If IsNumeric(txtFromNo.Text) And IsNumeric(txtToNo.Text) Then

                                    ' All four fragments start with AND on alias b, because every
                                    ' part written out in the date branch below already has a
                                    ' WHERE on its cancelled date.
                                    ws_LBSelection = " AND b.bihNumber >= " & Trim(txtFromNo.Text) & " AND b.bihNumber <= " & Trim(txtToNo.Text)
                                    ws_RBSelection = " AND b.bihNumber >= " & Trim(txtFromNo.Text) & " AND b.bihNumber <= " & Trim(txtToNo.Text)
                                    ws_NSSelection = " AND b.nbihNumber >= " & Trim(txtFromNo.Text) & " AND b.nbihNumber <= " & Trim(txtToNo.Text)
                                    ws_ServiceSelection = " AND b.bhsNumber >= " & Trim(txtFromNo.Text) & " AND b.bhsNumber <= " & Trim(txtToNo.Text)
                                    ws_Selection = " ORDER BY BillType ASC, FinancialYear DESC, BillNo DESC"
                                    ' The fragments are set before this call, and the sort is
                                    ' appended after it, so the ORDER BY comes last.
                                    wp_SetSQLQuery()
                                    ws_Query += ws_Selection
                                    ugrdReports.DataSource = ClsDataStore.Access.FillStatement(ws_Query)
                                    wp_SetControlEditionQueries(62)
                                End If
                            Else

                                If rbDate.Checked = True Then
                                    ' Cancelled bills are left out. Balance is billed minus paid;
                                    ' for example, 5000 billed with 3000 paid gives 2000.
                                    ws_Query1 = "SELECT FinYear.yearName as FinancialYear, b.bihNumber as BillNo, b.bihBillSeries as CustomBillSeries, " & _
                                            " b.bihDate as BillDate, 'Local Bill' as BillType, b.bihName as BillingName, b.bihAddress " & _
                                            "as BillingAddress, dc.dchNumber as DCNo,dc.dchDate as DCDate, dc.dchDeliveryName as DCName, dc.dchDeliveryAddress as " & _
                                            " DCAddress, b.bihAmountBilled as BilledAmount, b.bihAmountPaid as PaidAmount, (b.bihAmountBilled" & _
                                            "-b.bihAmountPaid) AS Balance FROM (((BillHeader AS b LEFT JOIN Department AS d " & _
                                            "ON  b.depID = d.depID) LEFT JOIN DcHeader AS dc ON b.dchID = dc.dchID)" & _
                                            " LEFT JOIN PoHeader AS Po ON dc.pohID = Po.pohID)" & _
                                            " LEFT JOIN FinYear ON b.YearID = FinYear.yearID WHERE " & _
                                            " b.bihCancelledDate Is Null AND b.bihBillingType_lstID = 2 "
                                    ' The retail part matches the local part column for column,
                                    ' with billing type 7 and the 'Retail Bill' literal.
                                    ws_Query2 = " SELECT FinYear.yearName as FinancialYear, b.bihNumber as BillNo, b.bihBillSeries as CustomBillSeries, " & _
                                                 " b.bihDate as BillDate, 'Retail Bill' as BillType, b.bihName as BillingName, b.bihAddress as " & _
                                                 " BillingAddress,dc.dchNumber as DCNo,dc.dchDate as DCDate, dc.dchDeliveryName as DCName, dc.dchDeliveryAddress as DCAddress, " & _
                                                 " b.bihAmountBilled as BilledAmount, b.bihAmountPaid as PaidAmount, (b.bihAmountBilled" & _
                                                 "-b.bihAmountPaid) AS Balance FROM (((BillHeader AS b LEFT JOIN Department AS d " & _
                                                 "ON  b.depID = d.depID) LEFT JOIN DcHeader AS dc ON b.dchID = dc.dchID)" & _
                                                 " LEFT JOIN PoHeader AS Po ON dc.pohID = Po.pohID)" & _
                                                 " LEFT JOIN FinYear ON b.YearID = FinYear.yearID WHERE " & _
                                                 " b.bihCancelledDate Is Null AND b.bihBillingType_lstID = 7 "

                                    ' Unlike the other three parts, this one lists only non-stock
                                    ' bills whose billed and paid amounts differ. Its own aliases,
                                    ' such as FinacialYear and balance, do not reach the grid,
                                    ' which takes its column names from the first part.
                                    ws_Query3 = "SELECT FinYear.yearName as FinacialYear, b.nbihNumber as BillNo, b.nbihBillSeries as CustomBillSeries, " & _
                                           " b.nbihDate, 'Non - Stock Bill' as BillType, b.nbihName, b.nbihAddress, dc.ndchNumber, dc.ndchDate, " & _
                                           " dc.ndchDeliveryName, " & _
                                           " dc.ndchDeliveryAddress, b.nbihAmountBilled, b.nbihAmountPaid, (b.nbihAmountBilled-b.nbihAmountPaid) AS " & _
                                           " balance FROM (((BillHeaderNonStock AS b LEFT JOIN Department AS d ON" & _
                                           " b.depID = d.depID) LEFT JOIN DcHeaderNonStock AS dc ON" & _
                                           " b.ndchID = dc.ndchID) LEFT JOIN PoHeaderNonStock AS " & _
                                           " Po ON dc.npohID = Po.npohID) LEFT JOIN FinYear ON b.YearID = FinYear.yearID WHERE" & _
                                           " (((b.nbihAmountBilled)<>[b].[nbihAmountPaid]) AND ((b.nbihCancelledDate) Is Null)) "

                                    ' Service bills have no delivery challan join. The two
                                    ' ClsFieldParser expressions and the two '' columns fill the
                                    ' DCNo, DCDate, DCName and DCAddress positions, so this part
                                    ' keeps the same 14 columns as the other three.
                                    ws_Query4 = "SELECT  FinYear.yearName as FinancialYear, b.bhsNumber as BillNo, b.bhsBillSeries as CustomBillSeries, " & _
                                                " b.bhsDate,'Service Bill' as BillType, b.bhsBillingName, b.bhsBillingAddress," & _
                                                ClsFieldParser.FieldIsNull("Null", "Null") & " , " & ClsFieldParser.FormatDateField(ClsFieldParser.FieldIsNull("Null", "Null"), ClsFieldParser.dateformat.yyyyMMdd, "/") & _
                                                ",'','', b.bhsAmountBilled, b.bhsAmountPaid, " & _
                                                " (b.bhsAmountBilled-b.bhsAmountPaid) AS balance FROM (BillHeaderService AS b LEFT JOIN " & _
                                                " Department AS d ON b.depID = d.depID) LEFT JOIN" & _
                                                " FinYear ON b.YearID = FinYear.yearID WHERE b.bhsCancelledDate Is Null "

                                    ' The local and retail parts are both filtered on b.bihDate.
                                    ' Each uses its own builder, because both use the alias b.
                                    wo_Reports.BaseQuery = ws_Query1
                                    wo_Reports.Add("b.bihDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, dtpToDate.Value, True)
                                    ws_Query1 = wo_Reports.GetQuery()

                                    wo_Reports = New ClsConditionBuilder
                                    wo_Reports.BaseQuery = ws_Query2
                                    wo_Reports.Add("b.bihDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, dtpToDate.Value, True)
                                    ws_Query2 = wo_Reports.GetQuery()

                                    ' The non-stock part is filtered on b.nbihDate, which is the
                                    ' date column of its own b alias.
                                    wo_Reports = New ClsConditionBuilder
                                    wo_Reports.BaseQuery = ws_Query3
                                    wo_Reports.Add("b.nbihDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, dtpToDate.Value, True)
                                    ws_Query3 = wo_Reports.GetQuery()

                                    ' The service part is filtered on b.bhsDate.
                                    wo_Reports = New ClsConditionBuilder
                                    wo_Reports.BaseQuery = ws_Query4
                                    wo_Reports.Add("b.bhsDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, dtpToDate.Value, True)
                                    ws_Query4 = wo_Reports.GetQuery()


                                    ws_Selection = " ORDER BY BillType ASC, FinancialYear DESC, BillNo DESC "
                                    ' All four parts are joined with UNION ALL, and the ORDER BY
                                    ' at the end sorts the whole result by the names of the first
                                    ' part.
                                    ws_Query = ws_Query1 & " UNION ALL " & ws_Query2 & " UNION ALL " & ws_Query3 & " UNION ALL " & ws_Query4 & ws_Selection
                                    ugrdReports.DataSource = ClsDataStore.Access.FillStatement(ws_Query)
                                    wp_SetControlEditionQueries(62)
                                End If
                            End If
                        ' Code 63 builds nothing at the top, and the label is set before either
                        ' branch runs.
                        Case 63
                            lblDisplay.Text = "Customer Payment Details"

                            If rbNumber.Checked = True Then
                                If IsNumeric(txtFromNo.Text) And IsNumeric(txtToNo.Text) Then
                                    ' All four fragments start with AND because every payment part
                                    ' below already has its own WHERE on payBillType.
                                    ws_LBSelection = " AND BillHeader.bihNumber >= " & Trim(txtFromNo.Text) & " AND BillHeader.bihNumber <= " & Trim(txtToNo.Text)
                                    ws_RBSelection = " AND BillHeader.bihNumber >= " & Trim(txtFromNo.Text) & " AND BillHeader.bihNumber <= " & Trim(txtToNo.Text)
                                    ws_NSSelection = " AND BillHeaderNonStock.nbihNumber >= " & Trim(txtFromNo.Text) & " AND BillHeaderNonStock.nbihNumber <= " & Trim(txtToNo.Text)
                                    ws_ServiceSelection = " AND BillHeaderService.bhsNumber >= " & Trim(txtFromNo.Text) & " AND BillHeaderService.bhsNumber <= " & Trim(txtToNo.Text)
                                    ws_Selection = " ORDER BY Customer ASC, BillType ASC, PaymentDate DESC"
                                    ' The build runs once the four range fragments are set, and
                                    ' the customer sort is appended after it.
                                    wp_SetSQLQuery()
                                    ws_Query += ws_Selection
                                    ugrdReports.DataSource = ClsDataStore.Access.FillStatement(ws_Query)
                                    wp_SetControlEditionQueries(63)
                                End If
                            Else

                                If rbDate.Checked = True Then
                                    ' payBillType picks the bill family: 1 for 'Local Billing'
                                    ' here, 7 for retail, 2 for non-stock and 3 for service.
                                    ' p.bihId holds the header id of the family payBillType names,
                                    ' which is why the later parts join it to nbihId and bhsID.
                                    ws_Query1 = " SELECT Customer.cusName as Customer, 'Local Billing' as BillType," & _
                                            "p.payDate as PaymentDate, BillHeader.bihNumber as BillNo, BillHeader.bihBillSeries as CustomBillSeries," & _
                                            " BillHeader.bihDate as BillDate, c.lstName as PaymentType, p.payAmount as PaidAmount," & _
                                            " p.payChequeNumber as ChequeNo,p.PayChequeDate as ChequeDate, p.payBankName as BankName," & _
                                            " p.payIsCleared as IsCleared  FROM ((Payment AS p LEFT JOIN sysChild AS c ON" & _
                                            " p.payPaymentType_lstID = c.lstID) LEFT JOIN BillHeader ON" & _
                                            " p.bihId = BillHeader.bihId) LEFT JOIN Customer ON p.cusID =" & _
                                            " Customer.cusID WHERE (((p.payBillType)=1)) "

                                    ' The retail part joins Payment to BillHeader in the same way
                                    ' as the local part. Only the payBillType value and the
                                    ' literal differ.
                                    ws_Query2 = " SELECT Customer.cusName as Customer, 'Retail Billing' as BillType," & _
                                            "p.payDate as PaymentDate, BillHeader.bihNumber as BillNo, BillHeader.bihBillSeries as CustomBillSeries," & _
                                            " BillHeader.bihDate as BillDate, c.lstName as PaymentType, p.payAmount as PaidAmount," & _
                                            " p.payChequeNumber as ChequeNo, p.PayChequeDate as ChequeDate, p.payBankName as BankName," & _
                                            " p.payIsCleared as IsCleared FROM ((Payment AS p LEFT JOIN" & _
                                            " sysChild AS c ON p.payPaymentType_lstID = c.lstID) LEFT JOIN" & _
                                            " BillHeader ON p.bihId = BillHeader.bihId) LEFT JOIN" & _
                                            " Customer ON p.cusID = Customer.cusID WHERE (((p.payBillType)=7)) "
                                    ' Column names from this part are not shown; the grid uses
                                    ' Customer, PaymentDate and the other aliases of the first
                                    ' part.
                                    ws_Query3 = " SELECT  Customer.cusName,'Non - Stock Billing' as BillType, p.payDate," & _
                                        " BillHeaderNonStock.nbihNumber as BillNo, BillHeaderNonStock.nbihBillSeries as CustomBillSeries," & _
                                        " BillHeaderNonStock.nbihDate, c.lstName, p.payAmount," & _
                                        " p.payChequeNumber, p.PayChequeDate, p.payBankName, p.payIsCleared" & _
                                        " FROM ((Payment AS p LEFT JOIN sysChild AS c ON" & _
                                        " p.payPaymentType_lstID = c.lstID) LEFT JOIN BillHeaderNonStock" & _
                                        " ON p.bihId = BillHeaderNonStock.nbihId ) LEFT JOIN" & _
                                        " Customer ON p.cusID = Customer.cusID WHERE (((p.payBillType)=2)) "

                                    ' Service payments join p.bihId to BillHeaderService.bhsID.
                                    ' payBillType 3 keeps only service payments.
                                    ws_Query4 = " SELECT  Customer.cusName as Customer,'Service Bill'  as BillType, p.payDate, " & _
                                        "BillHeaderService.bhsNumber as BillNo, BillHeaderService.bhsBillSeries as CustomBillSeries," & _
                                        " BillHeaderService.bhsDate," & _
                                        " c.lstName as PaymentType, p.payAmount, p.payChequeNumber," & _
                                        " p.PayChequeDate, p.payBankName, p.payIsCleared FROM ((Payment AS p LEFT JOIN sysChild AS c ON" & _
                                        " p.payPaymentType_lstID = c.lstID) LEFT JOIN BillHeaderService ON" & _
                                        " p.bihId = BillHeaderService.bhsID)  LEFT JOIN" & _
                                        " Customer ON p.cusID = Customer.cusID WHERE (((p.payBillType)=3)) "

                                    ' All four payment parts are filtered on p.payDate, so the
                                    ' range applies to the payment date, not the bill date.
                                    wo_Reports.BaseQuery = ws_Query1
                                    wo_Reports.Add("p.payDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, dtpToDate.Value, True)
                                    ws_Query1 = wo_Reports.GetQuery()

                                    wo_Reports = New ClsConditionBuilder
                                    wo_Reports.BaseQuery = ws_Query2
                                    wo_Reports.Add("p.payDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, dtpToDate.Value, True)
                                    ws_Query2 = wo_Reports.GetQuery()

                                    wo_Reports = New ClsConditionBuilder
                                    wo_Reports.BaseQuery = ws_Query3
                                    wo_Reports.Add("p.payDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, dtpToDate.Value, True)
                                    ws_Query3 = wo_Reports.GetQuery()

                                    wo_Reports = New ClsConditionBuilder
                                    wo_Reports.BaseQuery = ws_Query4
                                    wo_Reports.Add("p.payDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, dtpToDate.Value, True)
                                    ws_Query4 = wo_Reports.GetQuery()

                                    ws_Selection = " ORDER BY Customer ASC, BillType ASC, PaymentDate DESC "
                                    ' The third " UNION ALL" has no trailing space. ws_Query4
                                    ' begins with a space, which keeps the keyword apart from
                                    ' SELECT.
                                    ws_Query = ws_Query1 & " UNION ALL " & ws_Query2 & " UNION ALL " & ws_Query3 & " UNION ALL" & ws_Query4 & ws_Selection
                                    ' The grid gets the four-part union sorted by customer, bill
                                    ' type and latest payment first, and then 63 is passed on.
                                    ugrdReports.DataSource = ClsDataStore.Access.FillStatement(ws_Query)
                                    wp_SetControlEditionQueries(63)
                                End If
                            End If

                        ' Code 64 only builds the base text in Filter mode. No range, sort or load
                        ' follows.
                        Case 64

                            wp_SetSQLQuery()
                        ' Code 71 checks both filter options, but both branches are empty, so only
                        ' the base text is built.
                        Case 71
                            wp_SetSQLQuery()
                            If rbNumber.Checked = True Then

                            ElseIf rbDate.Checked = True Then

                            End If

                        ' Code 72 loads the grid in both modes. The ranges are on order number or
                        ' order date.
                        Case 72
                            wp_SetSQLQuery()
                            If rbNumber.Checked = True Then
                                If IsNumeric(txtFromNo.Text) And IsNumeric(txtToNo.Text) Then
                                    ' The range is on order number, but the rows are sorted only
                                    ' by parent company name, so the order within one company is
                                    ' not fixed.
                                    ws_Selection = " AND OrderHeader.orhNumber >= " & Trim(txtFromNo.Text) & " AND" & " OrderHeader.orhNumber <= " & Trim(txtToNo.Text) & " ORDER BY ParentCompany.pcoName"
                                    ws_Query += ws_Selection
                                End If
                                ugrdReports.DataSource = ClsDataStore.Access.FillStatement(ws_Query)
                                wp_SetControlEditionQueries(72)

                            ElseIf rbDate.Checked = True Then
                                ' The date range applies to OrderHeader.orhDate. The rows are then
                                ' sorted by parent company name only.
                                wo_Reports.BaseQuery = ws_Query
                                wo_Reports.Add("OrderHeader.orhDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, dtpToDate.Value, True)
                                ws_Query = wo_Reports.GetQuery()
                                ws_Selection = " ORDER BY ParentCompany.pcoName "
                                ws_Query += ws_Selection
                                ugrdReports.DataSource = ClsDataStore.Access.FillStatement(ws_Query)
                                wp_SetControlEditionQueries(72)
                            End If

                        ' Code 73 builds its filtered text in both modes but never binds the grid
                        ' in this method.
                        Case 73
                            wp_SetSQLQuery()
                            If rbNumber.Checked = True Then
                                If IsNumeric(txtFromNo.Text) And IsNumeric(txtToNo.Text) Then
                                    ' Starts with WHERE, so the base query for this report must
                                    ' have no WHERE of its own.
                                    ws_Selection = " WHERE OrderHeader.orhNumber >= " & Trim(txtFromNo.Text) & " AND" & " OrderHeader.orhNumber <= " & Trim(txtToNo.Text) & "  ORDER BY pconame ASC, OrderHeader.orhNumber DESC, OrderHeader.orhDate DESC, ParentPayment.ppaChequeDate DESC"
                                    ws_Query += ws_Selection
                                End If

                            ElseIf rbDate.Checked = True Then
                                ' The date condition on OrderHeader.orhDate is added to the base
                                ' text, and then the four-key sort is appended.
                                wo_Reports.BaseQuery = ws_Query
                                wo_Reports.Add("OrderHeader.orhDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, dtpToDate.Value, True)
                                ws_Query = wo_Reports.GetQuery()

                                ws_Selection = " ORDER BY pconame ASC, OrderHeader.orhNumber DESC, OrderHeader.orhDate DESC, ParentPayment.ppaChequeDate DESC "
                                ws_Query += ws_Selection
                            End If

                        ' Code 81 acts only in date mode. rbNumber is not tested at all here.
                        Case 81
                            wp_SetSQLQuery()
                            ' Only date mode does anything for this code. In number mode ws_Query
                            ' stays as built and the grid is not loaded.
                            If rbDate.Checked = True Then
                                ' The base text is passed through the builder, and whatever
                                ' GetQuery returns becomes ws_Query.
                                wo_Reports.BaseQuery = ws_Query
                                ' No condition is added before GetQuery on this path, and the date
                                ' pickers are not read for this report.
                                ws_Query = wo_Reports.GetQuery()
                                ' ws_Selection is empty here, so filter mode adds no ORDER BY;
                                ' Show All sorts this report by svrDate.
                                ws_Selection = ""
                                ws_Query += ws_Selection
                                ugrdReports.DataSource = ClsDataStore.Access.FillStatement(ws_Query)
                                wp_SetControlEditionQueries(81)
                            End If

                        ' Code 82 follows 81, passing the base text through the builder without a
                        ' condition, but it adds the assigned-date sort.
                        Case 82
                            wp_SetSQLQuery()
                            If rbDate.Checked = True Then
                                wo_Reports.BaseQuery = ws_Query
                                ws_Query = wo_Reports.GetQuery()
                                ' Latest assigned date first; vouchers assigned on the same date
                                ' show the newest voucher date first.
                                ws_Selection = " ORDER BY svhAssignedDate DESC, svhDate DESC "
                                ws_Query += ws_Selection
                                ugrdReports.DataSource = ClsDataStore.Access.FillStatement(ws_Query)
                                wp_SetControlEditionQueries(82)
                            End If

                        ' Code 83 passes the base text through the builder without adding a
                        ' condition and sorts by completion date, oldest first.
                        Case 83
                            wp_SetSQLQuery()
                            If rbDate.Checked = True Then
                                wo_Reports.BaseQuery = ws_Query
                                ws_Query = wo_Reports.GetQuery()
                                ws_Selection = " ORDER BY svhCompletedDate ASC "
                                ws_Query += ws_Selection
                                ugrdReports.DataSource = ClsDataStore.Access.FillStatement(ws_Query)
                                wp_SetControlEditionQueries(83)
                            End If

                        ' Code 84 filters on com.compNumber or com.compDate and sorts by complaint
                        ' number, highest first, in both modes.
                        Case 84
                            wp_SetSQLQuery()
                            If rbNumber.Checked = True Then
                                If IsNumeric(txtFromNo.Text) And IsNumeric(txtToNo.Text) Then
                                    ' Starts with WHERE, so the complaint base query must have no
                                    ' WHERE of its own.
                                    ws_Selection = " WHERE com.compNumber >= " & Trim(txtFromNo.Text) & " AND com.compNumber <= " & Trim(txtToNo.Text) & " ORDER BY com.compNumber DESC"
                                    ws_Query += ws_Selection
                                End If
                                ugrdReports.DataSource = ClsDataStore.Access.FillStatement(ws_Query)
                                wp_SetControlEditionQueries(84)
                            ElseIf rbDate.Checked = True Then
                                ' The date range applies to com.compDate under the same com alias
                                ' that the number range uses.
                                wo_Reports.BaseQuery = ws_Query
                                wo_Reports.Add("com.compDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, dtpToDate.Value, True)
                                ws_Query = wo_Reports.GetQuery()
                                ws_Selection = " ORDER BY com.compNumber DESC "
                                ws_Query += ws_Selection
                                ugrdReports.DataSource = ClsDataStore.Access.FillStatement(ws_Query)
                                wp_SetControlEditionQueries(84)
                            End If


                        ' Code 85 adds AND ranges and sorts from the lowest number up. This is the
                        ' opposite direction to 84 and a different keyword.
                        Case 85
                            wp_SetSQLQuery()
                            If rbNumber.Checked = True Then
                                If IsNumeric(txtFromNo.Text) And IsNumeric(txtToNo.Text) Then
                                    ' The range is inclusive on Complain.compNumber, and the
                                    ' lowest complaint number is listed first.
                                    ws_Selection = " AND Complain.compNumber >= " & txtFromNo.Text & " AND Complain.compNumber<= " & txtToNo.Text & " ORDER BY compNumber ASC"
                                    ws_Query += ws_Selection
                                End If
                                ugrdReports.DataSource = ClsDataStore.Access.FillStatement(ws_Query)
                                wp_SetControlEditionQueries(85)
                            ElseIf rbDate.Checked = True Then
                                ' The date condition is added on Complain.compDate, and the rows
                                ' are then sorted by Complain.compNumber ascending.
                                wo_Reports.BaseQuery = ws_Query
                                wo_Reports.Add("Complain.compDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, dtpToDate.Value, True)
                                ws_Query = wo_Reports.GetQuery()
                                ws_Selection = " ORDER BY Complain.compNumber ASC "
                                ws_Query += ws_Selection
                                ugrdReports.DataSource = ClsDataStore.Access.FillStatement(ws_Query)
                                wp_SetControlEditionQueries(85)
                            End If
                        ' Code 91 builds its filtered text in both modes but does not load the
                        ' grid.
                        Case 91
                            wp_SetSQLQuery()
                            If rbNumber.Checked = True Then
                                If IsNumeric(txtFromNo.Text) And IsNumeric(txtToNo.Text) Then
                                    ws_Selection = " AND s.srnCardNo >= " & Trim(txtFromNo.Text) & " AND" & " s.srnCardNo <= " & Trim(txtToNo.Text) & " ORDER BY s.srnCardNo DESC"
                                    ws_Query += ws_Selection
                                End If

                            ElseIf rbDate.Checked = True Then
                                wo_Reports.BaseQuery = ws_Query
                                ' The date range applies to the AMC expiry date, while the number
                                ' range applies to the card number.
                                wo_Reports.Add("s.srnAmcExpireDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, dtpToDate.Value, True)
                                ws_Query = wo_Reports.GetQuery()
                                ws_Selection = " ORDER BY s.srnCardNo DESC "
                                ws_Query += ws_Selection
                            End If

                        ' Code 92 has the same number and date handling as 91, again without a
                        ' grid load.
                        Case 92
                            wp_SetSQLQuery()
                            If rbNumber.Checked = True Then
                                If IsNumeric(txtFromNo.Text) And IsNumeric(txtToNo.Text) Then
                                    ws_Selection = " AND s.srnCardNo >= " & Trim(txtFromNo.Text) & " AND" & " s.srnCardNo <= " & Trim(txtToNo.Text) & " ORDER BY s.srnCardNo DESC"
                                    ws_Query += ws_Selection
                                End If
                            ElseIf rbDate.Checked = True Then
                                wo_Reports.BaseQuery = ws_Query
                                wo_Reports.Add("s.srnAmcExpireDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, dtpToDate.Value, True)
                                ws_Query = wo_Reports.GetQuery()
                                ws_Selection = " ORDER BY s.srnCardNo DESC "
                                ws_Query += ws_Selection
                            End If

                        ' Code 93 has the same ranges as 91 and 92 but binds the grid and passes
                        ' 93 on in both modes.
                        Case 93
                            wp_SetSQLQuery()
                            If rbNumber.Checked = True Then
                                If IsNumeric(txtFromNo.Text) And IsNumeric(txtToNo.Text) Then
                                    ws_Selection = " AND s.srnCardNo >= " & Trim(txtFromNo.Text) & " AND" & " s.srnCardNo <= " & Trim(txtToNo.Text) & " ORDER BY s.srnCardNo DESC"
                                    ws_Query += ws_Selection
                                End If
                                ugrdReports.DataSource = ClsDataStore.Access.FillStatement(ws_Query)
                                wp_SetControlEditionQueries(93)
                            ElseIf rbDate.Checked = True Then
                                wo_Reports.BaseQuery = ws_Query
                                wo_Reports.Add("s.srnAmcExpireDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, dtpToDate.Value, True)
                                ws_Query = wo_Reports.GetQuery()
                                ws_Selection = " ORDER BY s.srnCardNo DESC "
                                ws_Query += ws_Selection
                                ugrdReports.DataSource = ClsDataStore.Access.FillStatement(ws_Query)
                                wp_SetControlEditionQueries(93)
                            End If

                        ' In Filter mode code 3000 does not call wp_SetSQLQuery. The date branch
                        ' writes three parts itself.
                        Case 3000
                            lblDisplay.Text = "Installation Report"
                            If rbDate.Checked = True Then
                                ' There are three parts, split by the serial billing type: 1 as
                                ' 'Direct Billing', 2 as 'Local Billing' and 7 as 'Retail
                                ' Billing'. Only serials with an installed date appear. Serials
                                ' with any other billing type are not listed.
                                ws_Query1 = " SELECT 'Direct Billing' AS Type, Customer.cusName as CustomerName, Customer.cusAddress as " & _
                                        " CustomerAddress, SerialNo.srnParentInvoiceNo as InvoiceNo, SerialNo.srnBrandName as Brand," & _
                                        " SerialNo.SrnModelName as Model, SerialNo.srnTon as Capacity, " & _
                                        " SerialNo.srnSerialNumber as SerialNumber, SerialNo.srnInstalledDate as InstalledDate FROM" & _
                                        " SerialNo LEFT JOIN Customer ON SerialNo.cusID = Customer.cusID" & _
                                        " WHERE SerialNo.srnInstalledDate Is  Not Null And SerialNo.srnBillingType_lstID = 1 "
                                ' The local part differs from the direct part only in the Type
                                ' literal and srnBillingType_lstID = 2.
                                ws_Query2 = " SELECT 'Local Billing' AS Type, Customer.cusName as CustomerName, Customer.cusAddress as " & _
                                        " CustomerAddress, SerialNo.srnParentInvoiceNo as InvoiceNo, SerialNo.srnBrandName as Brand," & _
                                        " SerialNo.SrnModelName as Model, SerialNo.srnTon as Capacity, " & _
                                        " SerialNo.srnSerialNumber as SerialNumber, SerialNo.srnInstalledDate as InstalledDate FROM" & _
                                        " SerialNo LEFT JOIN Customer ON SerialNo.cusID = Customer.cusID" & _
                                        " WHERE SerialNo.srnInstalledDate Is  Not Null AND SerialNo.srnBillingType_lstID=2 "

                                ' The Type literal here has two spaces between its words, and that
                                ' exact text appears in the Type column for these rows.
                                ws_Query3 = " SELECT 'Retail  Billing' AS Type, Customer.cusName as CustomerName, Customer.cusAddress as " & _
                                        " CustomerAddress, SerialNo.srnParentInvoiceNo as InvoiceNo, SerialNo.srnBrandName as Brand," & _
                                        " SerialNo.SrnModelName as Model, SerialNo.srnTon as Capacity, " & _
                                        " SerialNo.srnSerialNumber as SerialNumber, SerialNo.srnInstalledDate as InstalledDate FROM" & _
                                        " SerialNo LEFT JOIN Customer ON SerialNo.cusID = Customer.cusID" & _
                                        " WHERE SerialNo.srnInstalledDate Is  Not Null AND SerialNo.srnBillingType_lstID=7 "

                                ' Each of the three parts is filtered on
                                ' SerialNo.srnInstalledDate, and each has its own builder.
                                wo_Reports.BaseQuery = ws_Query1
                                wo_Reports.Add("SerialNo.srnInstalledDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, dtpToDate.Value, True)
                                ws_Query1 = wo_Reports.GetQuery()

                                wo_Reports = New ClsConditionBuilder
                                wo_Reports.BaseQuery = ws_Query2
                                wo_Reports.Add("SerialNo.srnInstalledDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, dtpToDate.Value, True)
                                ws_Query2 = wo_Reports.GetQuery()

                                wo_Reports = New ClsConditionBuilder
                                wo_Reports.BaseQuery = ws_Query3
                                wo_Reports.Add("SerialNo.srnInstalledDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, dtpToDate.Value, True)
                                ws_Query3 = wo_Reports.GetQuery()

                                ' Oldest installation comes first. InstalledDate is the alias from
                                ' the first part.
                                ws_Selection = " ORDER BY InstalledDate"

                                ' The grid is not bound in this branch. Only rbDate is handled
                                ' here, so number mode builds nothing for this code.
                                ws_Query = ws_Query1 & " UNION ALL " & ws_Query2 & " UNION ALL " & ws_Query3 & ws_Selection
                            End If
                        ' Code 5001 builds filtered text only. Number and date ranges apply to
                        ' poHeader.pohNumber and poHeader.pohDate.
                        Case 5001
                            wp_SetSQLQuery()

                            If rbNumber.Checked = True Then
                                If IsNumeric(txtFromNo.Text) And IsNumeric(txtToNo.Text) Then
                                    ' Inclusive range on purchase order number. Show All for this
                                    ' code sorts by year name first; this path sorts only by
                                    ' number.
                                    ws_Selection = " AND  poHeader.pohNumber >= " & _
                                        Trim(txtFromNo.Text.Replace("'", "''")) & " AND poHeader.pohNumber <= " & _
                                        Trim(txtToNo.Text.Replace("'", "''")) & " ORDER BY poHeader.pohNumber DESC"
                                    ' Example: From 3 To 4 adds " AND  poHeader.pohNumber >= 3 AND
                                    ' poHeader.pohNumber <= 4 ORDER BY poHeader.pohNumber DESC",
                                    ' listing order 4 before 3.
                                    ws_Query += ws_Selection
                                End If

                            ElseIf rbDate.Checked = True Then
                                ' The date branch also sorts only by purchase order number,
                                ' highest first, after the pohDate condition is added.
                                wo_Reports.BaseQuery = ws_Query
                                wo_Reports.Add("poHeader.pohDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, dtpToDate.Value, True)
                                ws_Query = wo_Reports.GetQuery()
                                ws_Selection = " ORDER BY poHeader.pohNumber DESC "
                                ws_Query += ws_Selection

                            End If
                        ' Code 5002 uses the same purchase order range and sort as 5001, with no
                        ' grid load.
                        Case 5002
                            wp_SetSQLQuery()

                            If rbNumber.Checked = True Then
                                If IsNumeric(txtFromNo.Text) And IsNumeric(txtToNo.Text) Then
                                    ' Replace doubles any single quote before Trim strips the
                                    ' outer blanks. The range is inclusive at both ends.
                                    ws_Selection = " AND  poHeader.pohNumber >= " & _
                                        Trim(txtFromNo.Text.Replace("'", "''")) & " AND poHeader.pohNumber <= " & _
                                        Trim(txtToNo.Text.Replace("'", "''")) & " ORDER BY poHeader.pohNumber DESC"
                                    ws_Query += ws_Selection

                                End If

                            ElseIf rbDate.Checked = True Then
                                wo_Reports.BaseQuery = ws_Query
                                wo_Reports.Add("poHeader.pohDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, dtpToDate.Value, True)
                                ws_Query = wo_Reports.GetQuery()
                                ws_Selection = " ORDER BY poHeader.pohNumber DESC "
                                ws_Query += ws_Selection

                            End If
                        ' Code 5003 filters delivery challans on dcHeader.dchNumber or
                        ' dcHeader.dchDate.
                        Case 5003
                            wp_SetSQLQuery()

                            If rbNumber.Checked = True Then
                                If IsNumeric(txtFromNo.Text) And IsNumeric(txtToNo.Text) Then
                                    ' Inclusive range on delivery challan number, sorted highest
                                    ' first.
                                    ws_Selection = " AND  dcHeader.dchNumber >= " & _
                                        Trim(txtFromNo.Text.Replace("'", "''")) & " AND dcHeader.dchNumber <= " & _
                                        Trim(txtToNo.Text.Replace("'", "''")) & " ORDER BY dcHeader.dchNumber DESC"
                                    ws_Query += ws_Selection
                                End If
                            ElseIf rbDate.Checked = True Then
                                wo_Reports.BaseQuery = ws_Query
                                wo_Reports.Add("dcHeader.dchDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, dtpToDate.Value, True)
                                ws_Query = wo_Reports.GetQuery()
                                ws_Selection = " ORDER BY dcHeader.dchNumber DESC "
                                ws_Query += ws_Selection

                            End If
                        ' Code 5004 repeats 5003, with the same challan columns and the same
                        ' descending sort.
                        Case 5004
                            wp_SetSQLQuery()

                            If rbNumber.Checked = True Then
                                If IsNumeric(txtFromNo.Text) And IsNumeric(txtToNo.Text) Then
                                    ws_Selection = " AND  dcHeader.dchNumber >= " & _
                                        Trim(txtFromNo.Text.Replace("'", "''")) & " AND dcHeader.dchNumber <= " & _
                                        Trim(txtToNo.Text.Replace("'", "''")) & " ORDER BY dcHeader.dchNumber DESC"
                                    ws_Query += ws_Selection

                                End If
                            ElseIf rbDate.Checked = True Then
                                wo_Reports.BaseQuery = ws_Query
                                wo_Reports.Add("dcHeader.dchDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, dtpToDate.Value, True)
                                ws_Query = wo_Reports.GetQuery()
                                ws_Selection = " ORDER BY dcHeader.dchNumber DESC "
                                ws_Query += ws_Selection

                            End If
                        ' Code 5005 repeats the purchase order handling of 5001.
                        Case 5005
                            wp_SetSQLQuery()

                            If rbNumber.Checked = True Then
                                If IsNumeric(txtFromNo.Text) And IsNumeric(txtToNo.Text) Then
                                    ws_Selection = " AND  poHeader.pohNumber >= " & _
                                        Trim(txtFromNo.Text.Replace("'", "''")) & " AND poHeader.pohNumber <= " & _
                                        Trim(txtToNo.Text.Replace("'", "''")) & " ORDER BY poHeader.pohNumber DESC"
                                    ws_Query += ws_Selection

                                End If

                            ElseIf rbDate.Checked = True Then
                                wo_Reports.BaseQuery = ws_Query
                                wo_Reports.Add("poHeader.pohDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, dtpToDate.Value, True)
                                ws_Query = wo_Reports.GetQuery()
                                ws_Selection = " ORDER BY poHeader.pohNumber DESC "
                                ws_Query += ws_Selection

                            End If
                        ' Code 5006 also repeats the purchase order handling: the range on
                        ' pohNumber, the date on pohDate, highest number first.
                        Case 5006
                            wp_SetSQLQuery()

                            If rbNumber.Checked = True Then
                                If IsNumeric(txtFromNo.Text) And IsNumeric(txtToNo.Text) Then
                                    ws_Selection = " AND  poHeader.pohNumber >= " & _
                                        Trim(txtFromNo.Text.Replace("'", "''")) & " AND poHeader.pohNumber <= " & _
                                        Trim(txtToNo.Text.Replace("'", "''")) & " ORDER BY poHeader.pohNumber DESC"
                                    ws_Query += ws_Selection

                                End If

                            ElseIf rbDate.Checked = True Then
                                wo_Reports.BaseQuery = ws_Query
                                wo_Reports.Add("poHeader.pohDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, dtpToDate.Value, True)
                                ws_Query = wo_Reports.GetQuery()
                                ws_Selection = " ORDER BY poHeader.pohNumber DESC "
                                ws_Query += ws_Selection

                            End If
                        ' Code 5007 repeats the challan handling of 5003.
                        Case 5007
                            wp_SetSQLQuery()

                            If rbNumber.Checked = True Then
                                If IsNumeric(txtFromNo.Text) And IsNumeric(txtToNo.Text) Then
                                    ws_Selection = " AND  dcHeader.dchNumber >= " & _
                                        Trim(txtFromNo.Text.Replace("'", "''")) & " AND dcHeader.dchNumber <= " & _
                                        Trim(txtToNo.Text.Replace("'", "''")) & " ORDER BY dcHeader.dchNumber DESC"
                                    ws_Query += ws_Selection
                                End If
                            ElseIf rbDate.Checked = True Then
                                wo_Reports.BaseQuery = ws_Query
                                wo_Reports.Add("dcHeader.dchDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, dtpToDate.Value, True)
                                ws_Query = wo_Reports.GetQuery()
                                ws_Selection = " ORDER BY dcHeader.dchNumber DESC "
                                ws_Query += ws_Selection

                            End If
                        ' Code 5008 is the last challan code. It has the same range, date column
                        ' and sort as 5003, and like every 5000 code it leaves the text in
                        ' ws_Query without loading the grid.
                        Case 5008
                            wp_SetSQLQuery()

                            If rbNumber.Checked = True Then
                                If IsNumeric(txtFromNo.Text) And IsNumeric(txtToNo.Text) Then
                                    ws_Selection = " AND  dcHeader.dchNumber >= " & _
                                        Trim(txtFromNo.Text.Replace("'", "''")) & " AND dcHeader.dchNumber <= " & _
                                        Trim(txtToNo.Text.Replace("'", "''")) & " ORDER BY dcHeader.dchNumber DESC"
                                    ws_Query += ws_Selection

                                End If
                            ElseIf rbDate.Checked = True Then
                                wo_Reports.BaseQuery = ws_Query
                                wo_Reports.Add("dcHeader.dchDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, dtpToDate.Value, True)
                                ws_Query = wo_Reports.GetQuery()
                                ws_Selection = " ORDER BY dcHeader.dchNumber DESC "
                                ' This is the final append for the last code. After it, the method
                                ' ends with ws_Query holding the challan text, its date condition
                                ' and the sort.
                                ws_Query += ws_Selection

                            End If
                    End Select
                End If
            End If
        Catch ex As Exception
            ' Any failure, whether a bad Tag, a missing node or a failed query, ends the build and
            ' shows in a critical message box. A load that fails leaves the grid with its earlier
            ' data source.
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub
#End Region
End Class
End Namespace
