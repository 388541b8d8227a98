' Builds the report tree for the reports form and handles the grid's toolbar toggles and the
' quick-date menu. Four fill routines add one root node per call, named after the department and
' year, with group nodes and report leaves below it. Each node's Tag holds a numeric report id,
' and most leaves take their group's Tag times ten plus a position. The same id means the same
' report in every edition, even when the label differs. The menu items toggle grid features, and
' each quick-date item switches the date filter on and copies a From/To range from a wp_Get helper
' into the two date pickers.
Option Strict Off
Option Explicit On

Imports System.Data.SqlClient
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Microsoft.Office.Interop
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing
Imports Microsoft.Win32


Namespace Organizer
Partial Public Class frmReports
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    ''' <summary>
    ''' Declared WithEvents so the Handles clauses on the Click handlers below bind to them;
    ''' Cmsquickdates is the context menu that btnDates opens, holding the quick-date items.
    ''' </summary>
    Friend WithEvents tsmiFilter As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiGroup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiAggregate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Cmsquickdates As System.Windows.Forms.ContextMenuStrip

#Region "-------User Defined Functions-------"

#Region "Treeview Data Fill"

    ''' <summary>
    ''' Fills the Standard edition tree: masters without Parent Company or Stock, service bills,
    ''' tax, service calls and only the All Cards report. Each node is added under a short key text
    ''' and then renamed. If an exception occurs, filling stops there, the nodes already added stay
    ''' in the tree, and the message is shown.
    ''' </summary>
    Private Sub wp_FillTRStandard()
        Try
            Dim tn1 As System.Windows.Forms.TreeNode
            tn1 = Me.tvtreeReport.Nodes.Add("Main")
            ' Replaces the "Main" text given by Add with the root caption, for example department
            ' "Sales" and year "Y1" give "Sales - (Y1)".
            tn1.Text = ObjectForm.comm_sw_depName & " - (" & ObjectForm.comm_sw_YearName & ")"
            ' The root carries Tag 0 and each group a small number (1, 4, 5, 8, 9), so a node's
            ' Tag tells root, group and report apart.
            tn1.Tag = 0
            Dim mastertn As New System.Windows.Forms.TreeNode
            mastertn = tn1.Nodes.Add("Master")
            mastertn.Text = "Masters"
            mastertn.Tag = 1
            Dim CustomerRegister, EmployeeRegister As New System.Windows.Forms.TreeNode
            CustomerRegister = mastertn.Nodes.Add("Customer")
            CustomerRegister.Text = "Customer"  'your node text
            CustomerRegister.Tag = 11
            EmployeeRegister = mastertn.Nodes.Add("Employee")
            EmployeeRegister.Text = "Employee"  'your node text
            EmployeeRegister.Tag = 12
            Dim TRParameterMaster As New System.Windows.Forms.TreeNode
            TRParameterMaster = mastertn.Nodes.Add("Parameter")
            TRParameterMaster.Text = "Parameter"  'your node text
            TRParameterMaster.Tag = 14
            Dim TRProductMaster, TRNStockSB As New System.Windows.Forms.TreeNode
            TRProductMaster = mastertn.Nodes.Add("Product")
            TRProductMaster.Text = "Product"  'your node text
            TRProductMaster.Tag = 15
            ' Non-Stock hangs under Product rather than under Masters, so it is one level deeper
            ' than its sibling ids 11 to 19; this tree has no Stock (16) beside it.
            TRNStockSB = TRProductMaster.Nodes.Add("Non-Stock")
            TRNStockSB.Text = "Non-Stock"  'your node text
            TRNStockSB.Tag = 17
            Dim TRTaxMaster As New System.Windows.Forms.TreeNode
            TRTaxMaster = mastertn.Nodes.Add("Tax")
            TRTaxMaster.Text = "Tax"  'your node text
            TRTaxMaster.Tag = 19
            'Bill
            Dim Billtn As New System.Windows.Forms.TreeNode
            ' Labelled "Bill" here but tagged 4 like "Service Bill" in the larger trees, so
            ' reports 41 and 42 resolve to the same reports.
            Billtn = tn1.Nodes.Add("Bill")
            Billtn.Text = "Bill"
            Billtn.Tag = 4
            Dim BillRegisterSB, BillRegisterItemSB As New System.Windows.Forms.TreeNode
            BillRegisterSB = Billtn.Nodes.Add("BillRegisterSB")
            BillRegisterSB.Text = "Bill Register"  'your node text
            BillRegisterSB.Tag = 41
            BillRegisterItemSB = Billtn.Nodes.Add("BillRegisterItemSB")
            BillRegisterItemSB.Text = "Bill Register (Itemwise)"  'your node text
            BillRegisterItemSB.Tag = 42
            'Tax
            Dim Taxtn As New System.Windows.Forms.TreeNode
            Taxtn = tn1.Nodes.Add("Tax")
            Taxtn.Text = "Tax"
            Taxtn.Tag = 5
            Dim TaxDetails As New System.Windows.Forms.TreeNode
            TaxDetails = Taxtn.Nodes.Add("AllTax")
            TaxDetails.Text = "All Bill Tax"  'your node text
            TaxDetails.Tag = 51
            'Service
            Dim Servicetn As New System.Windows.Forms.TreeNode
            Servicetn = tn1.Nodes.Add("Service")
            Servicetn.Text = "Service"
            Servicetn.Tag = 8
            Dim ServicePreviousSB, ServiceAssignedSB As New System.Windows.Forms.TreeNode
            ' The variable named ServicePreviousSB holds the Service Pending report (81); 82 to 85
            ' follow in the order shown in the tree.
            ServicePreviousSB = Servicetn.Nodes.Add("ServicePending")
            ServicePreviousSB.Text = "Service Pending"  'your node text
            ServicePreviousSB.Tag = 81
            ServiceAssignedSB = Servicetn.Nodes.Add("ServiceAssigned")
            ServiceAssignedSB.Text = "Service Assigned"  'your node text
            ServiceAssignedSB.Tag = 82
            Dim ServiceSolvedSB As New System.Windows.Forms.TreeNode
            ServiceSolvedSB = Servicetn.Nodes.Add("ServiceSolved")
            ServiceSolvedSB.Text = "Service Solved"  'your node text
            ServiceSolvedSB.Tag = 83
            Dim ComplaintSB As New System.Windows.Forms.TreeNode
            ComplaintSB = Servicetn.Nodes.Add("Complaint")
            ComplaintSB.Text = "Complaint"  'your node text
            ComplaintSB.Tag = 84
            Dim ComplaintPending As New System.Windows.Forms.TreeNode
            ComplaintPending = Servicetn.Nodes.Add("ComplaintPending")
            ComplaintPending.Text = "Complaint Pending"  'your node text
            ComplaintPending.Tag = 85

            'Card No
            Dim CardNotn As New System.Windows.Forms.TreeNode
            ' The Standard card group offers only All Cards (93); Active (91) and Cancelled (92)
            ' appear only in the other trees.
            CardNotn = tn1.Nodes.Add("Card No")
            CardNotn.Text = "Card No"
            CardNotn.Tag = 9
            Dim allCards As New System.Windows.Forms.TreeNode
            allCards = CardNotn.Nodes.Add("All Cards")
            allCards.Text = "All Cards"
            allCards.Tag = 93


        Catch ex As Exception
            ' All four fill routines report errors the same way and never rethrow, so the form
            ' keeps running with whatever part of the tree was built.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' The tree of the Basic edition: masters, service bills, service calls and cards. Tags as in
    ''' wp_FillTRStandard.
    ''' </summary>
    Private Sub wp_FillTRBasic()
        Try
            Dim tn1, tnGroup As System.Windows.Forms.TreeNode
            ' Unlike the Standard routine, Add receives the display text directly, and the text is
            ' never changed afterwards.
            tn1 = Me.tvtreeReport.Nodes.Add(ObjectForm.comm_sw_depName & " - (" & ObjectForm.comm_sw_YearName & ")")
            tn1.Tag = 0
            tnGroup = tn1.Nodes.Add("Masters")
            tnGroup.Tag = 1
            ' Nodes.Add returns the new node, so its Tag can be set in the same statement without
            ' keeping a variable.
            tnGroup.Nodes.Add("Customer").Tag = 11
            tnGroup.Nodes.Add("Employee").Tag = 12
            ' tnGroup is reused for each group in turn; each leaf attaches to the most recently
            ' assigned group.
            tnGroup = tn1.Nodes.Add("Bill")
            tnGroup.Tag = 4
            tnGroup.Nodes.Add("Bill Register").Tag = 41
            tnGroup.Nodes.Add("Bill Register (Itemwise)").Tag = 42
            tnGroup = tn1.Nodes.Add("Service")
            tnGroup.Tag = 8
            ' The Basic Service group leaves out Service Pending (81) and Service Solved (83).
            tnGroup.Nodes.Add("Service Assigned").Tag = 82
            tnGroup.Nodes.Add("Complaint").Tag = 84
            tnGroup.Nodes.Add("Complaint Pending").Tag = 85
            tnGroup = tn1.Nodes.Add("Card No")
            tnGroup.Tag = 9
            ' Unlike Standard, Basic lists all three card reports 91, 92 and 93.
            tnGroup.Nodes.Add("Active Cards").Tag = 91
            tnGroup.Nodes.Add("Cancelled Cards").Tag = 92
            tnGroup.Nodes.Add("All Cards").Tag = 93
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' The tree of the Professional edition: the Standard reports plus stock, Local Billing,
    ''' payments, parent company orders and installations.
    ''' </summary>
    Private Sub wp_FillTRProfessional()
        Try
            Dim tn1, tnGroup, tnProduct As System.Windows.Forms.TreeNode
            tn1 = Me.tvtreeReport.Nodes.Add(ObjectForm.comm_sw_depName & " - (" & ObjectForm.comm_sw_YearName & ")")
            tn1.Tag = 0
            tnGroup = tn1.Nodes.Add("Masters")
            tnGroup.Tag = 1
            tnGroup.Nodes.Add("Customer").Tag = 11
            tnGroup.Nodes.Add("Employee").Tag = 12
            tnGroup.Nodes.Add("Parent Company").Tag = 13
            tnGroup.Nodes.Add("Parameter").Tag = 14
            ' Product is held in its own variable because it gets children (Stock 16, Non-Stock
            ' 17) while tnGroup still points at Masters, so Tax (19) is added under Masters after
            ' Product.
            tnProduct = tnGroup.Nodes.Add("Product")
            tnProduct.Tag = 15
            tnProduct.Nodes.Add("Stock").Tag = 16
            tnProduct.Nodes.Add("Non-Stock").Tag = 17
            tnGroup.Nodes.Add("Tax").Tag = 19
            tnGroup = tn1.Nodes.Add("Stock")
            ' Stock uses 200 with four-digit leaves: 200 × 10 + 1 = 2001 and 200 × 10 + 2 = 2002,
            ' the same group-times-ten rule as 1 → 11.
            tnGroup.Tag = 200
            tnGroup.Nodes.Add("Available Stock").Tag = 2001
            tnGroup.Nodes.Add("Datewise Stock Received").Tag = 2002
            tnGroup = tn1.Nodes.Add("Local Billing")
            ' Local Billing takes Tag 2, so its registers are 21 and 22, distinct from the service
            ' bill registers 41 and 42 that share the same labels.
            tnGroup.Tag = 2
            tnGroup.Nodes.Add("Bill Register").Tag = 21
            tnGroup.Nodes.Add("Bill Register (Itemwise)").Tag = 22
            tnGroup = tn1.Nodes.Add("Service Bill")
            tnGroup.Tag = 4
            tnGroup.Nodes.Add("Bill Register").Tag = 41
            tnGroup.Nodes.Add("Bill Register (Itemwise)").Tag = 42
            tnGroup = tn1.Nodes.Add("Tax")
            tnGroup.Tag = 5
            tnGroup.Nodes.Add("All Bill Tax").Tag = 51
            tnGroup = tn1.Nodes.Add("Customer Payment")
            tnGroup.Tag = 6
            tnGroup.Nodes.Add("Customer Balance").Tag = 61
            tnGroup.Nodes.Add("Bill Details").Tag = 62
            tnGroup.Nodes.Add("Payment Details").Tag = 63
            tnGroup = tn1.Nodes.Add("Parent Company")
            ' The Professional edition shows only Order Details (72) under Parent Company; Payment
            ' Details 71 and Cheque Details 73 exist only in the full tree.
            tnGroup.Tag = 7
            tnGroup.Nodes.Add("Order Details").Tag = 72
            ' Adds the Service and Card No groups at this point, so they sit after Parent Company
            ' and before Installation; moving the call reorders the tree.
            wp_AddServiceNodes(tn1)
            tnGroup = tn1.Nodes.Add("Installation")
            ' Installation's single leaf is 3000, which is 300 × 10 with position 0, not 3001.
            tnGroup.Tag = 300
            tnGroup.Nodes.Add("Installation Report").Tag = 3000
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' The full tree: every report that wp_SetSQLQuery knows.
    ''' </summary>
    Private Sub wp_FillTreeReports()
        Try
            Dim tn1, tnGroup, tnProduct As System.Windows.Forms.TreeNode
            tn1 = Me.tvtreeReport.Nodes.Add(ObjectForm.comm_sw_depName & " - (" & ObjectForm.comm_sw_YearName & ")")
            tn1.Tag = 0
            tnGroup = tn1.Nodes.Add("Masters")
            tnGroup.Tag = 1
            tnGroup.Nodes.Add("Customer").Tag = 11
            tnGroup.Nodes.Add("Employee").Tag = 12
            tnGroup.Nodes.Add("Parent Company").Tag = 13
            tnGroup.Nodes.Add("Parameter").Tag = 14
            tnProduct = tnGroup.Nodes.Add("Product")
            tnProduct.Tag = 15
            tnProduct.Nodes.Add("Stock").Tag = 16
            tnProduct.Nodes.Add("Non-Stock").Tag = 17
            ' Region (18) appears only in the full tree.
            tnGroup.Nodes.Add("Region").Tag = 18
            tnGroup.Nodes.Add("Tax").Tag = 19
            tnGroup = tn1.Nodes.Add("Direct Billing")
            ' Direct Billing takes Tag 100, so its order registers are 1001 and 1002.
            tnGroup.Tag = 100
            tnGroup.Nodes.Add("Order Register").Tag = 1001
            tnGroup.Nodes.Add("Order Register (Itemwise)").Tag = 1002
            tnGroup = tn1.Nodes.Add("Stock")
            tnGroup.Tag = 200
            tnGroup.Nodes.Add("Available Stock").Tag = 2001
            tnGroup.Nodes.Add("Datewise Stock Received").Tag = 2002
            tnGroup = tn1.Nodes.Add("PO / DC")
            ' PO / DC uses 500: 5001 to 5004 are the Local Billing PO and DC reports, 5005 to 5008
            ' the Retail Billing ones, each register before its details.
            tnGroup.Tag = 500
            tnGroup.Nodes.Add("Local Billing - PO Register").Tag = 5001
            tnGroup.Nodes.Add("Local Billing - PO Details").Tag = 5002
            tnGroup.Nodes.Add("Local Billing - DC Register").Tag = 5003
            tnGroup.Nodes.Add("Local Billing - DC Details").Tag = 5004
            tnGroup.Nodes.Add("Retail Billing - PO Register").Tag = 5005
            tnGroup.Nodes.Add("Retail Billing - PO Details").Tag = 5006
            tnGroup.Nodes.Add("Retail Billing - DC Register").Tag = 5007
            tnGroup.Nodes.Add("Retail Billing - DC Details").Tag = 5008
            tnGroup = tn1.Nodes.Add("Local Billing")
            tnGroup.Tag = 2
            tnGroup.Nodes.Add("Bill Register").Tag = 21
            tnGroup.Nodes.Add("Bill Register (Itemwise)").Tag = 22
            tnGroup = tn1.Nodes.Add("Retail Billing")
            ' Retail Billing takes Tag 10, so its leaves 101 and 102 do not clash with Direct
            ' Billing's 1001 and 1002.
            tnGroup.Tag = 10
            tnGroup.Nodes.Add("Bill Register").Tag = 101
            tnGroup.Nodes.Add("Bill Register (Itemwise)").Tag = 102
            tnGroup = tn1.Nodes.Add("Non-Stock")
            ' This top-level Non-Stock group (3, leaves 31 and 32) is a billing group, separate
            ' from the Non-Stock product master (17).
            tnGroup.Tag = 3
            tnGroup.Nodes.Add("Bill Register").Tag = 31
            tnGroup.Nodes.Add("Bill Register (Itemwise)").Tag = 32
            tnGroup = tn1.Nodes.Add("Service Bill")
            tnGroup.Tag = 4
            tnGroup.Nodes.Add("Bill Register").Tag = 41
            tnGroup.Nodes.Add("Bill Register (Itemwise)").Tag = 42
            tnGroup = tn1.Nodes.Add("Tax")
            tnGroup.Tag = 5
            tnGroup.Nodes.Add("All Bill Tax").Tag = 51
            tnGroup = tn1.Nodes.Add("Customer Payment")
            tnGroup.Tag = 6
            tnGroup.Nodes.Add("Customer Balance").Tag = 61
            tnGroup.Nodes.Add("Bill Details").Tag = 62
            tnGroup.Nodes.Add("Payment Details").Tag = 63
            ' Negative Balance (64) exists only in the full tree.
            tnGroup.Nodes.Add("Negative Balance").Tag = 64
            tnGroup = tn1.Nodes.Add("Parent Company")
            tnGroup.Tag = 7
            tnGroup.Nodes.Add("Payment Details").Tag = 71
            tnGroup.Nodes.Add("Order Details").Tag = 72
            tnGroup.Nodes.Add("Cheque Details").Tag = 73
            wp_AddServiceNodes(tn1)
            tnGroup = tn1.Nodes.Add("Installation")
            tnGroup.Tag = 300
            tnGroup.Nodes.Add("Installation Report").Tag = 3000
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' The Service (81 to 85) and Card No (91 to 93) groups of the Professional and full trees.
    ''' </summary>
    Private Sub wp_AddServiceNodes(ByVal tn1 As System.Windows.Forms.TreeNode)
        Dim tnGroup As System.Windows.Forms.TreeNode
        ' No Try block here, so an exception passes to the calling fill routine's Catch, which
        ' stops the fill.
        tnGroup = tn1.Nodes.Add("Service")
        tnGroup.Tag = 8
        tnGroup.Nodes.Add("Service Pending").Tag = 81
        tnGroup.Nodes.Add("Service Assigned").Tag = 82
        tnGroup.Nodes.Add("Service Solved").Tag = 83
        tnGroup.Nodes.Add("Complaint").Tag = 84
        tnGroup.Nodes.Add("Complaint Pending").Tag = 85
        tnGroup = tn1.Nodes.Add("Card No")
        tnGroup.Tag = 9
        tnGroup.Nodes.Add("Active Cards").Tag = 91
        tnGroup.Nodes.Add("Cancelled Cards").Tag = 92
        tnGroup.Nodes.Add("All Cards").Tag = 93
    End Sub

#End Region

#End Region

#Region " ToolStripMenuControl_Click_Events "

    ''' <summary>
    ''' Flips the check mark and the grid's row-filter setting together, so the menu state always
    ''' matches the grid.
    ''' </summary>
    Private Sub tsmiFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiFilter.Click
        Try
            ' Toggle the state of the ultra grid's 
            ' Override.AllowRowFiltering property.
            If (Me.tsmiFilter.CheckState = CheckState.Checked) Then
                Me.tsmiFilter.CheckState = CheckState.Unchecked
                Me.ugrdReports.DisplayLayout.Override.AllowRowFiltering = DefaultableBoolean.False
            ElseIf Me.tsmiFilter.CheckState = CheckState.Unchecked Then
                Me.tsmiFilter.CheckState = CheckState.Checked
                Me.ugrdReports.DisplayLayout.Override.AllowRowFiltering = DefaultableBoolean.True
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub tsmiGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiGroup.Click
        Try
            ' Toggle the state of the ultra grid's 
            ' DisplayLayout.ViewStyleBand property.
            If (Me.tsmiGroup.CheckState = CheckState.Checked) Then
                Me.tsmiGroup.CheckState = CheckState.Unchecked
                ' Leaving group-by mode sets Horizontal explicitly, whatever view style the grid
                ' used before.
                Me.ugrdReports.DisplayLayout.ViewStyleBand = ViewStyleBand.Horizontal
            ElseIf Me.tsmiGroup.CheckState = CheckState.Unchecked Then
                Me.tsmiGroup.CheckState = CheckState.Checked
                ' OutlookGroupBy shows the group-by box, where columns can be dragged to group the
                ' rows.
                Me.ugrdReports.DisplayLayout.ViewStyleBand = ViewStyleBand.OutlookGroupBy
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub tsmiAggregate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiAggregate.Click
        Try
            ' Toggle the state of the ultra grid's 
            ' Override.AllowRowSummaries property.
            If (Me.tsmiAggregate.CheckState = CheckState.Checked) Then
                Me.tsmiAggregate.CheckState = CheckState.Unchecked
                ' Turning summaries off blocks users from adding summaries.
                Me.ugrdReports.DisplayLayout.Override.AllowRowSummaries = AllowRowSummaries.False
            ElseIf Me.tsmiAggregate.CheckState = CheckState.Unchecked Then
                Me.tsmiAggregate.CheckState = CheckState.Checked
                Me.ugrdReports.DisplayLayout.Override.AllowRowSummaries = AllowRowSummaries.True
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub tsbFieldChooser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbFieldChooser.Click

        Try

            ' With an empty grid the click does nothing, so the chooser only opens once a report
            ' has filled rows.
            If Me.ugrdReports.Rows.Count > 0 Then
                ' Create an instance of a Column Chooser
                Dim dlgColChooser As New ColumnChooserDialog
                ' Setting Owner keeps the dialog above the form; as an owned form it also closes
                ' with the form.
                dlgColChooser.Owner = Me

                ' Bind the ColumnChooser Dialog to a UltraGrid:
                '
                Dim cc As UltraGridColumnChooser
                cc = dlgColChooser.ColumnChooserControl
                cc.SourceGrid = Me.ugrdReports
                ' Band 0 is the root band; together with DisplayColumnsFromAllBands, columns of
                ' child bands are listed too.
                cc.CurrentBand = Me.ugrdReports.DisplayLayout.Bands(0)
                cc.Style = ColumnChooserStyle.AllColumnsWithCheckBoxes
                cc.MultipleBandSupport = MultipleBandSupport.DisplayColumnsFromAllBands
                ' Show is modeless, so the grid can still be used while the chooser is open, and
                ' the caption set next appears on the open dialog.
                dlgColChooser.Show()
                dlgColChooser.Text = "Field Chooser"
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

#End Region

#Region " QuickClick_Events "

    ''' <summary>
    ''' Each quick-date handler follows the same order: select the filter option, enable both
    ''' pickers, select date filtering, then write the range from its helper into From and To.
    ''' </summary>
    Private Sub tsmithisweek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmithisweek.Click
        Me.Cursor = Cursors.WaitCursor
        ' Declared outside Try so the helper can fill them before the pickers are set.
        Dim FromDate, ToDate As Date
        Try
            Me.rbFilter.Checked = True
            Me.dtpFromDate.Enabled = True
            Me.dtpToDate.Enabled = True
            Me.rbDate.Checked = True
            ' The pickers receive FromDate and ToDate only after this call returns, so the range
            ' comes from the helper.
            wp_GetCurrentWeekDate(FromDate, ToDate)
            Me.dtpFromDate.Value = FromDate
            Me.dtpToDate.Value = ToDate
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        ' Outside the Try, so the arrow cursor returns even when an error was caught and shown.
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub btnDates_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDates.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim Loc As System.Drawing.Point
            ' (2, 2) is relative to btnDates, so the menu opens over the button's top-left corner,
            ' not at the mouse position.
            Loc.X = 2 ' always inside the button.
            Loc.Y = 2
            Me.Cmsquickdates.Show(Me.btnDates, Loc)
            Loc = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub tsmiLastWeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiLastWeek.Click
        Me.Cursor = Cursors.WaitCursor
        Dim FromDate, ToDate As Date
        Try
            Me.rbFilter.Checked = True
            Me.dtpFromDate.Enabled = True
            Me.dtpToDate.Enabled = True
            Me.rbDate.Checked = True
            ' Same steps as this-week; only the helper that picks the range differs.
            wp_GetLastWeekDate(FromDate, ToDate)
            Me.dtpFromDate.Value = FromDate
            Me.dtpToDate.Value = ToDate
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub tsmiThisMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiThisMonth.Click
        Me.Cursor = Cursors.WaitCursor
        Dim FromDate, ToDate As Date
        Try
            Me.rbFilter.Checked = True
            Me.dtpFromDate.Enabled = True
            Me.dtpToDate.Enabled = True
            Me.rbDate.Checked = True
            ' Same steps; the month range comes from wp_GetThisMonthDate.
            wp_GetThisMonthDate(FromDate, ToDate)
            Me.dtpFromDate.Value = FromDate
            Me.dtpToDate.Value = ToDate
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub tsmiLastMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiLastMonth.Click
        Me.Cursor = Cursors.WaitCursor
        Dim FromDate, ToDate As Date
        Try
            Me.rbFilter.Checked = True
            Me.dtpFromDate.Enabled = True
            Me.dtpToDate.Enabled = True
            Me.rbDate.Checked = True
            ' Same steps; the range comes from wp_GetLastMonthDate.
            wp_GetLastMonthDate(FromDate, ToDate)
            Me.dtpFromDate.Value = FromDate
            Me.dtpToDate.Value = ToDate
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub tsmiThisYear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiThisYear.Click
        Me.Cursor = Cursors.WaitCursor
        Dim FromDate, ToDate As Date
        Try
            Me.rbFilter.Checked = True
            Me.dtpFromDate.Enabled = True
            Me.dtpToDate.Enabled = True
            Me.rbDate.Checked = True
            ' Same steps; the range comes from wp_GetThisYearDate.
            wp_GetThisYearDate(FromDate, ToDate)
            Me.dtpFromDate.Value = FromDate
            Me.dtpToDate.Value = ToDate
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub tsmiLastYear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiLastYear.Click
        Me.Cursor = Cursors.WaitCursor
        Dim FromDate, ToDate As Date
        Try
            Me.rbFilter.Checked = True
            Me.dtpFromDate.Enabled = True
            Me.dtpToDate.Enabled = True
            Me.rbDate.Checked = True
            ' Same steps; the range comes from wp_GetLastYearDate.
            wp_GetLastYearDate(FromDate, ToDate)
            Me.dtpFromDate.Value = FromDate
            Me.dtpToDate.Value = ToDate
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Undoes the quick-date selection: selects Show All, clears date filtering and disables both
    ''' pickers, but keeps their values. Unlike the other items it has no Try block and no cursor
    ''' change.
    ''' </summary>
    Private Sub tsmiAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiAll.Click
        Me.rbShowAll.Checked = True
        Me.rbDate.Checked = False
        Me.dtpFromDate.Enabled = False
        Me.dtpToDate.Enabled = False
    End Sub

#End Region

End Class
End Namespace
