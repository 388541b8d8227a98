Imports OrganizerSettings
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports Microsoft.Win32
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.UltraGauge.Resources
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid.ExcelExport

Namespace Organizer
Partial Public Class frmReports
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region "CODE ENDS HERE"
    ''' <summary>
    ''' Sets lblDisplay to the title and ws_Query to the SQL text for the report whose tree node is
    ''' selected; the node Tag carries the report number matched by the cases below. There is no
    ''' Case Else, so a Tag matching no case leaves both the title and ws_Query as they were.
    ''' </summary>
    Private Sub wp_SetSQLQuery()
        ' A node must be selected, because this line runs before the Try and a failure here is not
        ' caught by the handler below. Tag is an Object stored in a String and the cases compare
        ' it with numbers. A Tag of "11" therefore matches Case 11, while a non-numeric Tag fails
        ' the conversion inside the Try and ends in the message box.
        Dim a_str As String = tvtreeReport.SelectedNode.Tag
        ' Used only by the filtered branches of cases 81 to 83. It holds the union part that must
        ' stay outside the date filter.
        Dim ws_SecondQuery As String
        ' Each case sets lblDisplay before ws_Query. If a later step fails, the title already
        ' names the new report while ws_Query may still hold the previous report's text, or in
        ' cases 81 to 83 the unfiltered first branch.
        Try
            ' The case labels fall into numbering ranges, as their titles show. 11 to 19 list
            ' master tables and 1001 and 1002 list direct-billing orders. 2001 and 2002 cover
            ' stock, 21 and 22 local bills, and 101 and 102 retail bills. 31 and 32 cover
            ' non-stock bills and 41 and 42 service bills. 51 covers tax, 61 to 64 customer
            ' payments and 71 to 73 the parent company. 81 to 85 cover service and complaints, 91
            ' to 93 cards, 3000 installation, and 5001 to 5008 purchase orders and challans. A new
            ' report needs a tree node whose Tag holds a new number and a matching case here.
            Select Case a_str
                ' Priority and Type both come from sysChild, so it is joined twice under separate
                ' aliases. The LEFT JOINs keep customers whose priority or type is unset, with
                ' those columns empty.
                Case 11
                    lblDisplay.Text = "Customer List"
                    ' The SQL is built by repeated concatenation. Each piece ends with a space or
                    ' a comma, so the joined text keeps its word breaks. If the trailing space
                    ' after "IsActive" were dropped, it would run straight into the next piece's
                    ' "FROM" and the statement would fail.
                    ws_Query = "SELECT cus.cusName AS Name, cus.cusAddress AS Address, "
                    ws_Query = ws_Query & "cus.cusContactPerson AS ContactPerson, cus.cusTelephone AS TelephoneNo, "
                    ws_Query = ws_Query & "cus.cusFax AS Fax, cus.cusEmail AS [Email ID], cus.cusNotes AS Remarks, "
                    ws_Query = ws_Query & "Priority.lstName AS Priority, Type.lstName AS Type,cus.CusIsActive as IsActive "
                    ' The parentheses make the Priority join finish before the Type join is
                    ' applied. Both lookups therefore attach to the Customer row, and a customer
                    ' with neither value set still yields exactly one row.
                    ws_Query = ws_Query & "FROM (Customer AS cus LEFT JOIN sysChild AS Priority ON cus.cusPriority_LstID = Priority.lstID) "
                    ws_Query = ws_Query & "LEFT JOIN sysChild AS Type ON cus.cusType_LstId = Type.lstID "
                    ' Sorting is by name only, so two customers with the same name come back in no
                    ' set order relative to each other.
                    ws_Query = ws_Query & "ORDER BY cus.cusName"

                Case 12
                    lblDisplay.Text = "Employee List"
                    ' This reads the employee table alone, with no join and no filter. Inactive
                    ' and departed employees are listed too, and IsActive and Date_Of_Leaving tell
                    ' them apart. Dates are shown as stored, so an employee who has not left shows
                    ' an empty Date_Of_Leaving.
                    ws_Query = "SELECT empName as Name,empAddress as Address,empDob As Date_Of_Birth,empDoj As Date_Of_Joining,"
                    ws_Query = ws_Query & "empLeavingDate As Date_Of_Leaving,empEMail as EMailId,empTelePhone As TelephoneNo,"
                    ' ORDER BY follows FROM directly with no WHERE, so every employee row is
                    ' included whatever its ShowInService value. That column is only displayed
                    ' here and never used to narrow the list.
                    ws_Query = ws_Query & "empIsActive as IsActive,shwInservice as ShowInService from employee ORDER BY empName"

                Case 13
                    lblDisplay.Text = "Parent Company List"
                    ' There is no filter, so inactive parent companies appear too, marked by
                    ' IsActive. Unlike the customer and employee lists there is no ORDER BY, so
                    ' rows are not sorted by name.
                    ws_Query = "SELECT pcoName as Name ,pcoAddress As Address,pcoContactPerson As Contactperson,"
                    ws_Query = ws_Query & "pcoTelephone As TelephoneNo,pcoFax as Fax,pcoEmail as EMailId,"
                    ws_Query = ws_Query & "pcoNotes as Remark,pcoIsActive as IsActive FROM ParentCompany"

                Case 14
                    ' Only the title is set at this point. ws_Query comes from the nested Select
                    ' on lg_Edition below, and each of its branches, Case Else included, assigns
                    ' the full text. A new edition branch must do the same, or the previous
                    ' report's text would stay in ws_Query.
                    lblDisplay.Text = "Parameter"

                    ' Each edition lists a wider set of sysChild groups by pstID. Edition 1 shows
                    ' only group 20. Edition 2 adds 3, 22, 26 and 28, and edition 3 adds 23. Any
                    ' other value falls to Case Else, which also adds 27. A new group must be
                    ' added to every edition branch that should show it.
                    Select Case lg_Edition
                        Case 1
                            ' The LEFT JOIN keeps a sysChild row even when its group has no
                            ' sysParent row; such a row would show an empty Type. Which groups
                            ' appear is decided only by the pstID test on sysChild, not by
                            ' sysParent.
                            ws_Query = "Select sysParent.PstName As Type , sysChild.lstName As Name , "
                            ws_Query = ws_Query & "sysChild.lstIsActive As IsActive From sysChild Left Join "
                            ws_Query = ws_Query & "sysParent ON sysChild.PstID = sysParent.PstID "
                            ws_Query = ws_Query & "Where sysChild.pstID=20  "
                            ' Rows are ordered by group name only, so the items inside one group
                            ' come back in no set order.
                            ws_Query = ws_Query & "ORDER BY sysParent.pstName "

                        Case 2
                            ' The SELECT and FROM text is repeated word for word in all four
                            ' edition branches. A column added to or renamed in this report has to
                            ' be changed in each branch, or the grid would show different columns
                            ' per edition.
                            ws_Query = "Select sysParent.PstName As Type , sysChild.lstName As Name , "
                            ws_Query = ws_Query & "sysChild.lstIsActive As IsActive From sysChild Left Join "
                            ws_Query = ws_Query & "sysParent ON sysChild.PstID = sysParent.PstID "
                            ws_Query = ws_Query & "Where sysChild.pstID=3 "
                            ' The pstID tests are chained with OR and no brackets around the list.
                            ' An AND condition added later would bind only to the nearest test, so
                            ' the whole OR list would need brackets first.
                            ws_Query = ws_Query & "OR sysChild.pstID=20 "
                            ws_Query = ws_Query & "OR sysChild.pstID=22 "
                            ws_Query = ws_Query & "OR  sysChild.pstID=26 "
                            ws_Query = ws_Query & "OR sysChild.pstID=28 "
                            ws_Query = ws_Query & "ORDER BY sysParent.pstName "

                        Case 3
                            ws_Query = "Select sysParent.PstName As Type , sysChild.lstName As Name , "
                            ws_Query = ws_Query & "sysChild.lstIsActive As IsActive From sysChild Left Join "
                            ws_Query = ws_Query & "sysParent ON sysChild.PstID = sysParent.PstID "
                            ws_Query = ws_Query & "Where sysChild.pstID=3 "
                            ws_Query = ws_Query & "OR sysChild.pstID=20 "
                            ws_Query = ws_Query & "OR sysChild.pstID=22 "
                            ws_Query = ws_Query & "OR sysChild.pstID=23 "
                            ws_Query = ws_Query & "OR sysChild.pstID=26 "
                            ws_Query = ws_Query & "OR sysChild.pstID=28 "
                            ws_Query = ws_Query & "ORDER BY sysParent.pstName "

                        ' Case Else also catches an edition of 0 or any number above 3. Such a
                        ' value therefore shows the widest set of groups, including 27, which no
                        ' numbered edition shows.
                        Case Else
                            ws_Query = "Select sysParent.PstName As Type , sysChild.lstName As Name , "
                            ws_Query = ws_Query & "sysChild.lstIsActive As IsActive From sysChild Left Join "
                            ws_Query = ws_Query & "sysParent ON sysChild.PstID = sysParent.PstID "
                            ws_Query = ws_Query & "Where sysChild.pstID=3 "
                            ws_Query = ws_Query & "OR sysChild.pstID=20 "
                            ws_Query = ws_Query & "OR sysChild.pstID=22 "
                            ws_Query = ws_Query & "OR sysChild.pstID=23 "
                            ws_Query = ws_Query & "OR sysChild.pstID=26 "
                            ws_Query = ws_Query & "OR sysChild.pstID=27 "
                            ws_Query = ws_Query & "OR sysChild.pstID=28 "
                            ws_Query = ws_Query & "ORDER BY sysParent.pstName  "
                    End Select

                ' The RIGHT JOIN from ParentCompany keeps every product, so a product with no
                ' brand still appears with BrandName empty. Capacity and StockType are two
                ' separate lookups into sysChild, so the table is joined twice.
                Case 16
                    lblDisplay.Text = "Stock List"
                    ' Capacity and StockType are both aliases of sysChild, and their lstName
                    ' columns are told apart only by the alias. Renaming an alias means changing
                    ' both its SELECT column and its ON clause.
                    ws_Query = "SELECT Product.proName As ModelName,StockType.lstName as StockType , "
                    ws_Query = ws_Query & "ParentCompany.pcoName As BrandName,Capacity.lstName as Capacity, "
                    ws_Query = ws_Query & "Product.proWarranty As Warrenty,Product.proStreetPrice as Rate,"
                    ws_Query = ws_Query & "Product.proServiceCharges As Servicecharges,"
                    ws_Query = ws_Query & "Product.proGenerateCard as Genratecard,Product.proPMServiceRequired As Genrateservice,"
                    ws_Query = ws_Query & "Product.proIsActive As IsActive "
                    ' Read from the inside out: Product is joined to Capacity, then to StockType,
                    ' and the whole result forms the right side of the join from ParentCompany.
                    ' The grouping parentheses decide which side is kept, so moving them could
                    ' turn the RIGHT JOIN into one that drops products.
                    ws_Query = ws_Query & "FROM ParentCompany  RIGHT JOIN ((Product LEFT JOIN sysChild AS Capacity  "
                    ws_Query = ws_Query & "ON Product.proCapacity_lstID = Capacity.lstID)LEFT JOIN sysChild As StockType "
                    ws_Query = ws_Query & "On Product.proType_lstID = StockType.lstID) ON ParentCompany.pcoID = Product.pcoID "
                    ' proName is written without a table prefix. It resolves to Product only while
                    ' no other joined table has a column of that name.
                    ws_Query = ws_Query & "ORDER BY proName"

                Case 17
                    lblDisplay.Text = "Non-Stock List"
                    ' This reads ProductNonStock alone, with no filter. Inactive items are listed,
                    ' marked by IsActive, and sorted by name.
                    ws_Query = "SELECT  nproName as Name, nproDescription As Description, "
                    ws_Query = ws_Query & "nproRate As Rate ,nproIsActive as IsActive "
                    ws_Query = ws_Query & "FROM ProductNonStock ORDER BY nproName"

                Case 18
                    lblDisplay.Text = "Region"
                    ' There is no filter and no ORDER BY, so inactive regions are included and the
                    ' row order is whatever the database returns.
                    ws_Query = "SELECT regName As Region , regIsActive as IsActive From Region"

                Case 19
                    lblDisplay.Text = "Tax"
                    ' Percentage, Amount and taxAddDeduct are shown exactly as stored; the query
                    ' does not work out one from another. Every tax row is listed, inactive ones
                    ' included, unsorted.
                    ws_Query = "SELECT taxName as Name ,taxPercentage as Percentage,taxAmount as Amount,"
                    ws_Query = ws_Query & "taxAddDeduct as TaxAdd ,taxIsActive as IsActive From Tax"

                ' Order reports tell order kinds apart by orhBillingType_lstID. The titles pair 1
                ' with direct billing, case 72 lists type 2, and case 2002 counts stock from
                ' orders whose type is not 1.
                Case 1001
                    lblDisplay.Text = "Direct Billing - Order Register"
                    ' FinYear, ParentCompany, Customer and the payment-type lookup are all LEFT
                    ' JOINed. An order missing any of these links still appears, with that column
                    ' empty. There is no ORDER BY and no selection fragment, so every
                    ' direct-billing order is listed, cancelled ones included, marked by
                    ' CancelledDate.
                    ws_Query = "SELECT FinYear.yearName as FinancialYear, OrderHeader.orhNumber as  OrderNo, OrderHeader.orhCompanyOrderNo as CompanyOrderNo, OrderHeader.orhDate as OrderDate, ParentCompany.pcoName as ParentCompany, Customer.cusName as Customer, OrderHeader.orhBillingName as BillingName, OrderHeader.orhBillingAddress as BillingAddress, OrderHeader.orhDeliveryName as DeliveryName, OrderHeader.orhDeliveryAddress as DeliveryAddress, OrderHeader.orhAmountBilled as AmountBilled, " & _
                    " OrderHeader.orhPaymentDate as PaymentDate, sysChild_PaymentType.lstName as PaymentType, OrderHeader.orhBank as BankName, OrderHeader.orhPaymentNo as ChequeNo, OrderHeader.orhAmount as AmountPaid, OrderHeader.orhCancelledDate as CancelledDate, OrderHeader.orhCancelledReason as CancellReason" & _
                    " FROM (((OrderHeader LEFT JOIN FinYear ON OrderHeader.YearID = FinYear.yearID) LEFT JOIN ParentCompany ON OrderHeader.pcoID = ParentCompany.pcoID) LEFT JOIN Customer ON OrderHeader.cusId = Customer.cusID) LEFT JOIN sysChild AS sysChild_PaymentType ON OrderHeader.orhPaymentType_lstID = sysChild_PaymentType.lstID" & _
                    " WHERE(((OrderHeader.orhBillingType_lstID) = 1))"

                ' This gives one row per serial number. An order line with three serials gives
                ' three rows, and a line with none still gives one row with SerialNumber empty.
                ' Cancelled orders stay in, told apart only by the cancel columns.
                Case 1002
                    lblDisplay.Text = "Order Register (Itemwise)"
                    ' The capacity lookup sits inside a nested join with Product, so
                    ' sysChild_Tonnage is reached only through the product on each order line. A
                    ' line with no product shows both Product and Capacity empty. The WHERE tests
                    ' only the header, so it never drops detail or serial rows.
                    ws_Query = "SELECT FinYear.yearName as FinancialYear, OrderHeader.orhNumber as OrderNumber, OrderHeader.orhCompanyOrderNo as CompanyOrderNo, OrderHeader.orhDate as OrderDate, ParentCompany.pcoName as ParentCompany, OrderHeader.orhBillingName as BillingName, Product.proName as Product, sysChild_Tonnage.lstName as Capacity, SerialNo.srnSerialNumber as SerialNumber, OrderDetail.ordRate as Rate, " & _
                    " OrderHeader.orhCancelledDate as CancelledDate, OrderHeader.orhCancelledReason as CancelledReason" & _
                    " FROM ((((OrderHeader LEFT JOIN FinYear ON OrderHeader.YearID = FinYear.yearID) LEFT JOIN OrderDetail ON OrderHeader.orhID = OrderDetail.orhID) LEFT JOIN ParentCompany ON OrderHeader.pcoID = ParentCompany.pcoID) LEFT JOIN SerialNo ON OrderDetail.ordID = SerialNo.ordID) LEFT JOIN (Product LEFT JOIN sysChild AS sysChild_Tonnage ON Product.proCapacity_lstID = sysChild_Tonnage.lstID) ON OrderDetail.proID = Product.proID" & _
                    " WHERE(((OrderHeader.orhBillingType_lstID) = 1))"

                ' A unit counts as in stock when its dealer delivery date is set and its delivered
                ' date is still empty. For example, a unit received but not yet sent out is
                ' listed, while one already sent out is not. No selection fragment is appended, so
                ' this list always covers all stock, including units with no linked order.
                Case 2001
                    lblDisplay.Text = "Available Stock List"
                    ' ParentCompany is reached through the product, not the order. A unit's brand
                    ' therefore shows even when it has no order line, while Rate, OrderNo and
                    ' OrderDate, which come through ordID, are empty for such a unit.
                    ws_Query = "SELECT s.srnDealerlDeliveryDate as ReceivedDate, ParentCompany.pcoName as ParentCompany, p.proName as Model, sysChild.lstName as Capacity, s.srnSerialNumber as SerialNumber, s.srnParentInvoiceNo as CompanyInvoiceNo, s.srnParentInvoiceDate as CompanyInvoiceDate, s.srnRemarks as Remarks,OrderDetail.ordRate AS Rate,OrderHeader.orhNumber as OrderNo, OrderHeader.orhDate as OrderDate" & _
                    " FROM ((((SerialNo AS s LEFT JOIN Product AS p ON s.proID = p.proID) LEFT JOIN OrderDetail ON s.ordID = OrderDetail.ordID) LEFT JOIN OrderHeader ON OrderDetail.orhID = OrderHeader.orhID) LEFT JOIN ParentCompany ON p.pcoID = ParentCompany.pcoID) LEFT JOIN sysChild ON p.proCapacity_lstID = sysChild.lstID" & _
                    " WHERE(((s.srnDealerlDeliveryDate) Is Not Null) And ((s.srnDelivedDate) Is Null))"

                ' Both branches take the same units and split them by srnDelivedDate: 'In Stock'
                ' when it is empty, 'Sold' when it is set. Each branch gets its own copy of
                ' ws_StockSelection, which must continue the WHERE clause or be empty. The
                ' order-type test reads OrderHeader through a LEFT JOIN, and a NULL type never
                ' satisfies "<> 1", so a unit with no linked order shows in neither branch.
                Case 2002
                    lblDisplay.Text = "Datewise Stock Received"
                    ' The two SELECTs differ only in the Status literal and the test on
                    ' srnDelivedDate. A column added to one must be added to the other in the same
                    ' position. Unlike case 2001, neither branch requires srnDealerlDeliveryDate
                    ' to be set, so a unit with no received date can still appear with
                    ' ReceivedDate empty. Without an ORDER BY, the rows are not sorted by
                    ' ReceivedDate.
                    ws_Query = "SELECT 'In Stock' as Status,  s.srnDealerlDeliveryDate AS ReceivedDate, ParentCompany.pcoName AS ParentCompany, p.proName AS Model, sysChild.lstName AS Capacity, s.srnSerialNumber AS SerialNumber, s.srnParentInvoiceNo AS CompanyInvoiceNo, s.srnParentInvoiceDate AS CompanyInvoiceDate, s.srnRemarks AS Remarks,OrderDetail.ordRate AS Rate, OrderHeader.orhNumber AS OrderNo, OrderHeader.orhDate AS OrderDate" & _
                    " FROM ((((SerialNo AS s LEFT JOIN Product AS p ON s.proID = p.proID) LEFT JOIN OrderDetail ON s.ordID = OrderDetail.ordID) LEFT JOIN OrderHeader ON OrderDetail.orhID = OrderHeader.orhID) LEFT JOIN ParentCompany ON p.pcoID = ParentCompany.pcoID) LEFT JOIN sysChild ON p.proCapacity_lstID = sysChild.lstID" & _
                    " WHERE(((OrderHeader.orhBillingType_lstID) <> 1) And ((s.srnDelivedDate) Is Null))" & ws_StockSelection & " UNION ALL SELECT 'Sold' as Status, s.srnDealerlDeliveryDate AS ReceivedDate, ParentCompany.pcoName AS ParentCompany, p.proName AS Model, sysChild.lstName AS Capacity, s.srnSerialNumber AS SerialNumber, s.srnParentInvoiceNo AS CompanyInvoiceNo, s.srnParentInvoiceDate AS CompanyInvoiceDate, s.srnRemarks AS Remarks,OrderDetail.ordRate AS Rate, OrderHeader.orhNumber AS OrderNo, OrderHeader.orhDate AS OrderDate" & _
                    " FROM ((((SerialNo AS s LEFT JOIN Product AS p ON s.proID = p.proID) LEFT JOIN OrderDetail ON s.ordID = OrderDetail.ordID) LEFT JOIN OrderHeader ON OrderDetail.orhID = OrderHeader.orhID) LEFT JOIN ParentCompany ON p.pcoID = ParentCompany.pcoID) LEFT JOIN sysChild ON p.proCapacity_lstID = sysChild.lstID" & _
                    " WHERE (((OrderHeader.orhBillingType_lstID)<>1) AND ((s.srnDelivedDate) Is Not Null))" & ws_StockSelection

                ' Bill registers tell billing kinds apart by bihBillingType_lstID: 2 here for
                ' local billing, and 7 in cases 101 and 102 for retail. DC and PO columns come
                ' through LEFT JOINs, so a bill without a delivery challan still appears with
                ' those columns empty.
                Case 21
                    lblDisplay.Text = "Local Billing - Bill Register"
                    ' PO columns are reached only through the delivery challan, so a bill with no
                    ' challan shows neither DC nor PO details. There is no ORDER BY and no
                    ' selection fragment, so every local bill is listed, cancelled ones marked by
                    ' CancelledDate.
                    ws_Query = "SELECT FinYear.yearName as FinancialYear, bh.bihNumber AS BillNo, bh.bihBillSeries as CustomBillSeries, bh.bihDate AS BillDate, bh.bihName AS BillingName, bh.bihAddress AS BillingAddress, dh.dchNumber AS DCNo, " & _
                    " dh.dchDespatchTo AS DC_DespatchTo, dh.dchThrough AS DC_Through, dh.dchDocumentThrough AS DC_DocumentThrough, dh.dchForm AS DC_From, " & _
                    " dh.dchDCSeries as CustomDCSeries, dh.dchDate AS DCDate, dh.dchDeliveryName AS DCName, dh.dchDeliveryAddress AS DCAddress, poHeader.pohNumber AS PONo, poHeader.pohOrderSeries as CustomePOSeries, poHeader.pohDate AS PODate, bh.bihGrossAmount AS [Gross Amount], bh.bihTax AS [Tax Amount], bh.bihAmountBilled AS [Net Amount], bh.bihCancelledDate AS CancelledDate, bh.bihCancelledReason AS CancelledRemarks" & _
                    " FROM ((BillHeader AS bh LEFT JOIN dcHeader AS dh ON bh.dchID = dh.dchID) LEFT JOIN poHeader ON dh.pohID = poHeader.pohID) LEFT JOIN FinYear ON bh.YearID = FinYear.yearID" & _
                    " WHERE(((bh.bihBillingType_lstID) = 2))"

                ' The union takes its column names from the first SELECT. The non-stock branch
                ' puts empty strings at the ParentCompany and Capacity positions so both branches
                ' keep the same count and order of columns. ws_Selection is appended to both
                ' WHEREs, so it may only name tables that both branches join. The closing ORDER BY
                ' sorts the whole union by the first SELECT's aliases. Items DESC puts 'Stock
                ' Items' ahead of 'Non-Stock Items' within one bill, since 'S' sorts after 'N'.
                Case 22

                    lblDisplay.Text = "Local Billing - Bill Register (Itemwise)"
                    ' Stock lines go from the bill line to its challan line and then to the
                    ' serial, so each row shows at most the serial of its own challan line. The
                    ' product comes from the bill line's proID, not from the serial. For example,
                    ' a bill with two stock lines and one non-stock line gives three rows. The
                    ' WHERE on the bill type drops any detail whose header is missing.
                    ws_Query = "SELECT FinYear.yearName as FinancialYear,'Stock Items' AS Items,BillHeader.bihNumber AS BillNo,BillHeader.bihBillSeries as CustomBillSeries, BillHeader.bihDate AS BillDate, BillHeader.bihName AS BillingName, ParentCompany.pcoName AS ParentCompany, p.proName AS ProductName, Ton.lstName AS Capacity, s.srnSerialNumber AS SerialNoOrDescription, bd.bidRate AS Rate, bd.bidQty AS Qty, bd.bidAmount AS Amount, BillHeader.bihCancelledDate AS CancelledDate, BillHeader.bihCancelledReason AS CancelledReason" & _
                    " FROM ((((((billDetails AS bd LEFT JOIN dcDetail AS dc ON bd.dcdID = dc.dcdID) LEFT JOIN SerialNo AS s ON dc.srnID = s.srnID) LEFT JOIN Product AS p ON bd.proID = p.proID) LEFT JOIN BillHeader ON bd.bihID = BillHeader.bihId) LEFT JOIN ParentCompany ON p.pcoID = ParentCompany.pcoID) LEFT JOIN sysChild AS Ton ON p.proCapacity_lstID = Ton.lstID) LEFT JOIN FinYear ON BillHeader.YearID = FinYear.yearID" & _
                    " WHERE(((BillHeader.bihBillingType_lstID) = 2))" & ws_Selection & _
                    " UNION ALL SELECT FinYear.yearName as FinancialYear, 'Non-Stock Items' AS Items, BillHeader.bihNumber AS BillNo, BillHeader.bihBillSeries as CustomBillSeries, BillHeader.bihDate AS BillDate, BillHeader.bihName AS BillingName, '' AS Expr2, ProductNonStock.nproName AS Product, '' AS Expr3, BillDetailsOthers.bidoDescription AS Item, BillDetailsOthers.bidoRate AS Rate, BillDetailsOthers.bidoQty AS Qty, BillDetailsOthers.bidoAmount AS Amount, BillHeader.bihCancelledDate AS CancelledDate, BillHeader.bihCancelledReason AS CancelledReason" & _
                    " FROM ((BillDetailsOthers LEFT JOIN BillHeader ON BillDetailsOthers.bihID = BillHeader.bihId) LEFT JOIN ProductNonStock ON BillDetailsOthers.nproID = ProductNonStock.nproID) LEFT JOIN FinYear ON BillHeader.YearID = FinYear.yearID" & _
                    " WHERE (((BillHeader.bihBillingType_lstID)=2)) " & ws_Selection & " ORDER BY FinancialYear DESC,  BillNo DESC, Items DESC"

                Case 101
                    lblDisplay.Text = "Retail Billing - Bill Register"
                    ' This matches case 21 with billing type 7, except that DC_DespatchTo,
                    ' DC_Through, DC_DocumentThrough and DC_From are not selected. The retail
                    ' register therefore has four columns fewer than the local one.
                    ws_Query = "SELECT FinYear.yearName as FinancialYear, bh.bihNumber AS BillNo, bh.bihBillSeries as CustomBillSeries, bh.bihDate AS BillDate, bh.bihName AS BillingName, bh.bihAddress AS BillingAddress, dh.dchNumber AS DCNo, dh.dchDCSeries as CustomDCSeries, dh.dchDate AS DCDate, dh.dchDeliveryName AS DCName, dh.dchDeliveryAddress AS DCAddress, poHeader.pohNumber AS PONo, poHeader.pohOrderSeries as CustomePOSeries, poHeader.pohDate AS PODate, bh.bihGrossAmount AS [Gross Amount], bh.bihTax AS [Tax Amount], bh.bihAmountBilled AS [Net Amount], bh.bihCancelledDate AS CancelledDate, bh.bihCancelledReason AS CancelledRemarks" & _
                    " FROM ((BillHeader AS bh LEFT JOIN dcHeader AS dh ON bh.dchID = dh.dchID) LEFT JOIN poHeader ON dh.pohID = poHeader.pohID) LEFT JOIN FinYear ON bh.YearID = FinYear.yearID" & _
                    " WHERE(((bh.bihBillingType_lstID) = 7))"

                ' This has the same shape as case 22 with billing type 7. The two must change
                ' together so their columns and sort keys stay in step.
                Case 102
                    lblDisplay.Text = "Retail Billing - Bill Register (Itemwise)"
                    ' This report and case 22 read the same ws_Selection, so whatever condition it
                    ' holds narrows the local and retail itemwise lists alike. The condition is
                    ' pasted after both WHEREs, before UNION ALL and before ORDER BY.
                    ws_Query = "SELECT FinYear.yearName as FinancialYear,'Stock Items' AS Items,BillHeader.bihNumber AS BillNo,BillHeader.bihBillSeries as CustomBillSeries, BillHeader.bihDate AS BillDate, BillHeader.bihName AS BillingName, ParentCompany.pcoName AS ParentCompany, p.proName AS ProductName, Ton.lstName AS Capacity, s.srnSerialNumber AS SerialNoOrDescription, bd.bidRate AS Rate, bd.bidQty AS Qty, bd.bidAmount AS Amount, BillHeader.bihCancelledDate AS CancelledDate, BillHeader.bihCancelledReason AS CancelledReason" & _
                    " FROM ((((((billDetails AS bd LEFT JOIN dcDetail AS dc ON bd.dcdID = dc.dcdID) LEFT JOIN SerialNo AS s ON dc.srnID = s.srnID) LEFT JOIN Product AS p ON bd.proID = p.proID) LEFT JOIN BillHeader ON bd.bihID = BillHeader.bihId) LEFT JOIN ParentCompany ON p.pcoID = ParentCompany.pcoID) LEFT JOIN sysChild AS Ton ON p.proCapacity_lstID = Ton.lstID) LEFT JOIN FinYear ON BillHeader.YearID = FinYear.yearID" & _
                    " WHERE(((BillHeader.bihBillingType_lstID) = 7))" & ws_Selection & _
                    " UNION ALL SELECT FinYear.yearName as FinancialYear, 'Non-Stock Items' AS Items, BillHeader.bihNumber AS BillNo, BillHeader.bihBillSeries as CustomBillSeries, BillHeader.bihDate AS BillDate, BillHeader.bihName AS BillingName, '' AS Expr2, ProductNonStock.nproName AS Product, '' AS Expr3, BillDetailsOthers.bidoDescription AS Item, BillDetailsOthers.bidoRate AS Rate, BillDetailsOthers.bidoQty AS Qty, BillDetailsOthers.bidoAmount AS Amount, BillHeader.bihCancelledDate AS CancelledDate, BillHeader.bihCancelledReason AS CancelledReason" & _
                    " FROM ((BillDetailsOthers LEFT JOIN BillHeader ON BillDetailsOthers.bihID = BillHeader.bihId) LEFT JOIN ProductNonStock ON BillDetailsOthers.nproID = ProductNonStock.nproID) LEFT JOIN FinYear ON BillHeader.YearID = FinYear.yearID" & _
                    " WHERE (((BillHeader.bihBillingType_lstID) = 7)) " & ws_Selection & " ORDER BY FinancialYear DESC,  BillNo DESC, Items DESC"

                ' No billing-type filter and no selection fragment apply here, so every non-stock
                ' bill is listed, cancelled ones included, with no column showing the
                ' cancellation.
                Case 31
                    lblDisplay.Text = "Non - Stock Bill Register"
                    ' PO details hang off the non-stock challan, not the bill, so a bill with no
                    ' challan shows empty DC and PO columns. There is no ORDER BY, so rows are not
                    ' sorted by bill number.
                    ws_Query = "SELECT FinYear.yearName AS FinancialYear, bh.nbihNumber AS BillNo, bh.nbihBillSeries as CustomBillSeries, bh.nbihDate AS BillDate, bh.nbihName AS BillingName, bh.nbihAddress AS BillingAddress, dh.ndchNumber AS DCNo, dh.ndchDCSeries as CustomDCSeries, dh.ndchDate AS DCDate, dh.ndchDeliveryName AS DCName, dh.ndchDeliveryAddress AS DCAddress,poHeaderNonStock.npohNumber as PONo, poHeaderNonStock.npohOrderSeries as CustomPOSeries, poHeaderNonStock.npohDate as PODate, bh.nbihGrossAmount AS [Gross Amount], bh.nbihTax AS [Tax Amount], bh.nbihAmountBilled AS [Net Amount] FROM ((BillHeaderNonStock AS bh LEFT JOIN dcHeaderNonStock AS dh ON bh.ndchID = dh.ndchID) LEFT JOIN FinYear ON bh.YearID = FinYear.yearID) LEFT JOIN poHeaderNonStock ON dh.npohID = poHeaderNonStock.npohID"

                ' Rows come from BillDetailsNonStock, one per bill line, so a bill with no lines
                ' does not appear. Cancelled bills stay in, marked by the cancel columns.
                Case 32
                    lblDisplay.Text = "Non - Stock Bill Register (Itemwise)"
                    ' The challan comes from the bill header's ndchID, so every line of one bill
                    ' repeats the same DC columns. No billing-type filter and no ORDER BY apply,
                    ' so all non-stock bill lines are listed in the database's order.
                    ws_Query = "SELECT FinYear.yearName AS FinancialYear, BillHeaderNonStock.nbihNumber AS BillNo, BillHeaderNonStock.nbihBillSeries AS " & _
                    " CustomBillSeries, BillHeaderNonStock.nbihDate AS BillDate, BillHeaderNonStock.nbihName AS BillingName, BillHeaderNonStock.nbihAddress AS BillingAddress, dcHeaderNonStock.ndchNumber AS DCNo, dcHeaderNonStock.ndchDCSeries AS CustomDCSeries, dcHeaderNonStock.ndchDate AS DCDate, dcHeaderNonStock.ndchDeliveryName AS DCName, dcHeaderNonStock.ndchDeliveryAddress AS DCAddress, p.nproName AS " & _
                    " Product, bd.nbidRate AS Rate, bd.nbidQty AS Qty, bd.nbidAmount AS Amount, BillHeaderNonStock.nbihCancelledDate AS " & _
                    " CancelledDate, BillHeaderNonStock.nbihCancelledReason AS CancelledReason " & _
                    " FROM (((BillDetailsNonStock AS bd LEFT JOIN ProductNonStock AS p ON bd.nproID = p.nproID) LEFT JOIN BillHeaderNonStock  ON bd.nbihID = BillHeaderNonStock.nbihId) LEFT JOIN dcHeaderNonStock ON BillHeaderNonStock.ndchID = " & _
                    " dcHeaderNonStock.ndchID) LEFT JOIN FinYear ON BillHeaderNonStock.YearID = FinYear.yearID "

                    'Service Bill
                Case 41
                    ' Every service bill is listed, cancelled ones included; no selection fragment
                    ' narrows this register.
                    lblDisplay.Text = "Service Bill Register"
                    ' The column order differs from the other bill registers: FinancialYear comes
                    ' fourth, after BillDate, not first. There is no ORDER BY, so bills are not
                    ' sorted by number.
                    ws_Query = "SELECT bhs.bhsNumber as BillNo, bhs.bhsBillSeries as CustomBillSeries, bhs.bhsDate as BillDate, FinYear.yearName as FinancialYear, bhs.bhsBillingName as BillingName, bhs.bhsBillingAddress as BillingAddress, bhs.bhsGrossAmount as [Gross Amount], bhs.bhsTax as [Tax Amount], bhs.bhsAmountBilled as [Net Amount], bhs.bhsCancelledDate as CancelledDate, bhs.bhsCancelledReason as CancelledReason FROM BillHeaderService as bhs LEFT JOIN FinYear ON bhs.YearID = FinYear.yearID"

                Case 42
                    lblDisplay.Text = "Service Bill Register (Itemwise)"
                    ' This gives one row per service bill line. Item comes from ProductNonStock
                    ' through nproId, so service lines draw on the non-stock item list. A line
                    ' with no item shows Item empty while Description still shows its own text.
                    ' There is no filter, so lines of cancelled bills appear, marked by the cancel
                    ' columns.
                    ws_Query = "SELECT bhs.bhsNumber as BillNo,  bhs.bhsBillSeries as CustomBillSeries, bhs.bhsDate as BillDate, FinYear.yearName as FinancialYear, bhs.bhsBillingName as BillingName,ProductNonStock.nproName as Item, bds.bdsDescription as Description, bds.bdsQty as Qty, bds.bdsRate as Rate, bds.bdsAmount as Amount, bhs.bhsCancelledDate as CancelledDate, bhs.bhsCancelledReason as CancelledReason" & _
                    " FROM ((BillDetailService AS bds LEFT JOIN BillHeaderService AS bhs ON bds.bhsID = bhs.bhsID) LEFT JOIN FinYear ON bhs.YearID = FinYear.yearID) LEFT JOIN ProductNonStock ON bds.nproId = ProductNonStock.nproID"

                ' There are four branches, one per bill family, each with its own fragment:
                ' ws_LBSelection for type 2, ws_RBSelection for type 7, ws_NSSelection for
                ' non-stock bills and ws_ServiceSelection for service bills. Later branches drop
                ' aliases, since the union names its columns from the first SELECT. The RIGHT JOIN
                ' keeps every tax row, but in the first two branches the WHERE on
                ' bihBillingType_lstID then drops tax rows whose bill header is missing, because a
                ' NULL type never equals 2 or 7.
                Case 51
                    lblDisplay.Text = "All Bill Tax"
                    ' Each branch pairs a header table with its own tax table: BillTax for the
                    ' first two, then BillTaxNonStock and BillTaxService. Each yields eleven
                    ' columns in the same order, from FinancialYear to the cancel remarks, and the
                    ' union depends on that order. The non-stock and service branches have no
                    ' billing-type test of their own, so their tax rows stay even when the header
                    ' is missing.
                    ws_Query = "SELECT  FinYear.yearName AS FinancialYear,  'Local Billing' AS BillType, BillHeader.bihNumber AS BillNo, BillHeader.bihBillSeries as CustomBillSeries, BillHeader.bihDate AS BillDate, Tax.taxName AS Tax, BillTax.btTaxableAmount AS TaxableAmount, BillTax.btPercentage AS Percentage, BillTax.btAmount AS Amount, BillHeader.bihCancelledDate AS CancelledDate, BillHeader.bihCancelledReason AS CancelledRemarks" & _
                    " FROM ((BillHeader RIGHT JOIN BillTax ON BillHeader.bihId = BillTax.bihID) LEFT JOIN FinYear ON BillHeader.YearID = FinYear.yearID) LEFT JOIN Tax ON BillTax.taxID = Tax.taxId" & _
                    " WHERE (((BillHeader.bihBillingType_lstID)=2))" & ws_LBSelection & _
                    " UNION ALL SELECT  FinYear.yearName AS FinancialYear,'Retail Billing' AS BillType, BillHeader.bihNumber AS BillNo, BillHeader.bihBillSeries as CustomBillSeries, BillHeader.bihDate AS BillDate, Tax.taxName AS Tax, BillTax.btTaxableAmount AS TaxableAmount, BillTax.btPercentage AS Percentage, BillTax.btAmount AS Amount, BillHeader.bihCancelledDate AS CancelledDate, BillHeader.bihCancelledReason AS CancelledRemarks" & _
                    " FROM ((BillHeader RIGHT JOIN BillTax ON BillHeader.bihId = BillTax.bihID) LEFT JOIN FinYear ON BillHeader.YearID = FinYear.yearID) LEFT JOIN Tax ON BillTax.taxID = Tax.taxId" & _
                    " WHERE (((BillHeader.bihBillingType_lstID)=7))" & ws_RBSelection & _
                    " UNION ALL SELECT  FinYear.yearName as FinancialYear,'Non-Stock Bill' as BillType, BillHeaderNonStock.nbihNumber, BillHeaderNonStock.nbihBillSeries as CustomBillSeries, BillHeaderNonStock.nbihDate, Tax.taxName, BillTaxNonStock.nbtTaxableAmount, BillTaxNonStock.nbtPercentage, BillTaxNonStock.nbtAmount, BillHeaderNonStock.nbihCancelledDate, BillHeaderNonStock.nbihCancelledReason" & _
                    " FROM ((BillHeaderNonStock RIGHT JOIN BillTaxNonStock ON BillHeaderNonStock.nbihId = BillTaxNonStock.nbihId) LEFT JOIN Tax ON BillTaxNonStock.taxID = Tax.taxId) LEFT JOIN FinYear ON BillHeaderNonStock.YearID = FinYear.yearID" & _
                    ws_NSSelection & _
                    " UNION ALL SELECT  FinYear.yearName,'Service Bill', BillHeaderService.bhsNumber, BillHeaderService.bhsBillSeries as CustomBillSeries, BillHeaderService.bhsDate,Tax.taxName,BillTaxService.btsTaxableAmount, BillTaxService.btsPercentage, BillTaxService.btsAmount, BillHeaderService.bhsCancelledDate, BillHeaderService.bhsCancelledReason" & _
                    " FROM ((BillHeaderService RIGHT JOIN BillTaxService ON BillHeaderService.bhsID = BillTaxService.bhsID) LEFT JOIN FinYear ON BillHeaderService.YearID = FinYear.yearID) LEFT JOIN Tax ON BillTaxService.taxID = Tax.taxID" & _
                     ws_ServiceSelection

                ' Balance is billed minus paid from the customer's running totals. For example,
                ' 5000 billed and 3000 paid gives 2000, and a customer paid in full shows 0.
                Case 61
                    lblDisplay.Text = "Customer Payment Details"
                    ' The Balance expression uses column names without a prefix, which works
                    ' because Customer is the only table. Every customer appears, including those
                    ' at zero or below; case 64 lists only the negative ones from the same
                    ' columns.
                    ws_Query = "SELECT Customer.cusName as Name, Customer.cusContactPerson as ContactPerson, Customer.cusAddress as Address, Customer.cusTelephone as TelephoneNo, Customer.cusFax as Fax, Customer.cusEmail AS [Email ID], Customer.cusNotes as Remarks, Customer.cusBilledAmount as BilledAmount, Customer.cusBilledAmountPaid as PaidAmount,(cusBilledAmount-cusBilledAmountPaid) AS Balance " & _
                    "From Customer ORDER BY Customer.cusName ASC"

                ' Cancelled bills are left out of all four branches. Local, retail and service
                ' bills appear whatever their balance. Non-stock bills appear only while billed
                ' and paid differ: a bill with 1200 billed and 1200 paid drops out. The service
                ' branch has no delivery challan, so it builds the DCNo and DCDate entries through
                ' ClsFieldParser and gives empty strings for DCName and DCAddress, which keeps its
                ' column count equal to the others.
                Case 62
                    lblDisplay.Text = "Customer Bill Details"
                    ' Each branch yields fourteen columns in the same order, from year and bill
                    ' type through the DC columns to billed, paid and balance, and all four must
                    ' keep it. In the service branch, ClsFieldParser runs in Visual Basic while
                    ' the string is built. Only its returned text is pasted into the SQL, so the
                    ' database never sees the call itself.
                    ws_Query = "SELECT FinYear.yearName as FinancialYear, 'Local Bill' as BillType, b.bihNumber as BillNo, b.bihBillSeries as CustomBillSeries, b.bihDate as BillDate, b.bihName as BillingName, b.bihAddress as BillingAddress, dc.dchNumber as DCNo,dc.dchDate as DCDate, dc.dchDeliveryName as DCName, dc.dchDeliveryAddress as DCAddress, b.bihAmountBilled as BilledAmount, b.bihAmountPaid as PaidAmount, (b.bihAmountBilled-b.bihAmountPaid) AS Balance " & _
                    "FROM (((BillHeader AS b LEFT JOIN Department AS d ON b.depID = d.depID) LEFT JOIN DcHeader AS dc ON b.dchID = dc.dchID) LEFT JOIN PoHeader AS Po ON dc.pohID = Po.pohID) LEFT JOIN FinYear ON b.YearID = FinYear.yearID " & _
                    "WHERE b.bihCancelledDate Is Null AND b.bihBillingType_lstID = 2" & _
                    ws_LBSelection & _
                    " UNION ALL SELECT FinYear.yearName as FinancialYear,'Retail Bill' as BillType, b.bihNumber as BillNo, b.bihBillSeries as CustomBillSeries, b.bihDate as BillDate,  b.bihName as BillingName, b.bihAddress as BillingAddress,dc.dchNumber as DCNo,dc.dchDate as DCDate, dc.dchDeliveryName as DCName, dc.dchDeliveryAddress as DCAddress, b.bihAmountBilled as BilledAmount, b.bihAmountPaid as PaidAmount, (b.bihAmountBilled-b.bihAmountPaid) AS Balance " & _
                    "FROM (((BillHeader AS b LEFT JOIN Department AS d ON b.depID = d.depID) LEFT JOIN DcHeader AS dc ON b.dchID = dc.dchID) LEFT JOIN PoHeader AS Po ON dc.pohID = Po.pohID) LEFT JOIN FinYear ON b.YearID = FinYear.yearID " & _
                    "WHERE b.bihCancelledDate Is Null AND b.bihBillingType_lstID = 7" & _
                    ws_RBSelection & _
                    " UNION ALL SELECT FinYear.yearName as FinacialYear,'Non - Stock Bill' as BillType, b.nbihNumber as BillNo, b.nbihBillSeries as CustomBillSeries, b.nbihDate,  b.nbihName, b.nbihAddress, dc.ndchNumber, dc.ndchDate, dc.ndchDeliveryName, dc.ndchDeliveryAddress, b.nbihAmountBilled, b.nbihAmountPaid, (b.nbihAmountBilled-b.nbihAmountPaid) AS balance " & _
                    "FROM (((BillHeaderNonStock AS b LEFT JOIN Department AS d ON b.depID = d.depID) LEFT JOIN DcHeaderNonStock AS dc ON b.ndchID = dc.ndchID) LEFT JOIN PoHeaderNonStock AS Po ON dc.npohID = Po.npohID) LEFT JOIN FinYear ON b.YearID = FinYear.yearID " & _
                    "WHERE (((b.nbihAmountBilled)<>[b].[nbihAmountPaid]) AND ((b.nbihCancelledDate) Is Null))" & _
                    ws_NSSelection & _
                    " UNION ALL SELECT  FinYear.yearName as FinancialYear,'Service Bill' as BillType, b.bhsNumber as BillNo, b.bhsBillSeries as CustomBillSeries, b.bhsDate, b.bhsBillingName, " & _
                    "b.bhsBillingAddress," & ClsFieldParser.FieldIsNull("Null", "Null") & " , " & ClsFieldParser.FormatDateField(ClsFieldParser.FieldIsNull("Null", "Null"), ClsFieldParser.dateformat.yyyyMMdd, "/") & ",'','', b.bhsAmountBilled as BilledAmount, b.bhsAmountPaid as PaidAmount, (b.bhsAmountBilled-b.bhsAmountPaid) AS balance " & _
                    "FROM (BillHeaderService AS b LEFT JOIN Department AS d ON b.depID = d.depID) LEFT JOIN FinYear ON b.YearID = FinYear.yearID " & _
                    "WHERE b.bhsCancelledDate Is Null" & _
                    ws_ServiceSelection


                ' p.bihId points into a different header table depending on payBillType:
                ' BillHeader for 1 and 7, BillHeaderNonStock for 2 and BillHeaderService for 3.
                ' Each branch must keep its own payBillType test, or a payment would be joined to
                ' an unrelated bill that happens to share the same id. Cases 61 and 63 show the
                ' same title, so the title alone does not tell them apart.
                Case 63
                    lblDisplay.Text = "Customer Payment Details"
                    ' Each branch yields twelve columns in the same order, from customer through
                    ' IsCleared. payBillType uses its own numbering, separate from the bill
                    ' registers' billing types. For example, local payments are type 1 here, while
                    ' local bills carry type 2 in bihBillingType_lstID. No cancellation test
                    ' applies, so a payment against a cancelled bill is still listed.
                    ws_Query = "SELECT Customer.cusName as Customer, 'Local Billing' as BillType,p.payDate as PaymentDate, BillHeader.bihNumber as BillNo, BillHeader.bihBillSeries as CustomBillSeries, BillHeader.bihDate as BillDate, c.lstName as PaymentType, p.payAmount as PaidAmount, p.payChequeNumber as ChequeNo,p.PayChequeDate as ChequeDate, p.payBankName as BankName, p.payIsCleared as IsCleared  " & _
                    "FROM ((Payment AS p LEFT JOIN sysChild AS c ON p.payPaymentType_lstID = c.lstID) LEFT JOIN BillHeader ON p.bihId = BillHeader.bihId) LEFT JOIN Customer ON p.cusID = Customer.cusID " & _
                    "WHERE (((p.payBillType)=1))" & ws_LBSelection & _
                    " UNION ALL SELECT Customer.cusName as Customer, 'Retail Billing' as BillType,p.payDate as PaymentDate, BillHeader.bihNumber as BillNo, BillHeader.bihBillSeries as CustomBillSeries, BillHeader.bihDate as BillDate, c.lstName as PaymentType, p.payAmount as PaidAmount, p.payChequeNumber as ChequeNo, p.PayChequeDate as ChequeDate, p.payBankName as BankName, p.payIsCleared as IsCleared " & _
                    "FROM ((Payment AS p LEFT JOIN sysChild AS c ON p.payPaymentType_lstID = c.lstID) LEFT JOIN BillHeader ON p.bihId = BillHeader.bihId) LEFT JOIN Customer ON p.cusID = Customer.cusID " & _
                    "WHERE (((p.payBillType)=7))" & ws_RBSelection & _
                    " UNION ALL SELECT  Customer.cusName,'Non - Stock Billing' as BillType, p.payDate, BillHeaderNonStock.nbihNumber as BillNo, BillHeaderNonStock.nbihBillSeries as CustomBillSeries, BillHeaderNonStock.nbihDate, c.lstName, p.payAmount, p.payChequeNumber, p.PayChequeDate, p.payBankName, p.payIsCleared " & _
                    "FROM ((Payment AS p LEFT JOIN sysChild AS c ON p.payPaymentType_lstID = c.lstID) LEFT JOIN BillHeaderNonStock ON p.bihId = BillHeaderNonStock.nbihId ) LEFT JOIN Customer ON p.cusID = Customer.cusID " & _
                    "WHERE (((p.payBillType)=2))" & ws_NSSelection & _
                    " UNION ALL SELECT  Customer.cusName as Customer,'Service Bill'  as BillType, p.payDate, BillHeaderService.bhsNumber as BillNo, BillHeaderService.bhsBillSeries as CustomBillSeries, BillHeaderService.bhsDate, c.lstName as PaymentType, p.payAmount, p.payChequeNumber, p.PayChequeDate, p.payBankName, p.payIsCleared " & _
                    "FROM ((Payment AS p LEFT JOIN sysChild AS c ON p.payPaymentType_lstID = c.lstID) LEFT JOIN BillHeaderService ON p.bihId = BillHeaderService.bhsID ) LEFT JOIN Customer ON p.cusID = Customer.cusID " & _
                    "WHERE (((p.payBillType)=3))" & ws_ServiceSelection

                ' Lists only customers paid beyond their billing. For example, 1000 billed and
                ' 1500 paid gives -500 and is listed, while a balance of 0 is not.
                Case 64
                    lblDisplay.Text = "Negative Balance Payments"
                    ' The WHERE repeats the balance expression rather than naming Balance, because
                    ' a column alias cannot be used in the WHERE of the same SELECT.
                    ws_Query = "SELECT Customer.cusName as Name, Customer.cusContactPerson as ContactPerson, Customer.cusAddress as Address, Customer.cusTelephone as TelephoneNo, Customer.cusFax as Fax, Customer.cusEmail AS [Email ID], Customer.cusNotes as Remarks, Customer.cusBilledAmount as BilledAmount, Customer.cusBilledAmountPaid as PaidAmount,(cusBilledAmount-cusBilledAmountPaid) AS Balance From Customer WHERE (cusBilledAmount-cusBilledAmountPaid) < 0 ORDER BY Customer.cusName ASC"

                ' Uses the same balance rule as case 61, applied to the parent company's totals.
                ' For example, 8000 billed and 8000 paid shows 0.
                Case 71
                    lblDisplay.Text = "Parent Company Payment Details"
                    ' There is no filter, so every parent company is listed, including ones with
                    ' nothing billed. Their Balance works out to 0 when both totals are 0.
                    ws_Query = "SELECT ParentCompany.pcoName AS CompanyName, ParentCompany.pcoContactPerson AS ContactPerson, ParentCompany.pcoAddress AS Address, ParentCompany.pcoTelephone AS TelephoneNo, ParentCompany.pcoFax AS Fax, ParentCompany.pcoBilledAmount AS BilledAmount, ParentCompany.pcoBilledAmountPaid AS PaidAmount, (pcoBilledAmount - pcoBilledAmountPaid) AS Balance FROM ParentCompany ORDER BY ParentCompany.pcoName"

                ' Only type 2 orders are listed. Each row's balance is billed minus paid on that
                ' order alone, not the company total.
                Case 72
                    lblDisplay.Text = "Parent Company Order Details"
                    ' Cancelled orders are not excluded and no cancel column is shown. A negative
                    ' balance means more was paid on that order than billed; for example, 4000
                    ' billed and 4500 paid gives -500.
                    ws_Query = "SELECT ParentCompany.pcoName AS CompanyName, OrderHeader.orhNumber AS OrderNo, OrderHeader.orhDate AS OrderDate, OrderHeader.orhCompanyOrderNo AS CompanyOrderNo, OrderHeader.orhBillingName AS BillingName, OrderHeader.orhBillingAddress AS BillingAddress, OrderHeader.orhDeliveryName AS DeliveryName, OrderHeader.orhDeliveryAddress AS DeliveryAddress, OrderHeader.orhAmountBilled AS AmountBilled, OrderHeader.orhAmountPaid AS AmountPaid, (OrderHeader.orhAmountBilled-OrderHeader.orhAmountPaid) AS Balance, OrderHeader.orhRemarks AS Remarks " & _
                    "FROM OrderHeader LEFT JOIN ParentCompany ON OrderHeader.pcoID = ParentCompany.pcoID " & _
                    "WHERE(((OrderHeader.orhBillingType_lstID) = 2))"


                ' There is no filter, so every parent payment appears whether cleared or not;
                ' IsCleared tells them apart. A payment with no order still appears, with order
                ' columns empty.
                Case 73
                    lblDisplay.Text = "Parent Company Cheque Details"
                    ' Payment type comes from the single sysChild lookup. With no ORDER BY,
                    ' cheques are not sorted by date or by company.
                    ws_Query = "SELECT ParentCompany.pcoName AS CompanyName, OrderHeader.orhNumber AS OrderNo, OrderHeader.orhDate AS OrderDate, sysChild.lstName AS PaymentType, ParentPayment.ppaChequeNumber AS ChequeNumber, ParentPayment.ppaChequeDate AS ChequeDate, ParentPayment.ppaBankName AS BankName, ParentPayment.ppaAmount AS AmountPaid, ParentPayment.ppaIsCleared AS IsCleared" & _
                    " FROM ((ParentPayment LEFT JOIN ParentCompany ON ParentPayment.pcoID = ParentCompany.pcoID) LEFT JOIN OrderHeader ON ParentPayment.orhId = OrderHeader.orhID) LEFT JOIN sysChild ON ParentPayment.ppaPaymentType_lstID = sysChild.lstID"

                Case 81
                    lblDisplay.Text = "Service Pending List"

                    ' When filtering, only the complaint-linked branch passes through wo_Reports
                    ' and gets the date range on svrDate. The branch with compId = 0 is added
                    ' afterwards as plain text.
                    If rbFilter.Checked Then
                        ' Complaint-linked reminders take name, address and phone from Complain,
                        ' while the second branch takes them from Customer. The last column
                        ' repeats svrDate without an alias in both branches, so their counts stay
                        ' equal.
                        ws_Query = "SELECT Complain.compNumber as ComplaintNo, ServiceReminder.svrDate as ServiceDate, Complain.compName as Customer_Name, Complain.compAddress as Address, Complain.compTelNo as Telephone,Region.regName as Region, Complain.compPersonCalled as PersonCalled, SerialNo.srnCardNo as CardNo, SerialNo.srnBrandName as Brand, SerialNo.SrnModelName as Model,SerialNo.srnSerialNumber as @SrNo1, SerialNo.srnCompressorNo as @SrNo2, SerialNo.srnFanMotorNo as @SrNo3, SerialNo.srnTon as Capacity, sysChild.lstName as WarrantyType,SerialNo.srnAmcDate as AMCDate, SerialNo.srnAmcExpireDate as AMCExpiryDate,SerialNo.srnRemarks as CardNote ,Complain.compDate as ComplaintDate, Complain.compComplainType as ComplaintType, Complain.compRemarks as ComplaintDetails, Complain.compInWarrenty as ComplaintWarranty, Customer.cusNotes as CustomerNotes,ServiceReminder.svrDate" & _
                        " FROM (sysChild RIGHT JOIN (((ServiceReminder LEFT JOIN SerialNo ON ServiceReminder.srnID = SerialNo.srnID) LEFT JOIN Complain ON ServiceReminder.compId = Complain.compId) LEFT JOIN Region ON SerialNo.RegID = Region.regId) ON sysChild.lstID = SerialNo.srnWarrantyType_lstID) LEFT JOIN Customer ON SerialNo.cusID = Customer.cusID" & _
                        " WHERE SerialNo.srnCancelledDate Is Null AND ServiceReminder.compId <> 0 "

                        ' BaseQuery, Add and GetQuery run in this order on the shared wo_Reports.
                        ' ws_Query is then replaced with the result, so the unfiltered text set
                        ' just above is discarded.
                        wo_Reports.BaseQuery = ws_Query
                        ' The two picker values are read at this moment, as the from and to
                        ' bounds. Changing the pickers after this call does not affect the text
                        ' already built. The range tests svrDate, so a complaint-linked reminder
                        ' dated outside the pickers is left out.
                        wo_Reports.Add(" ServiceReminder.svrDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, dtpToDate.Value, True)
                        ws_Query = wo_Reports.GetQuery

                        ' This branch must keep the same 24 columns in the same order as the
                        ' first, ending with the unaliased svrDate. Name, address and phone come
                        ' from Customer, reached through the serial's cusID. Its Complain columns
                        ' come through compId = 0, so they are filled only if a Complain row with
                        ' id 0 exists.
                        ws_SecondQuery = " UNION ALL SELECT Complain.compNumber as ComplaintNo, ServiceReminder.svrDate as ServiceDate, Customer.cusName as CustomerName, Customer.cusAddress as Address,Customer.cusTelephone as TelephoneNo,Region.regName as Region, Complain.compPersonCalled as PersonCalled, SerialNo.srnCardNo as CardNo, SerialNo.srnBrandName as Brand, SerialNo.SrnModelName as Model,SerialNo.srnSerialNumber as @SrNo1, SerialNo.srnCompressorNo as @SrNo2, SerialNo.srnFanMotorNo as @SrNo3, SerialNo.srnTon as Capacity, sysChild.lstName as WarrantyType,SerialNo.srnAmcDate as AMCDate, SerialNo.srnAmcExpireDate as AMCExpiryDate,SerialNo.srnRemarks as CardNote,Complain.compDate as ComplaintDate, Complain.compComplainType as ComplaintType, Complain.compRemarks as ComplaintDetails, Complain.compInWarrenty as ComplaintWarranty,Customer.cusNotes as CustomerNotes,ServiceReminder.svrDate" & _
                        " FROM (sysChild RIGHT JOIN (((ServiceReminder LEFT JOIN SerialNo ON ServiceReminder.srnID = SerialNo.srnID) LEFT JOIN Complain ON ServiceReminder.compId = Complain.compId) LEFT JOIN Region ON SerialNo.RegID = Region.regId) ON sysChild.lstID = SerialNo.srnWarrantyType_lstID) LEFT JOIN Customer ON SerialNo.cusID = Customer.cusID" & _
                        " WHERE SerialNo.srnCancelledDate Is Null AND ServiceReminder.compId = 0 "

                        ' The union is appended only after GetQuery, so the date range never
                        ' reaches the compId = 0 rows. Reminders without a complaint are listed
                        ' for every date.
                        ws_Query = ws_Query & ws_SecondQuery

                    Else
                        ' Without the filter, both branches are listed for all dates and
                        ' wo_Reports is not used.
                        ws_Query = "SELECT Complain.compNumber as ComplaintNo, ServiceReminder.svrDate as ServiceDate, Complain.compName as Customer_Name, Complain.compAddress as Address, Complain.compTelNo as Telephone,Region.regName as Region, Complain.compPersonCalled as PersonCalled, SerialNo.srnCardNo as CardNo, SerialNo.srnBrandName as Brand, SerialNo.SrnModelName as Model,SerialNo.srnSerialNumber as @SrNo1, SerialNo.srnCompressorNo as @SrNo2, SerialNo.srnFanMotorNo as @SrNo3, SerialNo.srnTon as Capacity, sysChild.lstName as WarrantyType,SerialNo.srnAmcDate as AMCDate, SerialNo.srnAmcExpireDate as AMCExpiryDate,SerialNo.srnRemarks as CardNote ,Complain.compDate as ComplaintDate, Complain.compComplainType as ComplaintType, Complain.compRemarks as ComplaintDetails, Complain.compInWarrenty as ComplaintWarranty, Customer.cusNotes as CustomerNotes,ServiceReminder.svrDate" & _
                        " FROM (sysChild RIGHT JOIN (((ServiceReminder LEFT JOIN SerialNo ON ServiceReminder.srnID = SerialNo.srnID) LEFT JOIN Complain ON ServiceReminder.compId = Complain.compId) LEFT JOIN Region ON SerialNo.RegID = Region.regId) ON sysChild.lstID = SerialNo.srnWarrantyType_lstID) LEFT JOIN Customer ON SerialNo.cusID = Customer.cusID" & _
                        " WHERE SerialNo.srnCancelledDate Is Null AND ServiceReminder.compId <> 0  " & _
                        " UNION ALL SELECT Complain.compNumber as ComplaintNo, ServiceReminder.svrDate as ServiceDate, Customer.cusName as CustomerName, Customer.cusAddress as Address,Customer.cusTelephone as TelephoneNo,Region.regName as Region, Complain.compPersonCalled as PersonCalled, SerialNo.srnCardNo as CardNo, SerialNo.srnBrandName as Brand, SerialNo.SrnModelName as Model,SerialNo.srnSerialNumber as @SrNo1, SerialNo.srnCompressorNo as @SrNo2, SerialNo.srnFanMotorNo as @SrNo3, SerialNo.srnTon as Capacity, sysChild.lstName as WarrantyType,SerialNo.srnAmcDate as AMCDate, SerialNo.srnAmcExpireDate as AMCExpiryDate,SerialNo.srnRemarks as CardNote,Complain.compDate as ComplaintDate, Complain.compComplainType as ComplaintType, Complain.compRemarks as ComplaintDetails, Complain.compInWarrenty as ComplaintWarranty,Customer.cusNotes as CustomerNotes,ServiceReminder.svrDate" & _
                        " FROM (sysChild RIGHT JOIN (((ServiceReminder LEFT JOIN SerialNo ON ServiceReminder.srnID = SerialNo.srnID) LEFT JOIN Complain ON ServiceReminder.compId = Complain.compId) LEFT JOIN Region ON SerialNo.RegID = Region.regId) ON sysChild.lstID = SerialNo.srnWarrantyType_lstID) LEFT JOIN Customer ON SerialNo.cusID = Customer.cusID" & _
                        " WHERE SerialNo.srnCancelledDate Is Null AND (ServiceReminder.compId = 0 OR ServiceReminder.compId IS Null) "
                    End If
                    ' Called last, after ws_Query holds the complete text including any union.
                    ' Every query that reaches this call names its serial columns with @-prefixed
                    ' aliases such as @SrNo1.
                    wp_SetSerialQuery()


                Case 82
                    lblDisplay.Text = "Service Assigned List"

                    ' Only service entries with no completed date are listed. When filtering, the
                    ' date range applies to svhAssignedDate on the complaint-linked branch alone,
                    ' as in case 81. The first branch has no Customer join, so it puts an empty
                    ' string in CustomerNotes to line up with the second branch's cusNotes column.
                    If rbFilter.Checked Then
                        ' ServiceHistory is the right side of the RIGHT JOIN, so every open
                        ' service entry is kept even when its serial is missing, with card and
                        ' unit columns empty. The text ends with svhDate and svhAssignedDate
                        ' unaliased, giving 27 columns that the union branch must match in order.
                        ws_Query = "SELECT ServiceHistory.svhDate As ServiceDate ,ServiceHistory.svhAssignedDate As AssignedDate , Employee.empName AS AssignedTo,SerialNo.srnCardNo AS CardNo, " & _
                        " Complain.compName as Customer_Name, Complain.compAddress as Address, Complain.compTelNo as Telephone, " & _
                        " Region.regName AS Region,  " & _
                        " SerialNo.srnBrandName AS Brand, SerialNo.SrnModelName AS Model, SerialNo.srnTon AS Capacity, SerialNo.srnSerialNumber as @SrNo1, SerialNo.srnCompressorNo as @SrNo2, SerialNo.srnFanMotorNo as @SrNo3, sysChild.lstName AS WarrantyType, SerialNo.srnAmcDate AS AMCDate, " & _
                        "SerialNo.srnAmcExpireDate AS AMCExpiryDate, Complain.compNumber AS ComplaintNo, Complain.compDate AS ComplaintDate," & _
                        "Complain.compPersonCalled AS PersonCalled, Complain.compComplainType AS ComplaintType,Complain.compRemarks As ComplaintDetails, ServiceHistory.svhPendingReason AS PendingReason, '' AS CustomerNotes,SerialNo.srnRemarks as CardNotes,ServiceHistory.svhDate,ServiceHistory.svhAssignedDate" & _
                        " FROM ((((SerialNo RIGHT JOIN ServiceHistory ON SerialNo.srnID = ServiceHistory.srnID) LEFT JOIN Complain ON ServiceHistory.compID = Complain.compId) LEFT JOIN Region ON SerialNo.RegID = Region.regId) LEFT JOIN sysChild ON SerialNo.srnWarrantyType_lstID = sysChild.lstID) LEFT JOIN Employee ON ServiceHistory.svhAssigned_empId = Employee.empID" & _
                        " WHERE(((ServiceHistory.svhCompletedDate) Is Null))AND ServiceHistory.compID <>0 "

                        wo_Reports.BaseQuery = ws_Query
                        ' The range tests svhAssignedDate. An open entry assigned outside the two
                        ' picker dates is therefore dropped, even if its service date falls inside
                        ' them.
                        wo_Reports.Add("ServiceHistory.svhAssignedDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, dtpToDate.Value, True)
                        ws_Query = wo_Reports.GetQuery

                        ' Customer is reached here through ServiceHistory.cusId, whereas the
                        ' service pending list reaches it through the serial's cusID. The Complain
                        ' columns in this branch match only a complaint row with id 0.
                        ws_SecondQuery = " UNION ALL SELECT ServiceHistory.svhDate As ServiceDate ,ServiceHistory.svhAssignedDate As AssignedDate , Employee.empName AS AssignedTo,SerialNo.srnCardNo AS CardNo, " & _
                        " Customer.cusName AS CustomerName, Customer.cusAddress AS Address, " & _
                        " Customer.cusTelephone AS TelephoneNo,Region.regName AS Region,  " & _
                        " SerialNo.srnBrandName AS Brand, SerialNo.SrnModelName AS Model, SerialNo.srnTon AS Capacity, SerialNo.srnSerialNumber as @SrNo1, SerialNo.srnCompressorNo as @SrNo2, SerialNo.srnFanMotorNo as @SrNo3, sysChild.lstName AS WarrantyType, SerialNo.srnAmcDate AS AMCDate, " & _
                        "SerialNo.srnAmcExpireDate AS AMCExpiryDate, Complain.compNumber AS ComplaintNo, Complain.compDate AS ComplaintDate," & _
                        "Complain.compPersonCalled AS PersonCalled, Complain.compComplainType AS ComplaintType,Complain.compRemarks As ComplaintDetails, ServiceHistory.svhPendingReason AS PendingReason, Customer.cusNotes AS CustomerNotes,SerialNo.srnRemarks as CardNotes,ServiceHistory.svhDate,ServiceHistory.svhAssignedDate" & _
                        " FROM (((((SerialNo RIGHT JOIN ServiceHistory ON SerialNo.srnID = ServiceHistory.srnID) LEFT JOIN Complain ON ServiceHistory.compID = Complain.compId) LEFT JOIN Region ON SerialNo.RegID = Region.regId) LEFT JOIN sysChild ON SerialNo.srnWarrantyType_lstID = sysChild.lstID) LEFT JOIN Employee ON ServiceHistory.svhAssigned_empId = Employee.empID) LEFT JOIN Customer ON ServiceHistory.cusId = Customer.cusID" & _
                        " WHERE(((ServiceHistory.svhCompletedDate) Is Null))AND ServiceHistory.compID = 0   "

                        ws_Query = ws_Query & ws_SecondQuery
                    Else
                        ' Both branches here match the filtered pair text for text, without the
                        ' date condition. Any change to a column or join has to be made in both
                        ' the filtered and unfiltered versions.
                        ws_Query = "SELECT ServiceHistory.svhDate As ServiceDate ,ServiceHistory.svhAssignedDate As AssignedDate , Employee.empName AS AssignedTo,SerialNo.srnCardNo AS CardNo, " & _
                        " Complain.compName as Customer_Name, Complain.compAddress as Address, Complain.compTelNo as Telephone, " & _
                        " Region.regName AS Region,  " & _
                        " SerialNo.srnBrandName AS Brand, SerialNo.SrnModelName AS Model, SerialNo.srnTon AS Capacity, SerialNo.srnSerialNumber as @SrNo1, SerialNo.srnCompressorNo as @SrNo2, SerialNo.srnFanMotorNo as @SrNo3, sysChild.lstName AS WarrantyType, SerialNo.srnAmcDate AS AMCDate, " & _
                        "SerialNo.srnAmcExpireDate AS AMCExpiryDate, Complain.compNumber AS ComplaintNo, Complain.compDate AS ComplaintDate," & _
                        "Complain.compPersonCalled AS PersonCalled, Complain.compComplainType AS ComplaintType,Complain.compRemarks As ComplaintDetails, ServiceHistory.svhPendingReason AS PendingReason, '' AS CustomerNotes,SerialNo.srnRemarks as CardNotes,ServiceHistory.svhDate,ServiceHistory.svhAssignedDate" & _
                        " FROM ((((SerialNo RIGHT JOIN ServiceHistory ON SerialNo.srnID = ServiceHistory.srnID) LEFT JOIN Complain ON ServiceHistory.compID = Complain.compId) LEFT JOIN Region ON SerialNo.RegID = Region.regId) LEFT JOIN sysChild ON SerialNo.srnWarrantyType_lstID = sysChild.lstID) LEFT JOIN Employee ON ServiceHistory.svhAssigned_empId = Employee.empID" & _
                        " WHERE(((ServiceHistory.svhCompletedDate) Is Null))AND ServiceHistory.compID <>0  " & _
                        " UNION ALL SELECT ServiceHistory.svhDate As ServiceDate ,ServiceHistory.svhAssignedDate As AssignedDate , Employee.empName AS AssignedTo,SerialNo.srnCardNo AS CardNo, " & _
                        " Customer.cusName AS CustomerName, Customer.cusAddress AS Address, " & _
                        " Customer.cusTelephone AS TelephoneNo,Region.regName AS Region,  " & _
                        " SerialNo.srnBrandName AS Brand, SerialNo.SrnModelName AS Model, SerialNo.srnTon AS Capacity, SerialNo.srnSerialNumber as @SrNo1, SerialNo.srnCompressorNo as @SrNo2, SerialNo.srnFanMotorNo as @SrNo3, sysChild.lstName AS WarrantyType, SerialNo.srnAmcDate AS AMCDate, " & _
                        "SerialNo.srnAmcExpireDate AS AMCExpiryDate, Complain.compNumber AS ComplaintNo, Complain.compDate AS ComplaintDate," & _
                        "Complain.compPersonCalled AS PersonCalled, Complain.compComplainType AS ComplaintType,Complain.compRemarks As ComplaintDetails, ServiceHistory.svhPendingReason AS PendingReason, Customer.cusNotes AS CustomerNotes,SerialNo.srnRemarks as CardNotes,ServiceHistory.svhDate,ServiceHistory.svhAssignedDate" & _
                        " FROM (((((SerialNo RIGHT JOIN ServiceHistory ON SerialNo.srnID = ServiceHistory.srnID) LEFT JOIN Complain ON ServiceHistory.compID = Complain.compId) LEFT JOIN Region ON SerialNo.RegID = Region.regId) LEFT JOIN sysChild ON SerialNo.srnWarrantyType_lstID = sysChild.lstID) LEFT JOIN Employee ON ServiceHistory.svhAssigned_empId = Employee.empID) LEFT JOIN Customer ON ServiceHistory.cusId = Customer.cusID" & _
                        " WHERE(((ServiceHistory.svhCompletedDate) Is Null))AND ServiceHistory.compID = 0   "
                    End If
                    wp_SetSerialQuery()


                Case 83
                    lblDisplay.Text = "Service Solved List"

                    ' When filtering, the date range applies to svhCompletedDate on the
                    ' complaint-linked branch only. The compID = 0 branch gives an empty
                    ' ComplaintNo and takes name, address and phone from the installation fields
                    ' on SerialNo. The first branch starts from Complain, but its WHERE on
                    ' ServiceHistory columns drops complaints that have no service entry.
                    If rbFilter.Checked Then
                        ' Complain is the leftmost table, so both employee joins hang off
                        ' ServiceHistory. An entry with no completing employee shows SolvedBy
                        ' empty. The warranty lookup is labelled ServiceType here, while the other
                        ' service lists call it WarrantyType. The text ends with svhCompletedDate
                        ' and CardNotes, giving 30 columns that the union branch must match.
                        ws_Query = "SELECT ServiceHistory.svhDate AS ServiceDate,ServiceHistory.svhAssignedDate As AssignedDate,EmpAss.empName As AssignedTo,ServiceHistory.svhCompletedDate AS SolvedDate, TechnicianSolved.empName AS SolvedBy,ServiceHistory.svhRemarks AS Remarks,SerialNo.srnCardNo As CardNo, Complain.compName as Customer_Name,Complain.compAddress as Address, Complain.compTelNo as Telephone, Region.regName AS Region,SerialNo.srnBrandName AS Brand, SerialNo.SrnModelName AS Model,SerialNo.srnTon AS Capacity,SerialNo.srnSerialNumber as @SrNo1, SerialNo.srnCompressorNo as @SrNo2,SerialNo.srnFanMotorNo as @SrNo3,  sysChild.lstName AS ServiceType,SerialNo.srnAmcDate AS AMCDate, SerialNo.srnAmcExpireDate AS AMCExpiryDate, Complain.compNumber as ComplaintNo, Complain.compDate AS ComplaintDate,  Complain.compPersonCalled AS PersonCalled, Complain.compComplainType AS ComplaintType, Complain.compRemarks AS ComplaintDetails, ServiceHistory.svhPendingReason AS PendingReason,ServiceHistory.svhRecordNo as @RecordNo,  '' AS CustomerNotes,ServiceHistory.svhCompletedDate,SerialNo.srnRemarks as CardNotes" & _
                        " FROM  ((((( Complain LEFT JOIN ServiceHistory ON ServiceHistory.compID = Complain.compId)  LEFT JOIN Employee AS TechnicianSolved ON ServiceHistory.svhCompleted_EmpID =TechnicianSolved.empId) LEFT JOIN SerialNo ON ServiceHistory.srnID = SerialNo.srnID)LEFT JOIN sysChild ON SerialNo.srnWarrantyType_lstID = sysChild.lstID)LEFT JOIN Employee AS EmpAss ON ServiceHistory.svhAssigned_empId  =EmpAss.empId)LEFT JOIN Region ON SerialNo.RegID = Region.regId " & _
                        " WHERE (((ServiceHistory.compID)<>0))And ServiceHistory.svhCompletedDate Is Not Null "

                        wo_Reports.BaseQuery = ws_Query
                        ' An entry is kept when its completed date lies between the two picker
                        ' values. For example, work completed before the from-date is left out
                        ' even if it was assigned inside the range.
                        wo_Reports.Add("ServiceHistory.svhCompletedDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, dtpToDate.Value, True)
                        ws_Query = wo_Reports.GetQuery

                        ' Rows start from ServiceHistory here, so this branch lists entries with
                        ' no complaint, and Customer is reached through the serial's cusID. Its
                        ' second column is aliased AssignDate, but the union takes its names from
                        ' the first SELECT, so the grid shows AssignedDate.
                        ws_SecondQuery = " UNION ALL " & _
                        " SELECT ServiceHistory.svhDate AS ServiceDate,ServiceHistory.svhAssignedDate As AssignDate,EmpAss.empName As AssignedTo, ServiceHistory.svhCompletedDate AS SolvedDate,TechnicianSolved.empName AS SolvedBy,ServiceHistory.svhRemarks AS Remarks,SerialNo.srnCardNo As CardNo,SerialNo.srnInstallationName as Customer_Name,SerialNo.srnInstallationAddress as Address, " & _
                        " SerialNo.srnInstallationTelephone as Telephone,Region.regName AS Region,SerialNo.srnBrandName AS Brand, SerialNo.SrnModelName AS Model, SerialNo.srnTon AS Capacity,SerialNo.srnSerialNumber as @SrNo1, SerialNo.srnCompressorNo as @SrNo2,SerialNo.srnFanMotorNo as @SrNo3,sysChild.lstName AS ServiceType,SerialNo.srnAmcDate AS AMCDate, SerialNo.srnAmcExpireDate AS AMCExpiryDate, '' as ComplaintNo,Complain.compDate AS ComplaintDate,Complain.compPersonCalled AS PersonCalled, Complain.compComplainType AS ComplaintType, Complain.compRemarks AS ComplaintDetails, ServiceHistory.svhPendingReason AS PendingReason, " & _
                        " ServiceHistory.svhRecordNo as @RecordNo,  Customer.cusNotes AS CustomerNotes,  ServiceHistory.svhCompletedDate ,SerialNo.srnRemarks as CardNotes  " & _
                        " FROM (((((( ServiceHistory LEFT JOIN SerialNo ON ServiceHistory.srnID = SerialNo.srnID)LEFT JOIN Region ON SerialNo.RegID = Region.regId)LEFT JOIN sysChild ON SerialNo.srnWarrantyType_lstID = sysChild.lstID)" & _
                        " LEFT JOIN Complain ON ServiceHistory.compID = Complain.compId)LEFT JOIN Customer ON SerialNo.cusID = Customer.cusID)  LEFT JOIN Employee AS TechnicianSolved ON ServiceHistory.svhCompleted_EmpID =TechnicianSolved.empId) LEFT JOIN Employee AS EmpAss ON ServiceHistory.svhAssigned_empId =EmpAss.empId " & _
                        " WHERE (((ServiceHistory.compID)=0)) AND ServiceHistory.svhCompletedDate Is Not Null "

                        ws_Query = ws_Query & ws_SecondQuery

                    Else
                        ' This is the filtered pair without the completed-date range. Edits to
                        ' either branch must be repeated in the filtered version.
                        ws_Query = "SELECT ServiceHistory.svhDate AS ServiceDate,ServiceHistory.svhAssignedDate As AssignedDate,EmpAss.empName As AssignedTo,ServiceHistory.svhCompletedDate AS SolvedDate, TechnicianSolved.empName AS SolvedBy,ServiceHistory.svhRemarks AS Remarks,SerialNo.srnCardNo As CardNo, Complain.compName as Customer_Name,Complain.compAddress as Address, Complain.compTelNo as Telephone, Region.regName AS Region,SerialNo.srnBrandName AS Brand, SerialNo.SrnModelName AS Model,SerialNo.srnTon AS Capacity,SerialNo.srnSerialNumber as @SrNo1, SerialNo.srnCompressorNo as @SrNo2,SerialNo.srnFanMotorNo as @SrNo3,  sysChild.lstName AS ServiceType,SerialNo.srnAmcDate AS AMCDate, SerialNo.srnAmcExpireDate AS AMCExpiryDate, Complain.compNumber as ComplaintNo, Complain.compDate AS ComplaintDate,  Complain.compPersonCalled AS PersonCalled, Complain.compComplainType AS ComplaintType, Complain.compRemarks AS ComplaintDetails, ServiceHistory.svhPendingReason AS PendingReason,ServiceHistory.svhRecordNo as @RecordNo,  '' AS CustomerNotes,ServiceHistory.svhCompletedDate,SerialNo.srnRemarks as CardNotes" & _
                        " FROM  ((((( Complain LEFT JOIN ServiceHistory ON ServiceHistory.compID = Complain.compId)  LEFT JOIN Employee AS TechnicianSolved ON ServiceHistory.svhCompleted_EmpID =TechnicianSolved.empId) LEFT JOIN SerialNo ON ServiceHistory.srnID = SerialNo.srnID)LEFT JOIN sysChild ON SerialNo.srnWarrantyType_lstID = sysChild.lstID)LEFT JOIN Employee AS EmpAss ON ServiceHistory.svhAssigned_empId  =EmpAss.empId)LEFT JOIN Region ON SerialNo.RegID = Region.regId " & _
                        " WHERE (((ServiceHistory.compID)<>0))And ServiceHistory.svhCompletedDate Is Not Null " & _
                        " UNION ALL " & _
                        " SELECT ServiceHistory.svhDate AS ServiceDate,ServiceHistory.svhAssignedDate As AssignDate,EmpAss.empName As AssignedTo, ServiceHistory.svhCompletedDate AS SolvedDate,TechnicianSolved.empName AS SolvedBy,ServiceHistory.svhRemarks AS Remarks,SerialNo.srnCardNo As CardNo,SerialNo.srnInstallationName as Customer_Name,SerialNo.srnInstallationAddress as Address, " & _
                        " SerialNo.srnInstallationTelephone as Telephone,Region.regName AS Region,SerialNo.srnBrandName AS Brand, SerialNo.SrnModelName AS Model, SerialNo.srnTon AS Capacity,SerialNo.srnSerialNumber as @SrNo1, SerialNo.srnCompressorNo as @SrNo2,SerialNo.srnFanMotorNo as @SrNo3,sysChild.lstName AS ServiceType,SerialNo.srnAmcDate AS AMCDate, SerialNo.srnAmcExpireDate AS AMCExpiryDate, '' as ComplaintNo,Complain.compDate AS ComplaintDate,Complain.compPersonCalled AS PersonCalled, Complain.compComplainType AS ComplaintType, Complain.compRemarks AS ComplaintDetails, ServiceHistory.svhPendingReason AS PendingReason, " & _
                        " ServiceHistory.svhRecordNo as @RecordNo,  Customer.cusNotes AS CustomerNotes,  ServiceHistory.svhCompletedDate,SerialNo.srnRemarks as CardNotes  " & _
                        " FROM (((((( ServiceHistory LEFT JOIN SerialNo ON ServiceHistory.srnID = SerialNo.srnID)LEFT JOIN Region ON SerialNo.RegID = Region.regId)LEFT JOIN sysChild ON SerialNo.srnWarrantyType_lstID = sysChild.lstID)" & _
                        " LEFT JOIN Complain ON ServiceHistory.compID = Complain.compId)LEFT JOIN Customer ON SerialNo.cusID = Customer.cusID)  LEFT JOIN Employee AS TechnicianSolved ON ServiceHistory.svhCompleted_EmpID =TechnicianSolved.empId) LEFT JOIN Employee AS EmpAss ON ServiceHistory.svhAssigned_empId =EmpAss.empId " & _
                        " WHERE (((ServiceHistory.compID)=0)) AND ServiceHistory.svhCompletedDate Is Not Null "
                    End If
                    wp_SetSerialQuery()


                ' This gives one row per service entry of a complaint. A complaint assigned twice
                ' appears twice, and one never assigned appears once with the assignment and
                ' solved columns empty.
                Case 84
                    lblDisplay.Text = "Complaint List"
                    ' Complaint columns come from Complain itself, and unit columns from the
                    ' serial linked by com.srnId. A complaint with no serial therefore shows empty
                    ' unit columns. No filter applies, so open, solved and unassigned complaints
                    ' all appear, and CustomerNotes comes through com.cusID.
                    ws_Query = "SELECT com.compNumber AS ComplaintNo, com.compDate AS ComplaintDate, com.compPreviousComplainNo AS PreviousComplaintNo, com.compCardNo AS CardNo, com.compName AS ComplaintName, com.compAddress AS Address," & _
                    "com.compTelNo AS TelephoneNo, com.compPersonCalled AS ComplaintPersonCalled,   com.compComplainType AS ComplaintType, com.compRemarks AS ComplaintDetails,svh.svhAssignedDate AS AssignedDate, EmpAss.empName AS AssignedTo," & _
                    "svh.svhCompletedDate AS SolvedDate, EmpSol.empName AS SolvedBy,   Region.regName AS Region,srn.srnBrandName AS Brand,srn.SrnModelName AS Model, srn.srnTon AS Capacity,   srn.srnSerialNumber as @SrNo1, srn.srnCompressorNo as @SrNo2,srn.srnFanMotorNo as @SrNo3, " & _
                    " sysChild.lstName AS WarrantyType,com.compInWarrenty AS ComplaintInWarranty, srn.srnAmcDate as  AMCDate, srn.srnAmcExpireDate AS AMCExpiryDate, svh.svhPendingReason AS PendingReason,  svh.svhRecordNo AS @RecordNo, svh.svhRemarks AS SolvedRemarks,Customer.cusNotes AS CustomerNotes , srn.srnRemarks AS CardNotes  " & _
                    " FROM ((((((Complain AS com LEFT JOIN SerialNo AS srn ON com.srnId = srn.srnID) LEFT JOIN ServiceHistory AS svh ON com.compId = svh.compID) LEFT JOIN Employee AS EmpAss ON svh.svhAssigned_empId = EmpAss.empId) LEFT JOIN Employee AS EmpSol ON svh.svhCompleted_EmpID = EmpSol.empId) LEFT JOIN sysChild ON srn.srnWarrantyType_lstID = sysChild.lstID) LEFT JOIN Region ON srn.RegID = Region.regId)LEFT JOIN Customer ON com.cusID = Customer.cusID"
                    wp_SetSerialQuery()


                ' ServiceHistory is LEFT JOINed and the test is on its completed date. The list
                ' therefore holds complaints whose service is still open and also complaints with
                ' no service entry yet, which show with AssignedTo and AssignedDate empty.
                Case 85
                    lblDisplay.Text = "Complaint Pending"

                    ' Name, address and phone come from the complaint, and Customer supplies only
                    ' CustomerNotes. A complaint with two open service entries appears twice, once
                    ' per entry, since each one meets the completed-date test.
                    ws_Query = "SELECT Complain.compNumber as ComplaintNo, Complain.compDate AS ComplaintDate, Complain.compName as CustomerName,Complain.compAddress as CustomerAddress,Complain.compTelNo as Telephone, Complain.compPersonCalled  as PersonCalled, Complain.compComplainType as ComplaintType, Employee.empName as AssignedTo,ServiceHistory.svhAssignedDate as AssignedDate, srn.srnCardNo as CardNo, srn.srnBrandName AS Brand,srn.SrnModelName AS Model, srn.srnTon AS Capacity,srn.srnSerialNumber as @SrNo1, srn.srnCompressorNo as @SrNo2,srn.srnFanMotorNo as @SrNo3,  sysChild.lstName AS WarrantyType,Complain.compInWarrenty AS ComplaintInWarranty,Complain.compRemarks as ComplaintDetails, Complain.compPreviousComplainNo as PreviousComplaintNo,ServiceHistory.svhPendingReason as PendingRemark,Customer.cusNotes AS CustomerNotes ,srn.srnRemarks AS CardNotes FROM ((((Complain LEFT JOIN ServiceHistory ON Complain.compId = ServiceHistory.compID) LEFT JOIN Employee ON ServiceHistory.svhAssigned_empId = Employee.empId) LEFT JOIN SerialNo AS srn ON Complain.srnId = srn.srnID)LEFT JOIN sysChild ON srn.srnWarrantyType_lstID = sysChild.lstID)LEFT JOIN Customer ON Complain.cusID = Customer.cusID WHERE ServiceHistory.svhCompletedDate Is Null "
                    wp_SetSerialQuery()

                ' Rows with srnCardNo 0 are left out of all three card lists. Case 91 keeps only
                ' cards not cancelled, 92 only cancelled ones, and 93 both. Cases 92 and 93 add
                ' CancelledDate and CancelledReason before AmcAmount, so 91 has two columns fewer.
                ' Bill and DC columns come through separate links, bidID and dcdID, so a card can
                ' show a DC and no bill, or the reverse.
                Case 91
                    lblDisplay.Text = "Active Cards' List"
                    ' The list has 31 columns and ends with AmcAmount; the cancelled and all-card
                    ' lists carry 33. PO columns hang off the challan header and order columns off
                    ' the unit's order line, so either chain can be empty on its own. The
                    ' card-number test also drops rows whose card number is NULL, since NULL never
                    ' satisfies "<> 0".
                    ws_Query = "SELECT s.srnCardNo AS CardNo, warr.lstName AS WarrantyType, s.srnAmcDate AS AMCDate, s.srnAmcExpireDate AS AMCExpiryDate, c.cusName AS Customer, s.srnInstallationName AS InstallationName, s.srnInstallationAddress AS InstallationAddress, r.regName AS Region, s.srnInstallationTelephone AS InstallationTelephoneNo, s.srnSerialNumber AS @SrNo1, s.srnCompressorNo AS @SrNo2, s.srnFanMotorNo AS @SrNo3, s.srnBrandName AS Brand, s.SrnModelName AS Model, s.srnTon AS Capacity, s.srnInstalledAT AS InstalledAt, s.srnRemarks AS CardNote, dh.dchNumber AS DCNo, dh.dchDate AS DCDate, bh.bihNumber AS BillNo, bh.bihDate AS BillDate, poHeader.pohNumber AS PONo, poHeader.pohDate AS PODate, poHeader.pohCustomerOrderNo AS CustomerOrderNo, OrderHeader.orhNumber AS OrderNo, OrderHeader.orhDate AS OrderDate, s.srnParentInvoiceNo AS ParentInvoiceNo, s.srnParentInvoiceDate AS InvoiceDate, s.srnInstalledDate AS InstallationDate, s.srnDealerlDeliveryDate AS DeliveryDate , s.srnAMCAmount As AmcAmount" & _
                    " FROM (((((((((SerialNo AS s LEFT JOIN Region AS r ON s.RegID = r.regId) LEFT JOIN BillDetails AS bd ON s.bidID = bd.bidID) LEFT JOIN dcDetail AS dd ON s.dcdID = dd.dcdID) LEFT JOIN BillHeader AS bh ON bd.bihID = bh.bihId) LEFT JOIN dcHeader AS dh ON dd.dchID = dh.dchID) LEFT JOIN Customer AS c ON s.cusID = c.cusID) LEFT JOIN sysChild AS warr ON s.srnWarrantyType_lstID = warr.lstID) LEFT JOIN poHeader ON dh.pohID = poHeader.pohID) LEFT JOIN OrderDetail ON s.ordID = OrderDetail.ordID) LEFT JOIN OrderHeader ON OrderDetail.orhID = OrderHeader.orhID " & _
                    "WHERE s.srnCardNo <> 0 AND s.srnCancelledDate IS NULL "
                    wp_SetSerialQuery()

                Case 92
                    lblDisplay.Text = "Cancelled Cards' List"
                    ' The FROM and the column list match the active list, apart from the two
                    ' cancel columns and the opposite test on srnCancelledDate. The three card
                    ' lists have to change together.
                    ws_Query = "SELECT s.srnCardNo AS CardNo, warr.lstName AS WarrantyType, s.srnAmcDate AS AMCDate, s.srnAmcExpireDate AS AMCExpiryDate, c.cusName AS Customer, s.srnInstallationName AS InstallationName, s.srnInstallationAddress AS InstallationAddress, r.regName AS Region, s.srnInstallationTelephone AS InstallationTelephoneNo, s.srnSerialNumber AS @SrNo1, s.srnCompressorNo AS @SrNo2, s.srnFanMotorNo AS @SrNo3, s.srnBrandName AS Brand, s.SrnModelName AS Model, s.srnTon AS Capacity, s.srnInstalledAT AS InstalledAt, s.srnRemarks AS CardNote, dh.dchNumber AS DCNo, dh.dchDate AS DCDate, bh.bihNumber AS BillNo, bh.bihDate AS BillDate, poHeader.pohNumber AS PONo, poHeader.pohDate AS PODate, poHeader.pohCustomerOrderNo AS CustomerOrderNo, OrderHeader.orhNumber AS OrderNo, OrderHeader.orhDate AS OrderDate, s.srnParentInvoiceNo AS ParentInvoiceNo, s.srnParentInvoiceDate AS InvoiceDate, s.srnInstalledDate AS InstallationDate, s.srnDealerlDeliveryDate AS DeliveryDate, s.srnCancelledDate AS CancelledDate, s.srnCancelledReason as CancelledReason, s.srnAMCAmount As AmcAmount" & _
                    " FROM (((((((((SerialNo AS s LEFT JOIN Region AS r ON s.RegID = r.regId) LEFT JOIN BillDetails AS bd ON s.bidID = bd.bidID) LEFT JOIN dcDetail AS dd ON s.dcdID = dd.dcdID) LEFT JOIN BillHeader AS bh ON bd.bihID = bh.bihId) LEFT JOIN dcHeader AS dh ON dd.dchID = dh.dchID) LEFT JOIN Customer AS c ON s.cusID = c.cusID) LEFT JOIN sysChild AS warr ON s.srnWarrantyType_lstID = warr.lstID) LEFT JOIN poHeader ON dh.pohID = poHeader.pohID) LEFT JOIN OrderDetail ON s.ordID = OrderDetail.ordID) LEFT JOIN OrderHeader ON OrderDetail.orhID = OrderHeader.orhID " & _
                    "WHERE s.srnCardNo <> 0 AND s.srnCancelledDate IS NOT NULL "
                    wp_SetSerialQuery()

                Case 93
                    lblDisplay.Text = "All Cards' List"
                    ' There is no cancellation test, so every numbered card appears, and
                    ' CancelledDate tells the two kinds apart. For example, a cancelled card
                    ' appears here and in the cancelled list but not in the active one.
                    ws_Query = "SELECT s.srnCardNo AS CardNo, warr.lstName AS WarrantyType, s.srnAmcDate AS AMCDate, s.srnAmcExpireDate AS AMCExpiryDate, c.cusName AS Customer, s.srnInstallationName AS InstallationName, s.srnInstallationAddress AS InstallationAddress, r.regName AS Region, s.srnInstallationTelephone AS InstallationTelephoneNo, s.srnSerialNumber AS @SrNo1, s.srnCompressorNo AS @SrNo2, s.srnFanMotorNo AS @SrNo3, s.srnBrandName AS Brand, s.SrnModelName AS Model, s.srnTon AS Capacity, s.srnInstalledAT AS InstalledAt, s.srnRemarks AS CardNote, dh.dchNumber AS DCNo, dh.dchDate AS DCDate, bh.bihNumber AS BillNo, bh.bihDate AS BillDate, poHeader.pohNumber AS PONo, poHeader.pohDate AS PODate, poHeader.pohCustomerOrderNo AS CustomerOrderNo, OrderHeader.orhNumber AS OrderNo, OrderHeader.orhDate AS OrderDate, s.srnParentInvoiceNo AS ParentInvoiceNo, s.srnParentInvoiceDate AS InvoiceDate, s.srnInstalledDate AS InstallationDate, s.srnDealerlDeliveryDate AS DeliveryDate, " & _
                    " s.srnCancelledDate AS CancelledDate, s.srnCancelledReason as CancelledReason, s.srnAMCAmount As AmcAmount" & _
                    " FROM (((((((((SerialNo AS s LEFT JOIN Region AS r ON s.RegID = r.regId) LEFT JOIN BillDetails AS bd ON s.bidID = bd.bidID) LEFT JOIN dcDetail AS dd ON s.dcdID = dd.dcdID) LEFT JOIN BillHeader AS bh ON bd.bihID = bh.bihId) LEFT JOIN dcHeader AS dh ON dd.dchID = dh.dchID) LEFT JOIN Customer AS c ON s.cusID = c.cusID) LEFT JOIN sysChild AS warr ON s.srnWarrantyType_lstID = warr.lstID) LEFT JOIN poHeader ON dh.pohID = poHeader.pohID) LEFT JOIN OrderDetail ON s.ordID = OrderDetail.ordID) LEFT JOIN OrderHeader ON OrderDetail.orhID = OrderHeader.orhID " & _
                    "WHERE s.srnCardNo <> 0"
                    wp_SetSerialQuery()

                ' Installed units are split by SerialNo.srnBillingType_lstID: 1 for direct, 2 for
                ' local and 7 for retail billing. Each branch gets its own fragment:
                ' ws_DBSelection, ws_LBSelection or ws_RBSelection. Units with no installed date,
                ' or with any other billing type, are not listed.
                Case 3000
                    lblDisplay.Text = "Installation Report"
                    ' Each branch reads SerialNo directly and takes the billing kind from the
                    ' unit's own srnBillingType_lstID, not from a bill header. A unit with type 2
                    ' is therefore listed as Local Billing even without a linked bill. The retail
                    ' Type text has two spaces between its words, so any match on that text must
                    ' use it as written. There is no ORDER BY.
                    ws_Query = "SELECT 'Direct Billing' AS Type, Customer.cusName as CustomerName, Customer.cusAddress as CustomerAddress,Customer.cusTelephone as TelephoneNo, SerialNo.srnParentInvoiceNo as InvoiceNo,SerialNo.srnParentInvoiceDate as InvoiceDate , SerialNo.srnBrandName as Brand, SerialNo.SrnModelName as Model, SerialNo.srnTon as Capacity, SerialNo.srnSerialNumber as SerialNumber, SerialNo.srnInstalledDate as InstalledDate" & _
                    " FROM SerialNo LEFT JOIN Customer ON SerialNo.cusID = Customer.cusID" & _
                    " WHERE SerialNo.srnInstalledDate Is Not Null AND  SerialNo.srnBillingType_lstID = 1 " & ws_DBSelection & _
                    " UNION ALL " & _
                    " SELECT 'Local Billing' AS Type, Customer.cusName as CustomerName, Customer.cusAddress as CustomerAddress, Customer.cusTelephone as TelephoneNo, SerialNo.srnParentInvoiceNo as InvoiceNo,SerialNo.srnParentInvoiceDate as InvoiceDate , SerialNo.srnBrandName as Brand, SerialNo.SrnModelName as Model, SerialNo.srnTon as Capacity, SerialNo.srnSerialNumber as SerialNumber, SerialNo.srnInstalledDate as InstalledDate" & _
                    " FROM SerialNo LEFT JOIN Customer ON SerialNo.cusID = Customer.cusID" & _
                    " WHERE SerialNo.srnInstalledDate Is Not Null AND  SerialNo.srnBillingType_lstID=2 " & ws_LBSelection & _
                    " UNION ALL " & _
                    " SELECT 'Retail  Billing' AS Type, Customer.cusName as CustomerName, Customer.cusAddress as CustomerAddress, Customer.cusTelephone as TelephoneNo, SerialNo.srnParentInvoiceNo as InvoiceNo,SerialNo.srnParentInvoiceDate as InvoiceDate , SerialNo.srnBrandName as Brand, SerialNo.SrnModelName as Model, SerialNo.srnTon as Capacity, SerialNo.srnSerialNumber as SerialNumber, SerialNo.srnInstalledDate as InstalledDate" & _
                    " FROM SerialNo LEFT JOIN Customer ON SerialNo.cusID = Customer.cusID" & _
                    " WHERE SerialNo.srnInstalledDate Is Not Null AND  SerialNo.srnBillingType_lstID=7 " & ws_RBSelection

                ' Cases 5001 to 5008 cover local (type 2) and retail (type 7) purchase orders and
                ' delivery challans. Cancelled documents stay in and are marked by the cancel
                ' columns. The detail reports start from the detail table, so a header with no
                ' lines is not listed.
                Case 5001
                    lblDisplay.Text = "Local Billing - Purchase Order Register"
                    ' Name comes from Customer through cusID, while BillingName and DeliveryName
                    ' come from the order itself, so the three can differ. The billing-type column
                    ' has no table prefix and resolves to poHeader only while Customer and FinYear
                    ' have no column of that name.
                    ws_Query = "SELECT FinYear.yearName AS [Financial Year], poHeader.pohNumber AS PoNo, " & _
                    " poHeader.pohDate AS PoDate, Customer.cusName AS Name, poHeader.pohBillingName AS BillingName, " & _
                    " poHeader.pohBillingAddress AS BillingAddress, poHeader.pohDeliveryName AS DeliveryName, poHeader.pohDeliveryAddress AS DeliveryAddress, poHeader.pohCancelledDate AS CancelledDate, poHeader.pohCancelledReason AS CancelledRemarks " & _
                    " FROM (poHeader LEFT JOIN Customer ON poHeader.cusID = Customer.cusID) " & _
                    " LEFT JOIN FinYear ON poHeader.YearID = FinYear.yearID" & _
                    " WHERE pohBillingType_lstID=2 "

                Case 5002
                    lblDisplay.Text = "Local Billing - Purchase Order Details"
                    ' This gives one row per order line, with quantity ordered next to quantity
                    ' delivered. For example, 5 ordered and 3 delivered leaves 2 open, though the
                    ' query does not compute that difference. Unlike the retail version, it ends
                    ' with CustomerOrderNo.
                    ws_Query = "SELECT FinYear.yearName AS [Financial Year], poHeader.pohNumber AS [PoNo], " & _
                    "poHeader.pohDate AS PoDate,Customer.cusName AS Name, Product.proName AS Product, poDetail.podQty AS Quantity, poDetail.podQtyDelivered AS QuantityDelivered, poDetail.podRate AS Rate, poDetail.podAmount AS Amount, poHeader.pohCancelledDate AS CancelledDate, poHeader.pohCancelledReason AS CancelledRemarks,poHeader.pohCustomerOrderNo AS CustomerOrderNo" & _
                    " FROM (((poDetail LEFT JOIN Product ON poDetail.proId = Product.proID) " & _
                    " LEFT JOIN poHeader ON poDetail.pohID = poHeader.pohID) LEFT JOIN FinYear ON poHeader.YearID = FinYear.yearID) LEFT JOIN Customer ON poHeader.cusID = Customer.cusID WHERE pohBillingType_lstID=2 "

                Case 5003
                    lblDisplay.Text = "Local Billing - Delivery Challan Register"
                    ' This gives one row per challan header, with no product columns. Name comes
                    ' from Customer and DeliveryName from the challan, so the two can differ.
                    ws_Query = "SELECT FinYear.yearName AS [Financial Year], dcHeader.dchNumber AS DCNo," & _
                    "dcHeader.dchDate AS DCDate, Customer.cusName AS Name, dcHeader.dchDeliveryName AS DeliveryName, " & _
                    "dcHeader.dchDeliveryAddress AS DeliveryAddress, dcHeader.dchCancelledDate AS CancelledDate, dcHeader.dchCancelledReason AS CancelledRemarks" & _
                    " FROM (dcHeader LEFT JOIN FinYear ON dcHeader.YearID = FinYear.yearID) LEFT JOIN Customer ON dcHeader.cusID = Customer.cusID WHERE dchBillingType_lstID=2 "

                Case 5004
                    lblDisplay.Text = "Local Billing - Delivery Challan Details"
                    ' This gives one row per challan line but shows only the product name, not a
                    ' quantity. A challan with three lines gives three rows that repeat the same
                    ' header values.
                    ws_Query = "SELECT FinYear.yearName AS FinancialYear, dcHeader.dchNumber AS DCNo, " & _
                    "dcHeader.dchDate AS DCDate, Customer.cusName AS Name, dcHeader.dchDeliveryName AS DeliveryName, " & _
                    "dcHeader.dchDeliveryAddress AS DeliveryAddress, Product.proName AS Product, dcHeader.dchCancelledDate AS CancelledDate, dcHeader.dchCancelledReason AS CancelledRemarks" & _
                    " FROM (((dcDetail LEFT JOIN dcHeader ON dcDetail.dchID = dcHeader.dchID) LEFT JOIN FinYear ON dcHeader.YearID = FinYear.yearID) LEFT JOIN Customer ON dcHeader.cusID = Customer.cusID) LEFT JOIN Product ON dcDetail.proID = Product.proID WHERE  dchBillingType_lstID=2 "

                Case 5005
                    lblDisplay.Text = "Retail Billing - Purchase Order Register"
                    ' This is the retail counterpart of the local order register, with the same
                    ' columns and order; only the billing type differs.
                    ws_Query = "SELECT FinYear.yearName AS [Financial Year], poHeader.pohNumber AS PONo, " & _
                    "poHeader.pohDate AS PODate, Customer.cusName AS Name, poHeader.pohBillingName AS BillingName, " & _
                    "poHeader.pohBillingAddress AS BillingAddress, poHeader.pohDeliveryName AS DeliveryName, poHeader.pohDeliveryAddress AS DeliveryAddress, poHeader.pohCancelledDate AS CancelledDate, poHeader.pohCancelledReason AS CancelledRemarks" & _
                    " FROM (poHeader LEFT JOIN Customer ON poHeader.cusID = Customer.cusID) LEFT JOIN FinYear ON poHeader.YearID = FinYear.yearID WHERE pohBillingType_lstID=7 "

                Case 5006
                    lblDisplay.Text = "Retail Billing - Purchase Order Details"
                    ' This matches the local order details with type 7, except that the number
                    ' column is named [Po Number] and there is no CustomerOrderNo column. The two
                    ' detail reports therefore do not share a column layout.
                    ws_Query = "SELECT FinYear.yearName AS [Financial Year], poHeader.pohNumber AS [Po Number], " & _
                    " poHeader.pohDate as PoDate,Customer.cusName AS Name, Product.proName AS Product, poDetail.podQty AS Quantity, poDetail.podQtyDelivered AS QuantityDelivered, poDetail.podRate AS Rate, poDetail.podAmount AS Amount,poHeader.pohCancelledDate AS CancelledDate, poHeader.pohCancelledReason AS CancelledRemarks" & _
                    " FROM (((poDetail LEFT JOIN Product ON poDetail.proId = Product.proID) " & _
                    " LEFT JOIN poHeader ON poDetail.pohID = poHeader.pohID) LEFT JOIN FinYear ON poHeader.YearID = FinYear.yearID) LEFT JOIN Customer ON poHeader.cusID = Customer.cusID WHERE pohBillingType_lstID=7 "

                Case 5007
                    lblDisplay.Text = "Retail Billing - Delivery Challan Register"
                    ' This is the retail counterpart of the local challan register; only the
                    ' billing type value differs.
                    ws_Query = "SELECT FinYear.yearName AS [Financial Year], dcHeader.dchNumber AS DCNo, " & _
                    "dcHeader.dchDate AS DCDate,Customer.cusName AS Name, dcHeader.dchDeliveryName AS DeliveryName, " & _
                    "dcHeader.dchDeliveryAddress AS DeliveryAddress, dcHeader.dchCancelledDate AS CancelledDate, dcHeader.dchCancelledReason AS CancelledRemarks" & _
                    " FROM (dcHeader LEFT JOIN FinYear ON dcHeader.YearID = FinYear.yearID) LEFT JOIN Customer ON dcHeader.cusID = Customer.cusID WHERE dchBillingType_lstID=7 "

                Case 5008
                    lblDisplay.Text = "Retail Billing - Delivery Challan Details"
                    ' This is the retail counterpart of the local challan details, with the same
                    ' columns and the same FROM; only the billing type value differs.
                    ws_Query = "SELECT FinYear.yearName AS FinancialYear, dcHeader.dchNumber AS DCNo, " & _
                    "dcHeader.dchDate AS DCDate, Customer.cusName AS Name, dcHeader.dchDeliveryName AS DeliveryName, " & _
                    "dcHeader.dchDeliveryAddress AS DeliveryAddress, Product.proName AS Product, dcHeader.dchCancelledDate AS CancelledDate, dcHeader.dchCancelledReason AS CancelledRemarks" & _
                    " FROM (((dcDetail LEFT JOIN dcHeader ON dcDetail.dchID = dcHeader.dchID) LEFT JOIN FinYear ON dcHeader.YearID = FinYear.yearID) LEFT JOIN Customer ON dcHeader.cusID = Customer.cusID) LEFT JOIN Product ON dcDetail.proID = Product.proID WHERE  dchBillingType_lstID=7 "

            End Select

        Catch ex As Exception
            ' Any failure while building is shown to the user and then swallowed. The caller gets
            ' no sign that ws_Query may not match the selected report.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

#End Region


End Class
End Namespace
