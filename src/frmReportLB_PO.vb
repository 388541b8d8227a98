' Shows one Crystal Reports document in the form's viewer: an order, purchase order, delivery
' challan or bill. The caller chooses it through the public fields ws_POName and wl_ID, which must
' be set before the form loads, because Load reads them once. wp_GetReports maps ws_POName to a
' window title and a wp_Gen method, which builds a record-selection formula on the header ID and
' passes it to the matching ViewReport method. Each ViewReport method loads an .rpt file into the
' shared objReport, gives its tables a logon for SQL Server (from the INI settings) or for a local
' Access file, sets formula fields where the report uses them, applies the selection and binds the
' document to rptViewer. objReport lives as long as the form and is disposed when it closes.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing
Namespace Organizer
''' <summary>
''' Form that previews one report per instance. The report is chosen and loaded once, in the Load
''' handler, into the form-level objReport, and later code does not reload it.
''' </summary>
Public Class frmReportLB_PO
    Implements ITransaction 'inherites all interface properities

    ''' <summary>
    ''' Key that selects the document type. It is compared by string equality with the cases in
    ''' wp_GetReports and wf_RupeesToWord, spaces and hyphens included, as in "Service - BILL" or
    ''' "Non-StockPO". A value that matches no case leaves the viewer empty and shows no message.
    ''' </summary>
    Public ws_POName As String
    ''' <summary>
    ''' Header ID of the record to print. It is appended unquoted both to the Crystal selection
    ''' formula and to the SQL for the amount in words. For example, 42 gives {DB_Order.orhID} = 42
    ''' for a direct order and WHERE orhID = 42 for its amount.
    ''' </summary>
    Public wl_ID As Long


    ' Create an instance of the report document class
    Dim objReport As New ReportDocument

    ''' <summary>
    ''' Frees the report document when the form closes. objReport is created with the form and
    ''' reused by whichever ViewReport method ran, so this is the one place it is released.
    ''' </summary>
    Private Sub frmReportLB_PO_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        objReport.Dispose()
    End Sub
    ''' <summary>
    ''' The wait cursor covers report loading and database logon, which run synchronously on the UI
    ''' thread. wp_GetReports catches its own exceptions, so the arrow cursor comes back after a
    ''' failed report as well.
    ''' </summary>
    Private Sub frmReportLB_PO_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Cursor = Cursors.WaitCursor
        'set the icon to the logo
        Me.Icon = My.Resources.GalbetiaLogo
        wp_GetReports()
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub wp_GetReports()
        Try
            '---------------------------PO/DC/BILL--------------------------------
            Select Case ws_POName

                ' Direct orders and stock-maintenance orders both filter on DB_Order.orhID; they
                ' differ only in the .rpt layout that gets loaded.
                Case "DirectOrder"
                    Me.Text = "Direct Billing - ORDER"
                    wp_GenDBOrder()
                Case "LocalOrder"
                    Me.Text = "Stock Maintainence - ORDER"
                    wp_GenSMOrder()
                Case "LocalPO"
                    Me.Text = "Local Billing - PO (Purchase Order) "
                    wp_GenLBPO()
                ' Retail purchase orders use the same header field as local ones,
                ' LBPO_Header.pohID, with a separate RB-PO layout.
                Case "RetailPO"
                    Me.Text = "Retail Billing - PO (Purchase Order)"
                    wp_GenRBPO()
                ' Non-stock documents each have their own header table: purchase orders, challans
                ' and bills are keyed separately.
                Case "Non-StockPO"
                    Me.Text = "Non-Stock - PO (Purchase Order)"
                    wp_GenNSPO()
                Case "LocalDC"
                    wp_GenLBDC()
                    Me.Text = "Local Billing - DC (Delivery Challan)"
                ' Retail challans share the LB_DC.dchID key with local challans.
                Case "RetailDC"
                    Me.Text = "Retail Billing - DC (Delivery Challan)"
                    wp_GenRBDC()
                Case "Non-StockDC"
                    Me.Text = "Non-Stock - DC (Delivery Challan)"
                    wp_GenNSDC()
                ' Non-stock bills show the amount in words, read from BillHeaderNonStock for the
                ' same ID.
                Case "Non-StockBill"
                    Me.Text = "Non-Stock - BILL"
                    wp_GenNSBill()
                Case "Service - BILL"
                    wp_GenSerBill()
                    Dim ll As Long = lg_Edition
                    Me.Text = "Service - BILL"
                    wp_GenSerBill()
                ' Local and retail bills both read BillHeader. The retail one goes through
                ' wp_ViewReportRBBill, which differs from ViewReportLBBill only in the .rpt file
                ' name.
                Case "LocalBillingBill"
                    Me.Text = "Local Billing - BILL"
                    wp_GenLBBill()
                Case "RetailBillingBill"
                    Me.Text = "Retail Billing - BILL"
                    wp_GenRBBill()
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub
    
    ''' <summary>
    ''' Builds the selection formula from wl_ID. With wl_ID = 42 the text is {DB_Order.orhID} = 42,
    ''' so only that order prints. The Try/Catch turns a failure in report loading or logon into a
    ''' message box instead of letting it reach the Load handler.
    ''' </summary>
    Private Sub wp_GenDBOrder()
        Try
            ViewReportDBOrder("{" & "DB_Order.orhID" & "} = " & wl_ID)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub
    ''' <summary>
    ''' Uses the same field as wp_GenDBOrder. The two order printouts differ only in the SM-Order
    ''' layout the viewer method loads.
    ''' </summary>
    Private Sub wp_GenSMOrder()
        Try
            ViewReportSMOrder("{" & "DB_Order.orhID" & "} = " & wl_ID)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub
    ''' <summary>
    ''' Filters local purchase orders by header ID. For example, wl_ID = 7 gives {LBPO_Header.pohID}
    ''' = 7.
    ''' </summary>
    Private Sub wp_GenLBPO()
        Try
            ViewReportLBPO("{" & "LBPO_Header.pohID" & "} = " & wl_ID)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub
    ''' <summary>
    ''' Retail purchase orders are stored in LBPO_Header with local ones, so the same field filters
    ''' them.
    ''' </summary>
    Private Sub wp_GenRBPO()
        Try
            ViewReportRBPO("{" & "LBPO_Header.pohID" & "} = " & wl_ID)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub
    ''' <summary>
    ''' Non-stock purchase orders are selected through NSPO_Header.npohID, giving a formula such as
    ''' {NSPO_Header.npohID} = 3.
    ''' </summary>
    Private Sub wp_GenNSPO()
        Try
            ViewReportNSPO("{" & "NSPO_Header.npohID" & "} = " & wl_ID)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub
    ''' <summary>
    ''' Local delivery challans are selected on LB_DC.dchID.
    ''' </summary>
    Private Sub wp_GenLBDC()
        Try
            ViewReportLBDC("{" & "LB_DC.dchID" & "} = " & wl_ID)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub
    ''' <summary>
    ''' Retail challans share LB_DC.dchID with local ones; only the RB-DC layout differs.
    ''' </summary>
    Private Sub wp_GenRBDC()
        Try
            ViewReportRBDC("{" & "LB_DC.dchID" & "} = " & wl_ID)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub
    ''' <summary>
    ''' Non-stock challans are selected on NS_DC.ndchID.
    ''' </summary>
    Private Sub wp_GenNSDC()
        Try
            ViewReportNSDC("{" & "NS_DC.ndchID" & "} = " & wl_ID)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub
    ''' <summary>
    ''' Written as a single literal instead of concatenated pieces, but it gives the same shape, for
    ''' example {BillHeaderNonStock.nbihId} = 15. The braced table and field names must exist in the
    ''' loaded .rpt.
    ''' </summary>
    Private Sub wp_GenNSBill()
        Try
            ViewReportNSBill("{BillHeaderNonStock.nbihId} = " & wl_ID)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub
    ''' <summary>
    ''' Service bills are selected on BillHeaderService.bhsID. wf_RupeesToWord queries the amount
    ''' for the same key.
    ''' </summary>
    Private Sub wp_GenSerBill()
        Try
            ViewReportSerBill("{" & "BillHeaderService.bhsID" & "} = " & wl_ID)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub
    ''' <summary>
    ''' Local bills are selected on BillHeader.bihId. wf_RupeesToWord reads bihAmountBilled for the
    ''' same ID, so the printed words belong to the printed bill.
    ''' </summary>
    Private Sub wp_GenLBBill()
        Try
            ViewReportLBBill("{" & "BillHeader.bihId" & "} = " & wl_ID)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub
    ''' <summary>
    ''' Passes the same BillHeader.bihId selection as the local bill to the retail-bill viewer.
    ''' </summary>
    Private Sub wp_GenRBBill()
        Try
            wp_ViewReportRBBill("{" & "BillHeader.bihId" & "} = " & wl_ID)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub
    ''' <summary>
    ''' Loads the direct-order report, logs its tables on, sets the amount-in-words formula, filters
    ''' to one order and shows it. Load has to come first: it replaces the report definition, so
    ''' logon, formula and selection settings made before it would not apply to the loaded file.
    ''' </summary>
    Private Sub ViewReportDBOrder(Optional ByVal sSelectionFormula As String = "", Optional ByVal param As String = "")
        Dim myLogons As New TableLogOnInfo
        Dim i As Integer
        ' Chooses the data source. If lg_LicenseType is 3 or lg_Edition is 5, the variant with the
        ' _s suffix is loaded and logs on to SQL Server with server, database, user and password
        ' from the INI file. Otherwise the plain variant is loaded from the INI database path and
        ' pointed at the Access .mdb file there. Both variants must expose the fields used by the
        ' code below, because it treats them alike.
        If lg_LicenseType = 3 Or lg_Edition = 5 Then
            Dim myReportPath As String
            myLogons.ConnectionInfo.ServerName = wf_ReadINI_SQLServer()
            myLogons.ConnectionInfo.DatabaseName = wf_ReadINI_SQLDBName()
            myLogons.ConnectionInfo.UserID = wf_ReadINI_SQLUserID()
            myLogons.ConnectionInfo.Password = wf_ReadINI_SQLPassword()
            ' The SQL Server variant comes from the application folder, while the Access variant
            ' below comes from the INI database path, so the two report sets can sit in different
            ' folders.
            myReportPath = sl_ApplicationPath & "\RPT\DB-Order_s.rpt"
            objReport.Load(myReportPath)
        Else
            Dim myReportPath As String
            myLogons.ConnectionInfo.Password = "<db-password>"
            ' For the Access file, ServerName and DatabaseName are both set to the full .mdb path,
            ' and no UserID is set in this branch.
            myLogons.ConnectionInfo.ServerName = wf_ReadINI_DBPath() & "\DB\IxleTo.mdb"
            myLogons.ConnectionInfo.DatabaseName = wf_ReadINI_DBPath() & "\DB\IxleTo.mdb"
            myReportPath = wf_ReadINI_DBPath() & "\RPT\DB-Order.rpt"
            objReport.Load(myReportPath)
        End If
        ' Wrapping the words in single quotes makes Crystal treat them as a string constant rather
        ' than formula code. wf_RupeesToWord reads ws_POName, which is DirectOrder on this path,
        ' so the amount comes from OrderHeader.orhAmountBilled.
        objReport.DataDefinition.FormulaFields("@NumberToWords").Text = "'" & wf_RupeesToWord() & "'"
        ' Applies the same logon to each table of the main report; otherwise Crystal would use the
        ' connection saved in the .rpt file. This report's subreports, if any, are not walked
        ' here.
        For i = 0 To objReport.Database.Tables.Count - 1
            objReport.Database.Tables(i).ApplyLogOnInfo(myLogons)
        Next
        ' An empty formula keeps whatever selection is saved in the .rpt. Each caller in this form
        ' passes a non-empty one.
        If sSelectionFormula.Length > 0 Then
            objReport.RecordSelectionFormula = sSelectionFormula
        End If
        ' Clearing ReportSource first makes the viewer drop any earlier binding before it takes
        ' the newly loaded document.
        rptViewer.ReportSource = Nothing
        rptViewer.ReportSource = objReport
        rptViewer.Show()
    End Sub
    ''' <summary>
    ''' Same sequence as ViewReportDBOrder, but it loads SM-Order.rpt or SM-Order_s.rpt.
    ''' </summary>
    Private Sub ViewReportSMOrder(Optional ByVal sSelectionFormula As String = "", Optional ByVal param As String = "")
        Dim myLogons As New TableLogOnInfo
        Dim i As Integer
        ' Same source choice as the other viewers: the SQL Server settings from the INI file, or
        ' the local Access file.
        If lg_LicenseType = 3 Or lg_Edition = 5 Then
            Dim myReportPath As String
            myLogons.ConnectionInfo.ServerName = wf_ReadINI_SQLServer()
            myLogons.ConnectionInfo.DatabaseName = wf_ReadINI_SQLDBName()
            myLogons.ConnectionInfo.UserID = wf_ReadINI_SQLUserID()
            myLogons.ConnectionInfo.Password = wf_ReadINI_SQLPassword()
            myReportPath = sl_ApplicationPath & "\RPT\SM-Order_s.rpt"
            objReport.Load(myReportPath)
        Else
            Dim myReportPath As String
            myLogons.ConnectionInfo.Password = "<db-password>"
            myLogons.ConnectionInfo.ServerName = wf_ReadINI_DBPath() & "\DB\IxleTo.mdb"
            myLogons.ConnectionInfo.DatabaseName = wf_ReadINI_DBPath() & "\DB\IxleTo.mdb"
            myReportPath = wf_ReadINI_DBPath() & "\RPT\SM-Order.rpt"
            objReport.Load(myReportPath)
        End If
        ' On this path ws_POName is LocalOrder, so wf_RupeesToWord looks up
        ' OrderHeader.orhAmountBilled for wl_ID.
        objReport.DataDefinition.FormulaFields("@NumberToWords").Text = "'" & wf_RupeesToWord() & "'"
        For i = 0 To objReport.Database.Tables.Count - 1
            objReport.Database.Tables(i).ApplyLogOnInfo(myLogons)
        Next
        If sSelectionFormula.Length > 0 Then
            objReport.RecordSelectionFormula = sSelectionFormula
        End If
        rptViewer.ReportSource = Nothing
        rptViewer.ReportSource = objReport
        rptViewer.Show()
    End Sub
    ''' <summary>
    ''' Loads the local purchase-order report. Unlike the order and bill reports it sets no formula
    ''' field, so no amount is looked up.
    ''' </summary>
    Private Sub ViewReportLBPO(Optional ByVal sSelectionFormula As String = "", Optional ByVal param As String = "")
        Dim myLogons As New TableLogOnInfo
        Dim i As Integer
        If lg_LicenseType = 3 Or lg_Edition = 5 Then
            Dim myReportPath As String
            myLogons.ConnectionInfo.ServerName = wf_ReadINI_SQLServer()
            myLogons.ConnectionInfo.DatabaseName = wf_ReadINI_SQLDBName()
            myLogons.ConnectionInfo.UserID = wf_ReadINI_SQLUserID()
            myLogons.ConnectionInfo.Password = wf_ReadINI_SQLPassword()
            myReportPath = sl_ApplicationPath & "\RPT\LB-PO_s.rpt"
            objReport.Load(myReportPath)
        Else
            Dim myReportPath As String
            myLogons.ConnectionInfo.Password = "<db-password>"
            myLogons.ConnectionInfo.ServerName = wf_ReadINI_DBPath() & "\DB\IxleTo.mdb"
            myLogons.ConnectionInfo.DatabaseName = wf_ReadINI_DBPath() & "\DB\IxleTo.mdb"
            myReportPath = wf_ReadINI_DBPath() & "\RPT\LB-PO.rpt"
            objReport.Load(myReportPath)
        End If
        ' Logs on each main-report table; this must follow Load because the table collection
        ' belongs to the loaded file.
        For i = 0 To objReport.Database.Tables.Count - 1
            objReport.Database.Tables(i).ApplyLogOnInfo(myLogons)
        Next
        If sSelectionFormula.Length > 0 Then
            objReport.RecordSelectionFormula = sSelectionFormula
        End If
        rptViewer.ReportSource = Nothing
        rptViewer.ReportSource = objReport
        rptViewer.Show()
    End Sub
    ''' <summary>
    ''' Retail purchase order: same steps as ViewReportLBPO with the RB-PO layout.
    ''' </summary>
    Private Sub ViewReportRBPO(Optional ByVal sSelectionFormula As String = "", Optional ByVal param As String = "")
        Dim myLogons As New TableLogOnInfo
        Dim i As Integer
        If lg_LicenseType = 3 Or lg_Edition = 5 Then
            Dim myReportPath As String
            myLogons.ConnectionInfo.ServerName = wf_ReadINI_SQLServer()
            myLogons.ConnectionInfo.DatabaseName = wf_ReadINI_SQLDBName()
            myLogons.ConnectionInfo.UserID = wf_ReadINI_SQLUserID()
            myLogons.ConnectionInfo.Password = wf_ReadINI_SQLPassword()
            myReportPath = sl_ApplicationPath & "\RPT\RB-PO_s.rpt"
            objReport.Load(myReportPath)
        Else
            Dim myReportPath As String
            myLogons.ConnectionInfo.Password = "<db-password>"
            myLogons.ConnectionInfo.ServerName = wf_ReadINI_DBPath() & "\DB\IxleTo.mdb"
            myLogons.ConnectionInfo.DatabaseName = wf_ReadINI_DBPath() & "\DB\IxleTo.mdb"
            myReportPath = wf_ReadINI_DBPath() & "\RPT\RB-PO.rpt"
            objReport.Load(myReportPath)
        End If
        For i = 0 To objReport.Database.Tables.Count - 1
            objReport.Database.Tables(i).ApplyLogOnInfo(myLogons)
        Next
        If sSelectionFormula.Length > 0 Then
            objReport.RecordSelectionFormula = sSelectionFormula
        End If
        rptViewer.ReportSource = Nothing
        rptViewer.ReportSource = objReport
        rptViewer.Show()
    End Sub
    ''' <summary>
    ''' Non-stock purchase order: same steps with the NS-PO layout and no formula fields.
    ''' </summary>
    Private Sub ViewReportNSPO(Optional ByVal sSelectionFormula As String = "", Optional ByVal param As String = "")
        Dim myLogons As New TableLogOnInfo
        Dim i As Integer
        If lg_LicenseType = 3 Or lg_Edition = 5 Then
            Dim myReportPath As String
            myLogons.ConnectionInfo.ServerName = wf_ReadINI_SQLServer()
            myLogons.ConnectionInfo.DatabaseName = wf_ReadINI_SQLDBName()
            myLogons.ConnectionInfo.UserID = wf_ReadINI_SQLUserID()
            myLogons.ConnectionInfo.Password = wf_ReadINI_SQLPassword()
            myReportPath = sl_ApplicationPath & "\RPT\NS-PO_s.rpt"
            objReport.Load(myReportPath)
        Else
            Dim myReportPath As String
            myLogons.ConnectionInfo.Password = "<db-password>"
            myLogons.ConnectionInfo.ServerName = wf_ReadINI_DBPath() & "\DB\IxleTo.mdb"
            myLogons.ConnectionInfo.DatabaseName = wf_ReadINI_DBPath() & "\DB\IxleTo.mdb"
            myReportPath = wf_ReadINI_DBPath() & "\RPT\NS-PO.rpt"
            objReport.Load(myReportPath)
        End If
        For i = 0 To objReport.Database.Tables.Count - 1
            objReport.Database.Tables(i).ApplyLogOnInfo(myLogons)
        Next
        If sSelectionFormula.Length > 0 Then
            objReport.RecordSelectionFormula = sSelectionFormula
        End If
        rptViewer.ReportSource = Nothing
        rptViewer.ReportSource = objReport
        rptViewer.Show()
    End Sub
    ''' <summary>
    ''' Local delivery challan. Besides the usual steps, it passes the edition number into the
    ''' report.
    ''' </summary>
    Private Sub ViewReportLBDC(Optional ByVal sSelectionFormula As String = "", Optional ByVal param As String = "")
        Dim myLogons As New TableLogOnInfo
        Dim i As Integer
        If lg_LicenseType = 3 Or lg_Edition = 5 Then
            Dim myReportPath As String
            myLogons.ConnectionInfo.ServerName = wf_ReadINI_SQLServer()
            myLogons.ConnectionInfo.DatabaseName = wf_ReadINI_SQLDBName()
            myLogons.ConnectionInfo.UserID = wf_ReadINI_SQLUserID()
            myLogons.ConnectionInfo.Password = wf_ReadINI_SQLPassword()
            myReportPath = sl_ApplicationPath & "\RPT\LB-DC_s.rpt"
            objReport.Load(myReportPath)
        Else
            Dim myReportPath As String
            myLogons.ConnectionInfo.Password = "<db-password>"
            myLogons.ConnectionInfo.ServerName = wf_ReadINI_DBPath() & "\DB\IxleTo.mdb"
            myLogons.ConnectionInfo.DatabaseName = wf_ReadINI_DBPath() & "\DB\IxleTo.mdb"
            myReportPath = wf_ReadINI_DBPath() & "\RPT\LB-DC.rpt"
            objReport.Load(myReportPath)
        End If
        ' lg_Edition is converted to text implicitly. An edition of 5 gives the formula text 5,
        ' which Crystal evaluates as the number 5. This must run after Load, and the layout must
        ' define @Edition.
        objReport.DataDefinition.FormulaFields("@Edition").Text = lg_Edition
        For i = 0 To objReport.Database.Tables.Count - 1
            objReport.Database.Tables(i).ApplyLogOnInfo(myLogons)
        Next
        If sSelectionFormula.Length > 0 Then
            objReport.RecordSelectionFormula = sSelectionFormula
        End If
        rptViewer.ReportSource = Nothing
        rptViewer.ReportSource = objReport
        rptViewer.Show()
    End Sub
    ''' <summary>
    ''' Retail delivery challan: same steps as the other viewers with the RB-DC layout.
    ''' </summary>
    Private Sub ViewReportRBDC(Optional ByVal sSelectionFormula As String = "", Optional ByVal param As String = "")
        Dim myLogons As New TableLogOnInfo
        Dim i As Integer
        If lg_LicenseType = 3 Or lg_Edition = 5 Then
            Dim myReportPath As String
            myLogons.ConnectionInfo.ServerName = wf_ReadINI_SQLServer()
            myLogons.ConnectionInfo.DatabaseName = wf_ReadINI_SQLDBName()
            myLogons.ConnectionInfo.UserID = wf_ReadINI_SQLUserID()
            myLogons.ConnectionInfo.Password = wf_ReadINI_SQLPassword()
            myReportPath = sl_ApplicationPath & "\RPT\RB-DC_s.rpt"
            objReport.Load(myReportPath)
        Else
            Dim myReportPath As String
            myLogons.ConnectionInfo.Password = "<db-password>"
            myLogons.ConnectionInfo.ServerName = wf_ReadINI_DBPath() & "\DB\IxleTo.mdb"
            myLogons.ConnectionInfo.DatabaseName = wf_ReadINI_DBPath() & "\DB\IxleTo.mdb"
            myReportPath = wf_ReadINI_DBPath() & "\RPT\RB-DC.rpt"
            objReport.Load(myReportPath)
        End If
        For i = 0 To objReport.Database.Tables.Count - 1
            objReport.Database.Tables(i).ApplyLogOnInfo(myLogons)
        Next
        If sSelectionFormula.Length > 0 Then
            objReport.RecordSelectionFormula = sSelectionFormula
        End If
        rptViewer.ReportSource = Nothing
        rptViewer.ReportSource = objReport
        rptViewer.Show()
    End Sub
    ''' <summary>
    ''' Non-stock delivery challan: same steps with the NS-DC layout.
    ''' </summary>
    Private Sub ViewReportNSDC(Optional ByVal sSelectionFormula As String = "", Optional ByVal param As String = "")
        Dim myLogons As New TableLogOnInfo
        Dim i As Integer
        If lg_LicenseType = 3 Or lg_Edition = 5 Then
            Dim myReportPath As String
            myLogons.ConnectionInfo.ServerName = wf_ReadINI_SQLServer()
            myLogons.ConnectionInfo.DatabaseName = wf_ReadINI_SQLDBName()
            myLogons.ConnectionInfo.UserID = wf_ReadINI_SQLUserID()
            myLogons.ConnectionInfo.Password = wf_ReadINI_SQLPassword()
            myReportPath = sl_ApplicationPath & "\RPT\NS-DC_s.rpt"
            objReport.Load(myReportPath)
        Else
            Dim myReportPath As String
            myLogons.ConnectionInfo.Password = "<db-password>"
            myLogons.ConnectionInfo.ServerName = wf_ReadINI_DBPath() & "\DB\IxleTo.mdb"
            myLogons.ConnectionInfo.DatabaseName = wf_ReadINI_DBPath() & "\DB\IxleTo.mdb"
            myReportPath = wf_ReadINI_DBPath() & "\RPT\NS-DC.rpt"
            objReport.Load(myReportPath)
        End If
        For i = 0 To objReport.Database.Tables.Count - 1
            objReport.Database.Tables(i).ApplyLogOnInfo(myLogons)
        Next
        If sSelectionFormula.Length > 0 Then
            objReport.RecordSelectionFormula = sSelectionFormula
        End If
        rptViewer.ReportSource = Nothing
        rptViewer.ReportSource = objReport
        rptViewer.Show()
    End Sub
    Private Sub ViewReportNSBill(Optional ByVal sSelectionFormula As String = "", Optional ByVal param As String = "")
        Dim iParamCount As Integer
        Dim myLogons As New TableLogOnInfo
        Dim ParamFieldDefinitions As ParameterValues
        Dim i As Integer
        Dim Table As Integer
        Dim crSubObj As CrystalDecisions.CrystalReports.Engine.SubreportObject
        Dim ParameterValue As New ParameterDiscreteValue
        Dim crRep As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim a() As String
        Dim strParam() As String
        Dim Section As Integer
        Dim ReportObject As Integer
        Dim crSection As CrystalDecisions.CrystalReports.Engine.Section
        If iParamCount = 1 Then
            If InStr(objReport.DataDefinition.ParameterFields(0).ParameterFieldName, ".", CompareMethod.Text) > 0 Then
                iParamCount = 0
            End If
        End If
        'if param is passed then we should pass the parameter value
        If iParamCount > 0 And Trim(param) <> "" Then
            a = param.Split("&"c)
            For i = 0 To UBound(a)
                If InStr(a(i), "=") > 0 Then
                    strParam = a(i).Split("="c)
                    ParameterValue.Value = strParam(1)
                    '@CompanyName = value 
                    ParamFieldDefinitions = objReport.DataDefinition.ParameterFields(strParam(0)).CurrentValues
                    ParamFieldDefinitions.Add(ParameterValue)
                    objReport.DataDefinition.ParameterFields(strParam(0)).ApplyCurrentValues(ParamFieldDefinitions)
                End If
            Next
        End If
        
        ' The source branch matches the other viewers. It has to run before the subreport walk,
        ' because the sections and subreports walked belong to the file that Load brings in.
        If lg_LicenseType = 3 Or lg_Edition = 5 Then
            Dim myReportPath As String
            myLogons.ConnectionInfo.ServerName = wf_ReadINI_SQLServer()
            myLogons.ConnectionInfo.DatabaseName = wf_ReadINI_SQLDBName()
            myLogons.ConnectionInfo.UserID = wf_ReadINI_SQLUserID()
            myLogons.ConnectionInfo.Password = wf_ReadINI_SQLPassword()
            myReportPath = sl_ApplicationPath & "\RPT\NS-Bill_s.rpt"
            objReport.Load(myReportPath)
        Else
            Dim myReportPath As String
            myLogons.ConnectionInfo.Password = "<db-password>"
            myLogons.ConnectionInfo.ServerName = wf_ReadINI_DBPath() & "\DB\IxleTo.mdb"
            myLogons.ConnectionInfo.DatabaseName = wf_ReadINI_DBPath() & "\DB\IxleTo.mdb"
            myReportPath = wf_ReadINI_DBPath() & "\RPT\NS-Bill.rpt"
            objReport.Load(myReportPath)
        End If
        ' Covers only the main report's tables; subreport tables are handled by the walk that
        ' follows.
        For i = 0 To objReport.Database.Tables.Count - 1
            objReport.Database.Tables(i).ApplyLogOnInfo(myLogons)
        Next

        ' Nested walk: each object of each section is tested for the kind SubreportObject. A
        ' report with three sections holding 4, 0 and 2 objects makes six tests. Subreport tables
        ' are not part of objReport.Database.Tables, so without this walk they would keep the
        ' connection saved in the .rpt.
        For Section = 0 To objReport.ReportDefinition.Sections.Count - 1
            For ReportObject = 0 To objReport.ReportDefinition.Sections(Section).ReportObjects.Count - 1

                crSection = objReport.ReportDefinition.Sections(Section)
                If crSection.ReportObjects.Item(ReportObject).Kind = CrystalDecisions.Shared.ReportObjectKind.SubreportObject Then

                    crSubObj = CType(crSection.ReportObjects.Item(ReportObject), CrystalDecisions.CrystalReports.Engine.SubreportObject)
                    ' OpenSubreport returns the subreport as its own ReportDocument, whose
                    ' Database.Tables are the tables that subreport reads.
                    crRep = crSubObj.OpenSubreport(crSubObj.SubreportName)
                    For Table = 0 To crRep.Database.Tables.Count - 1
                        crRep.Database.Tables(Table).ApplyLogOnInfo(myLogons)
                        crRep.Database.Tables(Table).ApplyLogOnInfo(myLogons)
                    Next
                End If
                crSection = Nothing
            Next
        Next
        ' Set after the walk. For Non-StockBill, wf_RupeesToWord reads
        ' BillHeaderNonStock.nbihAmountBilled for wl_ID.
        objReport.DataDefinition.FormulaFields("@NumberToWords").Text = "'" & wf_RupeesToWord() & "'"
        'pass selection formula 
        If sSelectionFormula.Length > 0 Then
            objReport.RecordSelectionFormula = sSelectionFormula
        End If
        'assign report to cryatal report viewer control 
        rptViewer.ReportSource = Nothing
        rptViewer.ReportSource = objReport
        rptViewer.Show()
        ' Only the local logon reference is cleared; the tables keep the logon already applied to
        ' them.
        myLogons = Nothing
    End Sub
    Private Sub ViewReportSerBill(Optional ByVal sSelectionFormula As String = "", Optional ByVal param As String = "")
        Dim iParamCount As Integer
        Dim myLogons As New TableLogOnInfo
        Dim ParamFieldDefinitions As ParameterValues
        Dim i As Integer
        Dim Table As Integer
        Dim crSubObj As CrystalDecisions.CrystalReports.Engine.SubreportObject
        Dim ParameterValue As New ParameterDiscreteValue
        Dim crRep As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim a() As String
        Dim strParam() As String
        Dim Section As Integer
        Dim ReportObject As Integer
        Dim crSection As CrystalDecisions.CrystalReports.Engine.Section
        If iParamCount = 1 Then
            If InStr(objReport.DataDefinition.ParameterFields(0).ParameterFieldName, ".", CompareMethod.Text) > 0 Then
                iParamCount = 0
            End If
        End If
        'if param is passed then we should pass the parameter value
        If iParamCount > 0 And Trim(param) <> "" Then
            a = param.Split("&"c)
            For i = 0 To UBound(a)
                If InStr(a(i), "=") > 0 Then
                    strParam = a(i).Split("="c)
                    ParameterValue.Value = strParam(1)
                    '@CompanyName = value 
                    ParamFieldDefinitions = objReport.DataDefinition.ParameterFields(strParam(0)).CurrentValues
                    ParamFieldDefinitions.Add(ParameterValue)
                    objReport.DataDefinition.ParameterFields(strParam(0)).ApplyCurrentValues(ParamFieldDefinitions)
                End If
            Next
        End If
        
        ' SQL Server or Access source, chosen by the same license and edition test as in each
        ' viewer.
        If lg_LicenseType = 3 Or lg_Edition = 5 Then
            Dim myReportPath As String
            myLogons.ConnectionInfo.ServerName = wf_ReadINI_SQLServer()
            myLogons.ConnectionInfo.DatabaseName = wf_ReadINI_SQLDBName()
            myLogons.ConnectionInfo.UserID = wf_ReadINI_SQLUserID()
            myLogons.ConnectionInfo.Password = wf_ReadINI_SQLPassword()
            myReportPath = sl_ApplicationPath & "\RPT\Ser-Bill_s.rpt"
            objReport.Load(myReportPath)
        Else
            Dim myReportPath As String
            myLogons.ConnectionInfo.Password = "<db-password>"
            myLogons.ConnectionInfo.ServerName = wf_ReadINI_DBPath() & "\DB\IxleTo.mdb"
            myLogons.ConnectionInfo.DatabaseName = wf_ReadINI_DBPath() & "\DB\IxleTo.mdb"
            myReportPath = wf_ReadINI_DBPath() & "\RPT\Ser-Bill.rpt"
            objReport.Load(myReportPath)
        End If
        ' The Ser-Bill layout has to define both @Edition and @NumberToWords, because both are set
        ' on it.
        objReport.DataDefinition.FormulaFields("@Edition").Text = lg_Edition
        For i = 0 To objReport.Database.Tables.Count - 1
            objReport.Database.Tables(i).ApplyLogOnInfo(myLogons)
        Next

        ' Logs each table of every subreport on with the main report's connection, so subreports
        ' read the same database.
        For Section = 0 To objReport.ReportDefinition.Sections.Count - 1
            For ReportObject = 0 To objReport.ReportDefinition.Sections(Section).ReportObjects.Count - 1

                crSection = objReport.ReportDefinition.Sections(Section)
                If crSection.ReportObjects.Item(ReportObject).Kind = CrystalDecisions.Shared.ReportObjectKind.SubreportObject Then

                    crSubObj = CType(crSection.ReportObjects.Item(ReportObject), CrystalDecisions.CrystalReports.Engine.SubreportObject)
                    crRep = crSubObj.OpenSubreport(crSubObj.SubreportName)
                    For Table = 0 To crRep.Database.Tables.Count - 1
                        crRep.Database.Tables(Table).ApplyLogOnInfo(myLogons)
                    Next
                End If
                crSection = Nothing
            Next
        Next
        ' For "Service - BILL", wf_RupeesToWord queries BillHeaderService.bhsAmountBilled for
        ' wl_ID.
        objReport.DataDefinition.FormulaFields("@NumberToWords").Text = "'" & wf_RupeesToWord() & "'"
        'pass selection formula 
        If sSelectionFormula.Length > 0 Then
            objReport.RecordSelectionFormula = sSelectionFormula
        End If
        'assign report to cryatal report viewer control 
        rptViewer.ReportSource = Nothing
        rptViewer.ReportSource = objReport
        rptViewer.Show()
        myLogons = Nothing
    End Sub
    ''' <summary>
    ''' Local bill report: main-table logon, subreport walk, amount in words and selection, in the
    ''' same order as the other bill viewers.
    ''' </summary>
    Private Sub ViewReportLBBill(Optional ByVal sSelectionFormula As String = "", Optional ByVal param As String = "")
        Dim iParamCount As Integer
        Dim myLogons As New TableLogOnInfo
        Dim ParamFieldDefinitions As ParameterValues
        Dim i As Integer
        Dim Table As Integer
        Dim crSubObj As CrystalDecisions.CrystalReports.Engine.SubreportObject
        Dim ParameterValue As New ParameterDiscreteValue
        Dim crRep As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim a() As String
        Dim strParam() As String
        Dim Section As Integer
        Dim ReportObject As Integer
        Dim crSection As CrystalDecisions.CrystalReports.Engine.Section
        If iParamCount = 1 Then
            If InStr(objReport.DataDefinition.ParameterFields(0).ParameterFieldName, ".", CompareMethod.Text) > 0 Then
                iParamCount = 0
            End If
        End If
        'if param is passed then we should pass the parameter value
        If iParamCount > 0 And Trim(param) <> "" Then
            a = param.Split("&"c)
            For i = 0 To UBound(a)
                If InStr(a(i), "=") > 0 Then
                    strParam = a(i).Split("="c)
                    ParameterValue.Value = strParam(1)
                    '@CompanyName = value 
                    ParamFieldDefinitions = objReport.DataDefinition.ParameterFields(strParam(0)).CurrentValues
                    ParamFieldDefinitions.Add(ParameterValue)
                    objReport.DataDefinition.ParameterFields(strParam(0)).ApplyCurrentValues(ParamFieldDefinitions)
                End If
            Next
        End If
        
        ' Same source choice; the LB-Bill and LB-Bill_s layouts must both contain the
        ' @NumberToWords formula.
        If lg_LicenseType = 3 Or lg_Edition = 5 Then
            Dim myReportPath As String
            myLogons.ConnectionInfo.ServerName = wf_ReadINI_SQLServer()
            myLogons.ConnectionInfo.DatabaseName = wf_ReadINI_SQLDBName()
            myLogons.ConnectionInfo.UserID = wf_ReadINI_SQLUserID()
            myLogons.ConnectionInfo.Password = wf_ReadINI_SQLPassword()
            myReportPath = sl_ApplicationPath & "\RPT\LB-Bill_s.rpt"
            objReport.Load(myReportPath)
        Else
            Dim myReportPath As String
            myLogons.ConnectionInfo.Password = "<db-password>"
            myLogons.ConnectionInfo.ServerName = wf_ReadINI_DBPath() & "\DB\IxleTo.mdb"
            myLogons.ConnectionInfo.DatabaseName = wf_ReadINI_DBPath() & "\DB\IxleTo.mdb"
            myReportPath = wf_ReadINI_DBPath() & "\RPT\LB-Bill.rpt"
            objReport.Load(myReportPath)
        End If
        For i = 0 To objReport.Database.Tables.Count - 1
            objReport.Database.Tables(i).ApplyLogOnInfo(myLogons)
        Next

        ' Subreport walk, needed because subreport tables are outside the main table collection.
        For Section = 0 To objReport.ReportDefinition.Sections.Count - 1
            For ReportObject = 0 To objReport.ReportDefinition.Sections(Section).ReportObjects.Count - 1

                crSection = objReport.ReportDefinition.Sections(Section)
                If crSection.ReportObjects.Item(ReportObject).Kind = CrystalDecisions.Shared.ReportObjectKind.SubreportObject Then

                    crSubObj = CType(crSection.ReportObjects.Item(ReportObject), CrystalDecisions.CrystalReports.Engine.SubreportObject)
                    crRep = crSubObj.OpenSubreport(crSubObj.SubreportName)
                    For Table = 0 To crRep.Database.Tables.Count - 1
                        crRep.Database.Tables(Table).ApplyLogOnInfo(myLogons)
                        crRep.Database.Tables(Table).ApplyLogOnInfo(myLogons)
                    Next
                End If
                crSection = Nothing
            Next
        Next
        ' For LocalBillingBill, the words come from BillHeader.bihAmountBilled.
        objReport.DataDefinition.FormulaFields("@NumberToWords").Text = "'" & wf_RupeesToWord() & "'"
        'pass selection formula 
        If sSelectionFormula.Length > 0 Then
            objReport.RecordSelectionFormula = sSelectionFormula
        End If
        'assign report to cryatal report viewer control 
        rptViewer.ReportSource = Nothing
        rptViewer.ReportSource = objReport
        rptViewer.Show()
        myLogons = Nothing
    End Sub
    
    ''' <summary>
    ''' Retail bill report. It runs the same steps as ViewReportLBBill but loads the RB-Bill
    ''' layouts.
    ''' </summary>
    Private Sub wp_ViewReportRBBill(Optional ByVal sSelectionFormula As String = "", Optional ByVal param As String = "")
        Dim iParamCount As Integer
        Dim myLogons As New TableLogOnInfo
        Dim ParamFieldDefinitions As ParameterValues
        Dim i As Integer
        Dim Table As Integer
        Dim crSubObj As CrystalDecisions.CrystalReports.Engine.SubreportObject
        Dim ParameterValue As New ParameterDiscreteValue
        Dim crRep As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim a() As String
        Dim strParam() As String
        Dim Section As Integer
        Dim ReportObject As Integer
        Dim crSection As CrystalDecisions.CrystalReports.Engine.Section
        If iParamCount = 1 Then
            If InStr(objReport.DataDefinition.ParameterFields(0).ParameterFieldName, ".", CompareMethod.Text) > 0 Then
                iParamCount = 0
            End If
        End If
        'if param is passed then we should pass the parameter value
        If iParamCount > 0 And Trim(param) <> "" Then
            a = param.Split("&"c)
            For i = 0 To UBound(a)
                If InStr(a(i), "=") > 0 Then
                    strParam = a(i).Split("="c)
                    ParameterValue.Value = strParam(1)
                    '@CompanyName = value 
                    ParamFieldDefinitions = objReport.DataDefinition.ParameterFields(strParam(0)).CurrentValues
                    ParamFieldDefinitions.Add(ParameterValue)
                    objReport.DataDefinition.ParameterFields(strParam(0)).ApplyCurrentValues(ParamFieldDefinitions)
                End If
            Next
        End If
       
        ' Same data-source test as in the other viewers; the _s layout is taken from the
        ' application folder.
        If lg_LicenseType = 3 Or lg_Edition = 5 Then
            Dim myReportPath As String
            myLogons.ConnectionInfo.ServerName = wf_ReadINI_SQLServer()
            myLogons.ConnectionInfo.DatabaseName = wf_ReadINI_SQLDBName()
            myLogons.ConnectionInfo.UserID = wf_ReadINI_SQLUserID()
            myLogons.ConnectionInfo.Password = wf_ReadINI_SQLPassword()
            myReportPath = sl_ApplicationPath & "\RPT\RB-Bill_s.rpt"
            objReport.Load(myReportPath)
        Else
            Dim myReportPath As String
            myLogons.ConnectionInfo.Password = "<db-password>"
            myLogons.ConnectionInfo.ServerName = wf_ReadINI_DBPath() & "\DB\IxleTo.mdb"
            myLogons.ConnectionInfo.DatabaseName = wf_ReadINI_DBPath() & "\DB\IxleTo.mdb"
            myReportPath = wf_ReadINI_DBPath() & "\RPT\RB-Bill.rpt"
            objReport.Load(myReportPath)
        End If
        For i = 0 To objReport.Database.Tables.Count - 1
            objReport.Database.Tables(i).ApplyLogOnInfo(myLogons)
        Next

        ' Subreport walk, giving each subreport table the logon built above.
        For Section = 0 To objReport.ReportDefinition.Sections.Count - 1
            For ReportObject = 0 To objReport.ReportDefinition.Sections(Section).ReportObjects.Count - 1

                crSection = objReport.ReportDefinition.Sections(Section)
                If crSection.ReportObjects.Item(ReportObject).Kind = CrystalDecisions.Shared.ReportObjectKind.SubreportObject Then

                    crSubObj = CType(crSection.ReportObjects.Item(ReportObject), CrystalDecisions.CrystalReports.Engine.SubreportObject)
                    crRep = crSubObj.OpenSubreport(crSubObj.SubreportName)
                    For Table = 0 To crRep.Database.Tables.Count - 1
                        crRep.Database.Tables(Table).ApplyLogOnInfo(myLogons)
                        crRep.Database.Tables(Table).ApplyLogOnInfo(myLogons)
                    Next
                End If
                crSection = Nothing
            Next
        Next
        ' For RetailBillingBill, the amount is read from BillHeader.bihAmountBilled, the same
        ' table as for local bills.
        objReport.DataDefinition.FormulaFields("@NumberToWords").Text = "'" & wf_RupeesToWord() & "'"
        'pass selection formula 
        If sSelectionFormula.Length > 0 Then
            objReport.RecordSelectionFormula = sSelectionFormula
        End If
        'assign report to cryatal report viewer control 
        rptViewer.ReportSource = Nothing
        rptViewer.ReportSource = objReport
        rptViewer.Show()
        myLogons = Nothing
    End Sub
    Private Function wf_RupeesToWord() As String
        Dim ls_RupeesToword As String = ""
        Try
            Dim ll_Amt As Double
            Dim ls_sql As String
            ls_sql = ""
            ' Orders share OrderHeader, and local and retail bills share BillHeader. Only the six
            ' keys whose reports set @NumberToWords are listed. A new report that uses the formula
            ' needs its own case here, because any other key leaves ls_sql empty.
            Select Case ws_POName

                Case "DirectOrder"
                    ls_sql = "SELECT orhAmountBilled FROM OrderHeader WHERE orhID =  " & wl_ID
                Case "LocalOrder"
                    ls_sql = "SELECT orhAmountBilled FROM OrderHeader WHERE orhID =  " & wl_ID
                Case "LocalBillingBill"
                    ls_sql = "SELECT bihAmountBilled FROM BillHeader WHERE bihID = " & wl_ID
                Case "RetailBillingBill"
                    ls_sql = "SELECT bihAmountBilled FROM BillHeader WHERE bihID = " & wl_ID
                Case "Non-StockBill"
                    ls_sql = "SELECT nbihAmountBilled FROM BillHeaderNonStock WHERE nbihID = " & wl_ID
                Case "Service - BILL"
                    ls_sql = "SELECT bhsAmountBilled FROM BillHeaderService WHERE bhsID = " & wl_ID

            End Select
            ' The value is assigned to a Double; an amount billed of 1250.50 is passed on as
            ' 1250.5. If the returned value cannot be converted, the exception is caught below and
            ' the words stay empty.
            ll_Amt = clsDataStore.Access.GetSingleValue(ls_sql)
            ls_RupeesToword = RupeesToWords.RupeesToWord(ll_Amt)
            ll_Amt = 0
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        ' ls_RupeesToword starts as an empty string, so each failure path returns "" rather than
        ' Nothing, and the formula text set by the caller becomes ''.
        Return ls_RupeesToword
    End Function
    

#Region "ITransaction"

    'wf_Isvalid function is used to verify data integrity before being saved in a database.
    Private Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid

        'Any validation code goes here.

    End Function

    'wp_Add fucntion is used to add a NEW record to a extabase table .
    Private Sub wp_Add() Implements ITransaction.wp_Add

    End Sub

    'wp_Clear fucntion is used to Clear the present set of values on the screen (declare all the variables to be used (buffers else all naming conventions can be violated)).

    Private Sub wp_Clear() Implements ITransaction.wp_Clear
        'Called to clear the screen from the last set of values and make the screens ready for user input.

    End Sub

    'wp_Delete fucntion is used to Delete a record from a database table.
    Private Sub wp_Delete() Implements ITransaction.wp_Delete

        'A delete transaction

    End Sub

    'wp_Edit() fucntion is used to Edit/Update an existing record in database table.
    Private Sub wp_Edit() Implements ITransaction.wp_Edit

        'Perform an update transaction

    End Sub

    'wp_Fill() fucntion is used to input the static values (to populate controls or data window with static values).
    Private Sub wp_Fill() Implements ITransaction.wp_Fill

        'Gets called to put static values into components

    End Sub

    'wp_Retrieve is used to retrieve all the values (parent record).
    Private Sub wp_Retrieve() Implements ITransaction.wp_Retrieve



    End Sub


#End Region

End Class
End Namespace
