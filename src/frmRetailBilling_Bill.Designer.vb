Namespace Organizer
Partial Class frmRetailBilling_Bill
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.grdRBDetails = New System.Windows.Forms.DataGridView()
        Me.lblItemBill = New System.Windows.Forms.Label()
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.grdBillOthers = New System.Windows.Forms.DataGridView()
        Me.btnAddNonStock = New System.Windows.Forms.Button()
        Me.lblOthers = New System.Windows.Forms.Label()
        Me.uegbRBBillSearch = New Infragistics.Win.Misc.UltraExpandableGroupBox()
        Me.uegbpRBBillSearch = New Infragistics.Win.Misc.UltraExpandableGroupBoxPanel()
        Me.dtpSBillDate = New System.Windows.Forms.DateTimePicker()
        Me.lblSBillDate = New System.Windows.Forms.Label()
        Me.btnShowAll = New System.Windows.Forms.Button()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.lblSBillngName = New System.Windows.Forms.Label()
        Me.txtSBillingName = New System.Windows.Forms.TextBox()
        Me.lblCancelRemarks = New System.Windows.Forms.Label()
        Me.lblCancelTitle = New System.Windows.Forms.Label()
        Me.btnCancelRBBill = New System.Windows.Forms.Button()
        Me.btnTermsAndCondition = New System.Windows.Forms.Button()
        Me.btnTax = New System.Windows.Forms.Button()
        Me.lblBillSeries = New System.Windows.Forms.Label()
        Me.txtBillSeries = New System.Windows.Forms.TextBox()
        Me.lblFinalAmount = New System.Windows.Forms.Label()
        Me.lblTaxAmount = New System.Windows.Forms.Label()
        Me.lblTotal = New System.Windows.Forms.Label()
        Me.txtBilledAmount = New System.Windows.Forms.TextBox()
        Me.txtTaxAmount = New System.Windows.Forms.TextBox()
        Me.txtGrossTotal = New System.Windows.Forms.TextBox()
        Me.lblBillDate = New System.Windows.Forms.Label()
        Me.dtpRBBillDate = New System.Windows.Forms.DateTimePicker()
        Me.lblBillingAddress = New System.Windows.Forms.Label()
        Me.lblBillingName = New System.Windows.Forms.Label()
        Me.lblDCNumber = New System.Windows.Forms.Label()
        Me.lblLBBillNo = New System.Windows.Forms.Label()
        Me.txtBillingAddress = New System.Windows.Forms.TextBox()
        Me.txtBillingName = New System.Windows.Forms.TextBox()
        Me.cboDCNumber = New System.Windows.Forms.ComboBox()
        Me.txtRBBillNo = New System.Windows.Forms.TextBox()
        Me.grdRBBillHeader = New System.Windows.Forms.DataGridView()
        Me.epRBBill = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.tsRBBill = New System.Windows.Forms.ToolStrip()
        Me.tsbNew = New System.Windows.Forms.ToolStripButton()
        Me.tssNew = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSave = New System.Windows.Forms.ToolStripButton()
        Me.tssSave = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbPrint = New System.Windows.Forms.ToolStripButton()
        Me.tssDelete = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSavePrint = New System.Windows.Forms.ToolStripButton()
        Me.tssSavePrint = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbDelete = New System.Windows.Forms.ToolStripButton()
        Me.tssClose = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbClose = New System.Windows.Forms.ToolStripButton()
        Me.tsbrbcancelbill = New System.Windows.Forms.ToolStripButton()
        Me.lblTrialCount = New System.Windows.Forms.Label()
        Me.ugbDetails = New Infragistics.Win.Misc.UltraGroupBox()
        Me.lblDisplay = New System.Windows.Forms.Label()
        Me.lblProDet = New System.Windows.Forms.Label()
        Me.lblEmo = New System.Windows.Forms.Label()
        Me.utcRB = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.ttrbbill = New System.Windows.Forms.ToolTip(Me.components)
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.grdRBDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.grdBillOthers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uegbRBBillSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uegbRBBillSearch.SuspendLayout()
        Me.uegbpRBBillSearch.SuspendLayout()
        CType(Me.grdRBBillHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.epRBBill, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tsRBBill.SuspendLayout()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbDetails.SuspendLayout()
        CType(Me.utcRB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.utcRB.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.grdRBDetails)
        Me.UltraTabPageControl1.Controls.Add(Me.lblItemBill)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(1, 20)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(530, 152)
        '
        'grdRBDetails
        '
        Me.grdRBDetails.AllowUserToAddRows = False
        Me.grdRBDetails.AllowUserToDeleteRows = False
        Me.grdRBDetails.AllowUserToOrderColumns = True
        Me.grdRBDetails.AllowUserToResizeRows = False
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.grdRBDetails.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdRBDetails.BackgroundColor = System.Drawing.Color.White
        Me.grdRBDetails.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdRBDetails.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdRBDetails.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdRBDetails.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grdRBDetails.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdRBDetails.EnableHeadersVisualStyles = False
        Me.grdRBDetails.GridColor = System.Drawing.Color.Gray
        Me.grdRBDetails.Location = New System.Drawing.Point(6, 24)
        Me.grdRBDetails.MultiSelect = False
        Me.grdRBDetails.Name = "grdRBDetails"
        Me.grdRBDetails.ReadOnly = True
        Me.grdRBDetails.RowHeadersVisible = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        Me.grdRBDetails.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.grdRBDetails.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdRBDetails.Size = New System.Drawing.Size(496, 118)
        Me.grdRBDetails.TabIndex = 185
        Me.grdRBDetails.TabStop = False
        '
        'lblItemBill
        '
        Me.lblItemBill.BackColor = System.Drawing.Color.Transparent
        Me.lblItemBill.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblItemBill.Location = New System.Drawing.Point(6, 3)
        Me.lblItemBill.Name = "lblItemBill"
        Me.lblItemBill.Size = New System.Drawing.Size(496, 18)
        Me.lblItemBill.TabIndex = 148
        Me.lblItemBill.Text = "Select Items for Billing"
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.grdBillOthers)
        Me.UltraTabPageControl2.Controls.Add(Me.btnAddNonStock)
        Me.UltraTabPageControl2.Controls.Add(Me.lblOthers)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(530, 152)
        '
        'grdBillOthers
        '
        Me.grdBillOthers.AllowUserToAddRows = False
        Me.grdBillOthers.AllowUserToDeleteRows = False
        Me.grdBillOthers.AllowUserToOrderColumns = True
        Me.grdBillOthers.AllowUserToResizeRows = False
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        Me.grdBillOthers.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.grdBillOthers.BackgroundColor = System.Drawing.Color.White
        Me.grdBillOthers.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdBillOthers.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdBillOthers.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdBillOthers.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.grdBillOthers.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdBillOthers.EnableHeadersVisualStyles = False
        Me.grdBillOthers.GridColor = System.Drawing.Color.Gray
        Me.grdBillOthers.Location = New System.Drawing.Point(6, 24)
        Me.grdBillOthers.MultiSelect = False
        Me.grdBillOthers.Name = "grdBillOthers"
        Me.grdBillOthers.ReadOnly = True
        Me.grdBillOthers.RowHeadersVisible = False
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.Black
        Me.grdBillOthers.RowsDefaultCellStyle = DataGridViewCellStyle6
        Me.grdBillOthers.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdBillOthers.Size = New System.Drawing.Size(496, 88)
        Me.grdBillOthers.TabIndex = 186
        Me.grdBillOthers.TabStop = False
        '
        'btnAddNonStock
        '
        Me.btnAddNonStock.BackColor = System.Drawing.Color.Transparent
        Me.btnAddNonStock.Location = New System.Drawing.Point(14, 118)
        Me.btnAddNonStock.Name = "btnAddNonStock"
        Me.btnAddNonStock.Size = New System.Drawing.Size(51, 26)
        Me.btnAddNonStock.TabIndex = 151
        Me.btnAddNonStock.Text = "Add"
        Me.btnAddNonStock.UseVisualStyleBackColor = False
        '
        'lblOthers
        '
        Me.lblOthers.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOthers.Location = New System.Drawing.Point(6, 3)
        Me.lblOthers.Name = "lblOthers"
        Me.lblOthers.Size = New System.Drawing.Size(502, 18)
        Me.lblOthers.TabIndex = 149
        Me.lblOthers.Text = "Others"
        '
        'uegbRBBillSearch
        '
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.White
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance1.BorderColor = System.Drawing.Color.Silver
        Me.uegbRBBillSearch.Appearance = Appearance1
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BackColor2 = System.Drawing.Color.White
        Appearance3.BorderColor = System.Drawing.Color.Silver
        Me.uegbRBBillSearch.ContentAreaAppearance = Appearance3
        Me.uegbRBBillSearch.Controls.Add(Me.uegbpRBBillSearch)
        Me.uegbRBBillSearch.Expanded = False
        Me.uegbRBBillSearch.ExpandedSize = New System.Drawing.Size(277, 149)
        Me.uegbRBBillSearch.ExpansionIndicatorCollapsed = My.Resources.Resources.search
        Me.uegbRBBillSearch.ExpansionIndicatorExpanded = My.Resources.Resources.search
        Appearance11.BackGradientStyle = CType(8, Infragistics.Win.GradientStyle)
        Appearance11.BorderColor = System.Drawing.Color.DarkGray
        Appearance11.ForeColor = System.Drawing.Color.Black
        Me.uegbRBBillSearch.HeaderAppearance = Appearance11
        Me.uegbRBBillSearch.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.Etched
        Me.uegbRBBillSearch.HeaderClickAction = Infragistics.Win.Misc.GroupBoxHeaderClickAction.ToggleExpansion
        Appearance9.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        Appearance9.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance9.BorderColor = System.Drawing.Color.DarkGray
        Appearance9.FontData.BoldAsString = "False"
        Appearance9.ForeColor = System.Drawing.Color.White
        Me.uegbRBBillSearch.HeaderCollapsedAppearance = Appearance9
        Appearance4.BackColor = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance4.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(117, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance4.BackGradientStyle = CType(13, Infragistics.Win.GradientStyle)
        Appearance4.BorderColor = System.Drawing.Color.DarkGray
        Appearance4.FontData.BoldAsString = "False"
        Appearance4.ForeColor = System.Drawing.Color.White
        Me.uegbRBBillSearch.HeaderExpandedAppearance = Appearance4
        Appearance5.ForeColor = System.Drawing.Color.Gainsboro
        Me.uegbRBBillSearch.HeaderHotTrackingAppearance = Appearance5
        Me.uegbRBBillSearch.Location = New System.Drawing.Point(739, 107)
        Me.uegbRBBillSearch.Name = "uegbRBBillSearch"
        Me.uegbRBBillSearch.Size = New System.Drawing.Size(277, 28)
        Me.uegbRBBillSearch.TabIndex = 182
        Me.uegbRBBillSearch.Text = "Search"
        Me.uegbRBBillSearch.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'uegbpRBBillSearch
        '
        Me.uegbpRBBillSearch.Controls.Add(Me.dtpSBillDate)
        Me.uegbpRBBillSearch.Controls.Add(Me.lblSBillDate)
        Me.uegbpRBBillSearch.Controls.Add(Me.btnShowAll)
        Me.uegbpRBBillSearch.Controls.Add(Me.btnSearch)
        Me.uegbpRBBillSearch.Controls.Add(Me.lblSBillngName)
        Me.uegbpRBBillSearch.Controls.Add(Me.txtSBillingName)
        Me.uegbpRBBillSearch.Location = New System.Drawing.Point(-10000, -10000)
        Me.uegbpRBBillSearch.Name = "uegbpRBBillSearch"
        Me.uegbpRBBillSearch.Size = New System.Drawing.Size(248, 158)
        Me.uegbpRBBillSearch.TabIndex = 0
        Me.uegbpRBBillSearch.Visible = False
        '
        'dtpSBillDate
        '
        Me.dtpSBillDate.Checked = False
        Me.dtpSBillDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpSBillDate.Location = New System.Drawing.Point(85, 5)
        Me.dtpSBillDate.Name = "dtpSBillDate"
        Me.dtpSBillDate.ShowCheckBox = True
        Me.dtpSBillDate.Size = New System.Drawing.Size(98, 21)
        Me.dtpSBillDate.TabIndex = 12
        '
        'lblSBillDate
        '
        Me.lblSBillDate.AutoSize = True
        Me.lblSBillDate.BackColor = System.Drawing.Color.Transparent
        Me.lblSBillDate.Location = New System.Drawing.Point(12, 9)
        Me.lblSBillDate.Name = "lblSBillDate"
        Me.lblSBillDate.Size = New System.Drawing.Size(45, 13)
        Me.lblSBillDate.TabIndex = 27
        Me.lblSBillDate.Text = "Bill Date"
        '
        'btnShowAll
        '
        Me.btnShowAll.Location = New System.Drawing.Point(170, 70)
        Me.btnShowAll.Name = "btnShowAll"
        Me.btnShowAll.Size = New System.Drawing.Size(75, 23)
        Me.btnShowAll.TabIndex = 15
        Me.btnShowAll.Text = "Show All"
        Me.btnShowAll.UseVisualStyleBackColor = True
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(85, 70)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(75, 23)
        Me.btnSearch.TabIndex = 14
        Me.btnSearch.Text = "Search"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'lblSBillngName
        '
        Me.lblSBillngName.AutoSize = True
        Me.lblSBillngName.BackColor = System.Drawing.Color.Transparent
        Me.lblSBillngName.Location = New System.Drawing.Point(12, 35)
        Me.lblSBillngName.Name = "lblSBillngName"
        Me.lblSBillngName.Size = New System.Drawing.Size(63, 13)
        Me.lblSBillngName.TabIndex = 22
        Me.lblSBillngName.Text = "Billing Name"
        '
        'txtSBillingName
        '
        Me.txtSBillingName.ForeColor = System.Drawing.Color.Black
        Me.txtSBillingName.Location = New System.Drawing.Point(85, 32)
        Me.txtSBillingName.MaxLength = 50
        Me.txtSBillingName.Name = "txtSBillingName"
        Me.txtSBillingName.Size = New System.Drawing.Size(160, 21)
        Me.txtSBillingName.TabIndex = 13
        '
        'lblCancelRemarks
        '
        Me.lblCancelRemarks.BackColor = System.Drawing.Color.Transparent
        Me.lblCancelRemarks.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCancelRemarks.ForeColor = System.Drawing.Color.Maroon
        Me.lblCancelRemarks.Location = New System.Drawing.Point(470, 132)
        Me.lblCancelRemarks.Name = "lblCancelRemarks"
        Me.lblCancelRemarks.Size = New System.Drawing.Size(220, 71)
        Me.lblCancelRemarks.TabIndex = 181
        Me.lblCancelRemarks.Text = "Cancel Remarks"
        Me.lblCancelRemarks.Visible = False
        '
        'lblCancelTitle
        '
        Me.lblCancelTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblCancelTitle.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCancelTitle.ForeColor = System.Drawing.Color.Maroon
        Me.lblCancelTitle.Location = New System.Drawing.Point(470, 107)
        Me.lblCancelTitle.Name = "lblCancelTitle"
        Me.lblCancelTitle.Size = New System.Drawing.Size(210, 25)
        Me.lblCancelTitle.TabIndex = 180
        Me.lblCancelTitle.Text = "Bill is Cancelled"
        Me.lblCancelTitle.Visible = False
        '
        'btnCancelRBBill
        '
        Me.btnCancelRBBill.BackColor = System.Drawing.Color.Transparent
        Me.btnCancelRBBill.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancelRBBill.Location = New System.Drawing.Point(719, 305)
        Me.btnCancelRBBill.Name = "btnCancelRBBill"
        Me.btnCancelRBBill.Size = New System.Drawing.Size(91, 23)
        Me.btnCancelRBBill.TabIndex = 179
        Me.btnCancelRBBill.Text = "Cancel Bill"
        Me.btnCancelRBBill.UseVisualStyleBackColor = False
        Me.btnCancelRBBill.Visible = False
        '
        'btnTermsAndCondition
        '
        Me.btnTermsAndCondition.BackColor = System.Drawing.Color.Transparent
        Me.btnTermsAndCondition.Location = New System.Drawing.Point(29, 601)
        Me.btnTermsAndCondition.Name = "btnTermsAndCondition"
        Me.btnTermsAndCondition.Size = New System.Drawing.Size(176, 23)
        Me.btnTermsAndCondition.TabIndex = 6
        Me.btnTermsAndCondition.Text = "Terms and Conditions"
        Me.ttrbbill.SetToolTip(Me.btnTermsAndCondition, "Go to terms and conditions")
        Me.btnTermsAndCondition.UseVisualStyleBackColor = False
        '
        'btnTax
        '
        Me.btnTax.BackColor = System.Drawing.Color.Transparent
        Me.btnTax.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTax.Location = New System.Drawing.Point(553, 628)
        Me.btnTax.Name = "btnTax"
        Me.btnTax.Size = New System.Drawing.Size(30, 23)
        Me.btnTax.TabIndex = 7
        Me.btnTax.Text = "..."
        Me.ttrbbill.SetToolTip(Me.btnTax, "Go to tax details")
        Me.btnTax.UseVisualStyleBackColor = False
        '
        'lblBillSeries
        '
        Me.lblBillSeries.AutoSize = True
        Me.lblBillSeries.BackColor = System.Drawing.Color.Transparent
        Me.lblBillSeries.Location = New System.Drawing.Point(396, 265)
        Me.lblBillSeries.Name = "lblBillSeries"
        Me.lblBillSeries.Size = New System.Drawing.Size(68, 13)
        Me.lblBillSeries.TabIndex = 176
        Me.lblBillSeries.Text = "# Bill Series*"
        '
        'txtBillSeries
        '
        Me.txtBillSeries.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBillSeries.Location = New System.Drawing.Point(470, 262)
        Me.txtBillSeries.MaxLength = 50
        Me.txtBillSeries.Name = "txtBillSeries"
        Me.txtBillSeries.Size = New System.Drawing.Size(108, 21)
        Me.txtBillSeries.TabIndex = 175
        '
        'lblFinalAmount
        '
        Me.lblFinalAmount.AutoSize = True
        Me.lblFinalAmount.Location = New System.Drawing.Point(353, 660)
        Me.lblFinalAmount.Name = "lblFinalAmount"
        Me.lblFinalAmount.Size = New System.Drawing.Size(64, 13)
        Me.lblFinalAmount.TabIndex = 174
        Me.lblFinalAmount.Text = "Net Amount"
        '
        'lblTaxAmount
        '
        Me.lblTaxAmount.AutoSize = True
        Me.lblTaxAmount.Location = New System.Drawing.Point(353, 633)
        Me.lblTaxAmount.Name = "lblTaxAmount"
        Me.lblTaxAmount.Size = New System.Drawing.Size(65, 13)
        Me.lblTaxAmount.TabIndex = 173
        Me.lblTaxAmount.Text = "Tax Amount"
        '
        'lblTotal
        '
        Me.lblTotal.AutoSize = True
        Me.lblTotal.Location = New System.Drawing.Point(353, 606)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(74, 13)
        Me.lblTotal.TabIndex = 172
        Me.lblTotal.Text = "Gross Amount"
        '
        'txtBilledAmount
        '
        Me.txtBilledAmount.BackColor = System.Drawing.Color.Gainsboro
        Me.txtBilledAmount.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBilledAmount.Location = New System.Drawing.Point(433, 657)
        Me.txtBilledAmount.MaxLength = 100
        Me.txtBilledAmount.Name = "txtBilledAmount"
        Me.txtBilledAmount.ReadOnly = True
        Me.txtBilledAmount.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtBilledAmount.Size = New System.Drawing.Size(100, 21)
        Me.txtBilledAmount.TabIndex = 171
        Me.txtBilledAmount.TabStop = False
        Me.ttrbbill.SetToolTip(Me.txtBilledAmount, "Net amount")
        '
        'txtTaxAmount
        '
        Me.txtTaxAmount.BackColor = System.Drawing.Color.Gainsboro
        Me.txtTaxAmount.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaxAmount.Location = New System.Drawing.Point(433, 630)
        Me.txtTaxAmount.MaxLength = 100
        Me.txtTaxAmount.Name = "txtTaxAmount"
        Me.txtTaxAmount.ReadOnly = True
        Me.txtTaxAmount.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtTaxAmount.Size = New System.Drawing.Size(100, 21)
        Me.txtTaxAmount.TabIndex = 170
        Me.txtTaxAmount.TabStop = False
        Me.ttrbbill.SetToolTip(Me.txtTaxAmount, "Tax amount")
        '
        'txtGrossTotal
        '
        Me.txtGrossTotal.BackColor = System.Drawing.Color.Gainsboro
        Me.txtGrossTotal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGrossTotal.Location = New System.Drawing.Point(433, 603)
        Me.txtGrossTotal.MaxLength = 100
        Me.txtGrossTotal.Name = "txtGrossTotal"
        Me.txtGrossTotal.ReadOnly = True
        Me.txtGrossTotal.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtGrossTotal.Size = New System.Drawing.Size(100, 21)
        Me.txtGrossTotal.TabIndex = 169
        Me.txtGrossTotal.TabStop = False
        Me.ttrbbill.SetToolTip(Me.txtGrossTotal, "Gross amount")
        '
        'lblBillDate
        '
        Me.lblBillDate.AutoSize = True
        Me.lblBillDate.BackColor = System.Drawing.Color.Transparent
        Me.lblBillDate.Location = New System.Drawing.Point(199, 265)
        Me.lblBillDate.Name = "lblBillDate"
        Me.lblBillDate.Size = New System.Drawing.Size(45, 13)
        Me.lblBillDate.TabIndex = 167
        Me.lblBillDate.Text = "Bill Date"
        '
        'dtpRBBillDate
        '
        Me.dtpRBBillDate.Checked = False
        Me.dtpRBBillDate.CustomFormat = ""
        Me.dtpRBBillDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpRBBillDate.Location = New System.Drawing.Point(250, 261)
        Me.dtpRBBillDate.Name = "dtpRBBillDate"
        Me.dtpRBBillDate.Size = New System.Drawing.Size(101, 21)
        Me.dtpRBBillDate.TabIndex = 2
        '
        'lblBillingAddress
        '
        Me.lblBillingAddress.AutoSize = True
        Me.lblBillingAddress.BackColor = System.Drawing.Color.Transparent
        Me.lblBillingAddress.Location = New System.Drawing.Point(12, 360)
        Me.lblBillingAddress.Name = "lblBillingAddress"
        Me.lblBillingAddress.Size = New System.Drawing.Size(84, 13)
        Me.lblBillingAddress.TabIndex = 166
        Me.lblBillingAddress.Text = "Billing Address *"
        '
        'lblBillingName
        '
        Me.lblBillingName.AutoSize = True
        Me.lblBillingName.BackColor = System.Drawing.Color.Transparent
        Me.lblBillingName.Location = New System.Drawing.Point(12, 328)
        Me.lblBillingName.Name = "lblBillingName"
        Me.lblBillingName.Size = New System.Drawing.Size(72, 13)
        Me.lblBillingName.TabIndex = 165
        Me.lblBillingName.Text = "Billing Name *"
        '
        'lblDCNumber
        '
        Me.lblDCNumber.AutoSize = True
        Me.lblDCNumber.BackColor = System.Drawing.Color.Transparent
        Me.lblDCNumber.Location = New System.Drawing.Point(12, 295)
        Me.lblDCNumber.Name = "lblDCNumber"
        Me.lblDCNumber.Size = New System.Drawing.Size(113, 13)
        Me.lblDCNumber.TabIndex = 164
        Me.lblDCNumber.Text = "Delivery Challan No. *"
        '
        'lblLBBillNo
        '
        Me.lblLBBillNo.AutoSize = True
        Me.lblLBBillNo.BackColor = System.Drawing.Color.Transparent
        Me.lblLBBillNo.Location = New System.Drawing.Point(12, 265)
        Me.lblLBBillNo.Name = "lblLBBillNo"
        Me.lblLBBillNo.Size = New System.Drawing.Size(39, 13)
        Me.lblLBBillNo.TabIndex = 163
        Me.lblLBBillNo.Text = "Bill No."
        '
        'txtBillingAddress
        '
        Me.txtBillingAddress.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBillingAddress.Location = New System.Drawing.Point(127, 357)
        Me.txtBillingAddress.MaxLength = 255
        Me.txtBillingAddress.Multiline = True
        Me.txtBillingAddress.Name = "txtBillingAddress"
        Me.txtBillingAddress.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtBillingAddress.Size = New System.Drawing.Size(224, 65)
        Me.txtBillingAddress.TabIndex = 5
        Me.ttrbbill.SetToolTip(Me.txtBillingAddress, "Enter billing address")
        '
        'txtBillingName
        '
        Me.txtBillingName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBillingName.Location = New System.Drawing.Point(127, 325)
        Me.txtBillingName.MaxLength = 50
        Me.txtBillingName.Name = "txtBillingName"
        Me.txtBillingName.Size = New System.Drawing.Size(224, 21)
        Me.txtBillingName.TabIndex = 4
        Me.ttrbbill.SetToolTip(Me.txtBillingName, "Enter Billing name")
        '
        'cboDCNumber
        '
        Me.cboDCNumber.FormattingEnabled = True
        Me.cboDCNumber.Location = New System.Drawing.Point(127, 292)
        Me.cboDCNumber.Name = "cboDCNumber"
        Me.cboDCNumber.Size = New System.Drawing.Size(224, 21)
        Me.cboDCNumber.TabIndex = 3
        Me.ttrbbill.SetToolTip(Me.cboDCNumber, "Select Delivery challan no")
        '
        'txtRBBillNo
        '
        Me.txtRBBillNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRBBillNo.Location = New System.Drawing.Point(127, 262)
        Me.txtRBBillNo.MaxLength = 15
        Me.txtRBBillNo.Name = "txtRBBillNo"
        Me.txtRBBillNo.Size = New System.Drawing.Size(72, 21)
        Me.txtRBBillNo.TabIndex = 1
        Me.txtRBBillNo.Text = "<<NEW>>"
        '
        'grdRBBillHeader
        '
        Me.grdRBBillHeader.AllowUserToAddRows = False
        Me.grdRBBillHeader.AllowUserToDeleteRows = False
        Me.grdRBBillHeader.AllowUserToOrderColumns = True
        Me.grdRBBillHeader.AllowUserToResizeRows = False
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.Color.Black
        Me.grdRBBillHeader.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle20
        Me.grdRBBillHeader.BackgroundColor = System.Drawing.Color.White
        Me.grdRBBillHeader.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdRBBillHeader.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdRBBillHeader.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle21.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle21.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle21.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdRBBillHeader.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle21
        Me.grdRBBillHeader.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdRBBillHeader.EnableHeadersVisualStyles = False
        Me.grdRBBillHeader.GridColor = System.Drawing.Color.Gray
        Me.grdRBBillHeader.Location = New System.Drawing.Point(12, 107)
        Me.grdRBBillHeader.MultiSelect = False
        Me.grdRBBillHeader.Name = "grdRBBillHeader"
        Me.grdRBBillHeader.ReadOnly = True
        Me.grdRBBillHeader.RowHeadersVisible = False
        DataGridViewCellStyle22.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle22.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.Color.Black
        Me.grdRBBillHeader.RowsDefaultCellStyle = DataGridViewCellStyle22
        Me.grdRBBillHeader.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdRBBillHeader.Size = New System.Drawing.Size(452, 132)
        Me.grdRBBillHeader.StandardTab = True
        Me.grdRBBillHeader.TabIndex = 156
        Me.grdRBBillHeader.TabStop = False
        '
        'epRBBill
        '
        Me.epRBBill.ContainerControl = Me
        '
        'tsRBBill
        '
        Me.tsRBBill.BackColor = System.Drawing.Color.White
        Me.tsRBBill.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsRBBill.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbNew, Me.tssNew, Me.tsbSave, Me.tssSave, Me.tsbPrint, Me.tssDelete, Me.tsbSavePrint, Me.tssSavePrint, Me.tsbDelete, Me.tssClose, Me.tsbClose, Me.tsbrbcancelbill})
        Me.tsRBBill.Location = New System.Drawing.Point(0, 0)
        Me.tsRBBill.Name = "tsRBBill"
        Me.tsRBBill.Size = New System.Drawing.Size(1028, 36)
        Me.tsRBBill.TabIndex = 183
        Me.tsRBBill.Text = "Parameter"
        '
        'tsbNew
        '
        Me.tsbNew.Image = My.Resources.Resources._New
        Me.tsbNew.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNew.Name = "tsbNew"
        Me.tsbNew.Size = New System.Drawing.Size(32, 33)
        Me.tsbNew.Text = "New"
        Me.tsbNew.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tssNew
        '
        Me.tssNew.Name = "tssNew"
        Me.tssNew.Size = New System.Drawing.Size(6, 36)
        '
        'tsbSave
        '
        Me.tsbSave.Image = My.Resources.Resources.Save
        Me.tsbSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSave.Name = "tsbSave"
        Me.tsbSave.Size = New System.Drawing.Size(35, 33)
        Me.tsbSave.Text = "Save"
        Me.tsbSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tssSave
        '
        Me.tssSave.Name = "tssSave"
        Me.tssSave.Size = New System.Drawing.Size(6, 36)
        '
        'tsbPrint
        '
        Me.tsbPrint.Image = My.Resources.Resources.printer
        Me.tsbPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPrint.Name = "tsbPrint"
        Me.tsbPrint.Size = New System.Drawing.Size(33, 33)
        Me.tsbPrint.Text = "Print"
        Me.tsbPrint.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tsbPrint.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tssDelete
        '
        Me.tssDelete.Name = "tssDelete"
        Me.tssDelete.Size = New System.Drawing.Size(6, 36)
        '
        'tsbSavePrint
        '
        Me.tsbSavePrint.Image = My.Resources.Resources.save_print
        Me.tsbSavePrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSavePrint.Name = "tsbSavePrint"
        Me.tsbSavePrint.Size = New System.Drawing.Size(65, 33)
        Me.tsbSavePrint.Text = "Save+Print"
        Me.tsbSavePrint.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tsbSavePrint.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tssSavePrint
        '
        Me.tssSavePrint.Name = "tssSavePrint"
        Me.tssSavePrint.Size = New System.Drawing.Size(6, 36)
        '
        'tsbDelete
        '
        Me.tsbDelete.Image = My.Resources.Resources.Delete
        Me.tsbDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDelete.Name = "tsbDelete"
        Me.tsbDelete.Size = New System.Drawing.Size(42, 33)
        Me.tsbDelete.Text = "Delete"
        Me.tsbDelete.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tssClose
        '
        Me.tssClose.Name = "tssClose"
        Me.tssClose.Size = New System.Drawing.Size(6, 36)
        '
        'tsbClose
        '
        Me.tsbClose.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsbClose.Image = My.Resources.Resources.Close
        Me.tsbClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbClose.Name = "tsbClose"
        Me.tsbClose.Size = New System.Drawing.Size(37, 33)
        Me.tsbClose.Text = "Close"
        Me.tsbClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tsbrbcancelbill
        '
        Me.tsbrbcancelbill.Image = My.Resources.Resources.cancel
        Me.tsbrbcancelbill.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbrbcancelbill.Name = "tsbrbcancelbill"
        Me.tsbrbcancelbill.Size = New System.Drawing.Size(58, 33)
        Me.tsbrbcancelbill.Text = "Cancel Bill"
        Me.tsbrbcancelbill.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'lblTrialCount
        '
        Me.lblTrialCount.AutoSize = True
        Me.lblTrialCount.BackColor = System.Drawing.Color.Transparent
        Me.lblTrialCount.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTrialCount.ForeColor = System.Drawing.Color.Red
        Me.lblTrialCount.Location = New System.Drawing.Point(319, 243)
        Me.lblTrialCount.Name = "lblTrialCount"
        Me.lblTrialCount.Size = New System.Drawing.Size(145, 13)
        Me.lblTrialCount.TabIndex = 607
        Me.lblTrialCount.Text = "Trial Version Total : 0/10"
        Me.lblTrialCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblTrialCount.Visible = False
        '
        'ugbDetails
        '
        Appearance13.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(177, Byte), Integer))
        Appearance13.BackColor2 = System.Drawing.Color.White
        Appearance13.BackGradientStyle = CType(14, Infragistics.Win.GradientStyle)
        Me.ugbDetails.Appearance = Appearance13
        Me.ugbDetails.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RectangularEtched
        Me.ugbDetails.Controls.Add(Me.lblDisplay)
        Me.ugbDetails.Controls.Add(Me.lblProDet)
        Me.ugbDetails.Controls.Add(Me.lblEmo)
        Me.ugbDetails.Dock = System.Windows.Forms.DockStyle.Top
        Appearance10.BackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ugbDetails.HeaderAppearance = Appearance10
        Me.ugbDetails.HeaderBorderStyle = CType(10, Infragistics.Win.UIElementBorderStyle)
        Me.ugbDetails.HeaderPosition = CType(9, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.ugbDetails.Location = New System.Drawing.Point(0, 36)
        Me.ugbDetails.Name = "ugbDetails"
        Me.ugbDetails.Size = New System.Drawing.Size(1028, 58)
        Me.ugbDetails.TabIndex = 1013
        '
        'lblDisplay
        '
        Me.lblDisplay.AutoEllipsis = True
        Me.lblDisplay.BackColor = System.Drawing.Color.Transparent
        Me.lblDisplay.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDisplay.ForeColor = System.Drawing.Color.Black
        Me.lblDisplay.Location = New System.Drawing.Point(667, 23)
        Me.lblDisplay.Name = "lblDisplay"
        Me.lblDisplay.Size = New System.Drawing.Size(334, 18)
        Me.lblDisplay.TabIndex = 672
        Me.lblDisplay.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblProDet
        '
        Me.lblProDet.AutoSize = True
        Me.lblProDet.BackColor = System.Drawing.Color.Transparent
        Me.lblProDet.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProDet.ForeColor = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblProDet.Location = New System.Drawing.Point(99, 11)
        Me.lblProDet.Name = "lblProDet"
        Me.lblProDet.Size = New System.Drawing.Size(55, 32)
        Me.lblProDet.TabIndex = 670
        Me.lblProDet.Text = "Bill"
        '
        'lblEmo
        '
        Me.lblEmo.AutoSize = True
        Me.lblEmo.BackColor = System.Drawing.Color.Transparent
        Me.lblEmo.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmo.ForeColor = System.Drawing.Color.Black
        Me.lblEmo.Location = New System.Drawing.Point(9, 11)
        Me.lblEmo.Name = "lblEmo"
        Me.lblEmo.Size = New System.Drawing.Size(91, 32)
        Me.lblEmo.TabIndex = 664
        Me.lblEmo.Text = "Retail"
        '
        'utcRB
        '
        Appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(117, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance2.BackGradientStyle = CType(13, Infragistics.Win.GradientStyle)
        Appearance2.BorderColor = System.Drawing.Color.White
        Appearance2.FontData.BoldAsString = "False"
        Appearance2.ForeColor = System.Drawing.Color.White
        Me.utcRB.ActiveTabAppearance = Appearance2
        Appearance8.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        Appearance8.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(113, Byte), Integer), CType(CType(113, Byte), Integer))
        Appearance8.FontData.BoldAsString = "False"
        Appearance8.FontData.SizeInPoints = 8.0!
        Appearance8.ForeColor = System.Drawing.Color.White
        Me.utcRB.Appearance = Appearance8
        Appearance12.BackColor = System.Drawing.Color.White
        Me.utcRB.ClientAreaAppearance = Appearance12
        Me.utcRB.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.utcRB.Controls.Add(Me.UltraTabPageControl1)
        Me.utcRB.Controls.Add(Me.UltraTabPageControl2)
        Appearance14.ForeColor = System.Drawing.Color.Gainsboro
        Me.utcRB.HotTrackAppearance = Appearance14
        Me.utcRB.Location = New System.Drawing.Point(12, 424)
        Me.utcRB.Name = "utcRB"
        Appearance7.FontData.BoldAsString = "False"
        Appearance7.ForeColor = System.Drawing.Color.Black
        Me.utcRB.SelectedTabAppearance = Appearance7
        Me.utcRB.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.utcRB.Size = New System.Drawing.Size(532, 173)
        Me.utcRB.Style = CType(12, Infragistics.Win.UltraWinTabControl.UltraTabControlStyle)
        Appearance6.BackColor = System.Drawing.Color.White
        Me.utcRB.TabHeaderAreaAppearance = Appearance6
        Me.utcRB.TabIndex = 1014
        UltraTab1.Key = "Stock"
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "Stock"
        UltraTab2.Key = "Other"
        UltraTab2.TabPage = Me.UltraTabPageControl2
        UltraTab2.Text = "Others"
        Me.utcRB.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2})
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(530, 152)
        '
        'frmRetailBilling_Bill
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1028, 746)
        Me.Controls.Add(Me.utcRB)
        Me.Controls.Add(Me.ugbDetails)
        Me.Controls.Add(Me.lblTrialCount)
        Me.Controls.Add(Me.tsRBBill)
        Me.Controls.Add(Me.uegbRBBillSearch)
        Me.Controls.Add(Me.lblCancelRemarks)
        Me.Controls.Add(Me.lblCancelTitle)
        Me.Controls.Add(Me.btnCancelRBBill)
        Me.Controls.Add(Me.btnTermsAndCondition)
        Me.Controls.Add(Me.btnTax)
        Me.Controls.Add(Me.lblBillSeries)
        Me.Controls.Add(Me.txtBillSeries)
        Me.Controls.Add(Me.lblFinalAmount)
        Me.Controls.Add(Me.lblTaxAmount)
        Me.Controls.Add(Me.lblTotal)
        Me.Controls.Add(Me.txtBilledAmount)
        Me.Controls.Add(Me.txtTaxAmount)
        Me.Controls.Add(Me.txtGrossTotal)
        Me.Controls.Add(Me.lblBillDate)
        Me.Controls.Add(Me.dtpRBBillDate)
        Me.Controls.Add(Me.lblBillingAddress)
        Me.Controls.Add(Me.lblBillingName)
        Me.Controls.Add(Me.lblDCNumber)
        Me.Controls.Add(Me.lblLBBillNo)
        Me.Controls.Add(Me.txtBillingAddress)
        Me.Controls.Add(Me.txtBillingName)
        Me.Controls.Add(Me.cboDCNumber)
        Me.Controls.Add(Me.txtRBBillNo)
        Me.Controls.Add(Me.grdRBBillHeader)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Name = "frmRetailBilling_Bill"
        Me.ShowInTaskbar = False
        Me.Text = "Retail Billing - Bill"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.UltraTabPageControl1.ResumeLayout(False)
        CType(Me.grdRBDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl2.ResumeLayout(False)
        CType(Me.grdBillOthers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uegbRBBillSearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uegbRBBillSearch.ResumeLayout(False)
        Me.uegbpRBBillSearch.ResumeLayout(False)
        Me.uegbpRBBillSearch.PerformLayout()
        CType(Me.grdRBBillHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.epRBBill, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tsRBBill.ResumeLayout(False)
        Me.tsRBBill.PerformLayout()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbDetails.ResumeLayout(False)
        Me.ugbDetails.PerformLayout()
        CType(Me.utcRB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.utcRB.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
