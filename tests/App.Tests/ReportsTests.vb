''' <summary>
''' Exercises the reports screen, the dashboard and a printed bill against freshly seeded data. Node
''' finds a report leaf in the reports tree by its tag, and Bill inserts a service bill for customer
''' 1 with a given number, date and amount. The first test takes one report form through a master
''' list, date ranges, the filter row, an export and a reminder report. Each of its steps starts
''' from the report, range and filter left by the step before.
''' </summary>
Public Class ReportsTests

    ''' <summary>
    ''' Searches depth first and matches leaf nodes only, so a group node with the same tag is
    ''' passed over; it returns Nothing when no leaf has the tag.
    ''' </summary>
    Private Shared Function Node(ByVal Nodes As TreeNodeCollection, ByVal Tag As Integer) As TreeNode
        For Each lo_Node As TreeNode In Nodes
            If CInt(lo_Node.Tag) = Tag AndAlso lo_Node.Nodes.Count = 0 Then Return lo_Node
            Dim lo_Found As TreeNode = Node(lo_Node.Nodes, Tag)
            If lo_Found IsNot Nothing Then Return lo_Found
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' The billing name is 'Bill ' plus the number, which the filter step later matches on, and the
    ''' paid amount starts at 0.
    ''' </summary>
    Private Shared Sub Bill(ByVal Number As Integer, ByVal BillDate As Date, ByVal Amount As Double)
        clsDataStore.Access.InsertStatement("INSERT INTO BillHeaderService (bhsNumber, bhsDate, cusID, depID, YearID, bhsBillingName, bhsAmountBilled, bhsAmountPaid) VALUES (" &
                                            Number & ", '" & Format(BillDate, "yyyy/MM/dd") & "', 1, 100, 6, 'Bill " & Number & "', " & Amount & ", 0)")
    End Sub

    <Fact>
    Public Sub AReportShowsItsRowsFiltersByThisMonthAndByANameAndExportsTheVisibleRows()
        FreshDatabase()
        ' One bill is dated today and one a year back, so a this-month range keeps only the first
        ' while Show All keeps both.
        Bill(1, Today, 1000)
        Bill(2, Today.AddYears(-1), 500)
        clsDataStore.Access.InsertStatement("INSERT INTO Customer (cusName, CusIsActive) VALUES ('Ravi Traders', 1)")
        ow_Main.tsmiReports.PerformClick()
        Application.DoEvents()
        Dim lo_Form As frmReports = objfrmReports

        ' A master list shows every row; a bill register starts on this month's range.
        lo_Form.tvtreeReport.SelectedNode = Node(lo_Form.tvtreeReport.Nodes, 11)
        Assert.Equal("Customer List", lo_Form.lblDisplay.Text)
        Assert.Equal(1, lo_Form.ugrdReports.Rows.Count)
        lo_Form.tvtreeReport.SelectedNode = Node(lo_Form.tvtreeReport.Nodes, 41)
        Assert.Equal("Service Bill Register", lo_Form.lblDisplay.Text)
        Assert.Equal(1, lo_Form.ugrdReports.Rows.Count)

        lo_Form.tsmiAll.PerformClick()
        lo_Form.btnGetReport.PerformClick()
        Assert.Equal(2, lo_Form.ugrdReports.Rows.Count)
        ' The filter row keeps the rows of one billing name, and goes with its switch.
        lo_Form.tsmiFilter.PerformClick()
        ' The billing name filter box is found by control name among the grid's child controls,
        ' and typing Bill 2 leaves only the older bill.
        lo_Form.ugrdReports.Controls.Find("BillingName", True).Single().Text = "Bill 2"
        Assert.Equal(1, lo_Form.ugrdReports.Rows.Count)
        lo_Form.tsmiFilter.PerformClick()
        Assert.Equal(2, lo_Form.ugrdReports.Rows.Count)
        lo_Form.tsmiThisMonth.PerformClick()
        lo_Form.btnGetReport.PerformClick()
        Assert.Equal(1, lo_Form.ugrdReports.Rows.Count)

        ' A hidden column is left out of the export.
        lo_Form.ugrdReports.DisplayLayout.Bands(0).Columns("BillingAddress").Hidden = True
        lo_Form.tsbexporttoexcel.PerformClick()
        Application.DoEvents()
        ' The file path follows the 35-character prefix of the export message. The file holds a
        ' header line and the single this-month row, which starts with 1 and a tab.
        Dim ls_File As String = Messages.First(Function(m) m.StartsWith("Data exported to Excel ! Filename: ")).Substring(35)
        Dim ls_Lines() As String = IO.File.ReadAllLines(ls_File)
        Assert.Equal(2, ls_Lines.Length)
        Assert.DoesNotContain("BillingAddress", ls_Lines(0))
        Assert.StartsWith("1" & vbTab, ls_Lines(1))

        ' A card's service reminder, with no complaint, is pending under Show All too.
        clsDataStore.Access.InsertStatement("INSERT INTO ServiceReminder (cusID, srnID, svrDate) VALUES (1, 0, '" & Format(Today, "yyyy/MM/dd") & "')")
        lo_Form.tvtreeReport.SelectedNode = Node(lo_Form.tvtreeReport.Nodes, 81)
        lo_Form.tsmiAll.PerformClick()
        lo_Form.btnGetReport.PerformClick()
        Assert.Equal(1, lo_Form.ugrdReports.Rows.Count)
        lo_Form.Close()
    End Sub

    <Fact>
    Public Sub TheDashboardShowsTheInstallationsAndServicesOfThisMonth()
        FreshDatabase()
        ' The returned value is used as proID for both serials installed today, so the sales chart
        ' counts 2 of this product.
        Dim ll_Product As Long = clsDataStore.Access.InsertStatement("INSERT INTO Product (proName, proIsActive) VALUES ('Split 1.5T', 1)")
        For i As Integer = 1 To 2
            clsDataStore.Access.InsertStatement("INSERT INTO SerialNo (proID, srnSerialNumber, srnInstalledDate) VALUES (" & ll_Product & ", 'S" & i & "', '" & Format(Today, "yyyy/MM/dd") & "')")
        Next
        ' One service both assigned and completed today, which the service chart shows as 1
        ' solved.
        clsDataStore.Access.InsertStatement("INSERT INTO ServiceHistory (compID, svhAssignedDate, svhCompletedDate) VALUES (0, '" & Format(Today, "yyyy/MM/dd") & "', '" & Format(Today, "yyyy/MM/dd") & "')")
        ow_Main.tsmiDashBoard.PerformClick()
        Application.DoEvents()

        ' Both charts are found by control name: the sales data is read from DataSource and the
        ' service data from Data.DataSource.
        Dim lo_Sales As DataTable = CType(objfrmDashboard.Controls.Find("ucSalesChart", True)(0), Infragistics.Win.UltraWinChart.UltraChart).DataSource
        Assert.Equal("Split 1.5T", lo_Sales.Rows(0)("proName"))
        Assert.Equal(2L, CLng(lo_Sales.Rows(0)("NoofProducts")))
        Dim lo_Service As DataTable = CType(objfrmDashboard.Controls.Find("ucChartService", True)(0), Infragistics.Win.UltraWinChart.UltraChart).Data.DataSource
        Assert.Equal(1.0, lo_Service.Rows(0)("Solved"))
        objfrmDashboard.Close()
    End Sub

    <Fact>
    Public Sub ABillsPrintShowsItsAmountInWords()
        FreshDatabase()
        ' 125050.5 reads as one lakh (100000) plus twenty five thousand plus fifty, with .5 read
        ' as fifty paise.
        Bill(7, Today, 125050.5)
        Dim lo_Print As New frmReportLB_PO
        lo_Print.ws_POName = "Service - BILL"
        lo_Print.wl_ID = CLng(Scalar("SELECT bhsID FROM BillHeaderService WHERE bhsNumber = 7"))
        lo_Print.MdiParent = ow_Main
        lo_Print.Show()
        Application.DoEvents()
        Assert.Contains("Formula @NumberToWords = 'Rupees One Lakh Twenty Five Thousand Fifty and Paise Fifty Only'", lo_Print.rptViewer.Text)
        lo_Print.Close()
        ' 20300000 splits into two crore (20000000) and three lakh (300000), and 0.05 prints a
        ' zero rupee part before its five paise.
        Assert.Equal("Rupees Two Crore Three Lakh Only", RupeesToWord(20300000))
        Assert.Equal("Rupees Zero and Paise Five Only", RupeesToWord(0.05))
    End Sub
End Class
