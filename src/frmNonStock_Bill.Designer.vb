Namespace Organizer
Partial Class frmNonStock_Bill
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.epNSBill = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.tsNSBill = New System.Windows.Forms.ToolStrip
        Me.tsbNew = New System.Windows.Forms.ToolStripButton
        Me.tssNew = New System.Windows.Forms.ToolStripSeparator
        Me.tsbSave = New System.Windows.Forms.ToolStripButton
        Me.tssSave = New System.Windows.Forms.ToolStripSeparator
        Me.tsbPrint = New System.Windows.Forms.ToolStripButton
        Me.tssDelete = New System.Windows.Forms.ToolStripSeparator
        Me.tsbSavePrint = New System.Windows.Forms.ToolStripButton
        Me.tssSavePrint = New System.Windows.Forms.ToolStripSeparator
        Me.tsbDelete = New System.Windows.Forms.ToolStripButton
        Me.tssClose = New System.Windows.Forms.ToolStripSeparator
        Me.tsbClose = New System.Windows.Forms.ToolStripButton
        Me.tsbnonbill = New System.Windows.Forms.ToolStripButton
        Me.uegbNSBillSearch = New Infragistics.Win.Misc.UltraExpandableGroupBox
        Me.uegbpNSBillSearch = New Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
        Me.dtpSBillDate = New System.Windows.Forms.DateTimePicker
        Me.lblSBillDate = New System.Windows.Forms.Label
        Me.btnShowAll = New System.Windows.Forms.Button
        Me.btnSearch = New System.Windows.Forms.Button
        Me.lblSBillngName = New System.Windows.Forms.Label
        Me.txtSBillingName = New System.Windows.Forms.TextBox
        Me.lblCancelRemarks = New System.Windows.Forms.Label
        Me.lblCancelTitle = New System.Windows.Forms.Label
        Me.btnCancelNSBill = New System.Windows.Forms.Button
        Me.lblBillSeries = New System.Windows.Forms.Label
        Me.txtBillSeries = New System.Windows.Forms.TextBox
        Me.lblBillDate = New System.Windows.Forms.Label
        Me.dtpNSBillDate = New System.Windows.Forms.DateTimePicker
        Me.lblBillingAddress = New System.Windows.Forms.Label
        Me.lblBillingName = New System.Windows.Forms.Label
        Me.lblDCNumber = New System.Windows.Forms.Label
        Me.lblLBBillNo = New System.Windows.Forms.Label
        Me.txtBillingAddress = New System.Windows.Forms.TextBox
        Me.txtBillingName = New System.Windows.Forms.TextBox
        Me.cboDCNumber = New System.Windows.Forms.ComboBox
        Me.txtNSBillNo = New System.Windows.Forms.TextBox
        Me.grdNSBillHeader = New System.Windows.Forms.DataGridView
        Me.grdNSBDetails = New System.Windows.Forms.DataGridView
        Me.lblItemBill = New System.Windows.Forms.Label
        Me.btnTermsAndCondition = New System.Windows.Forms.Button
        Me.btnTax = New System.Windows.Forms.Button
        Me.lblFinalAmount = New System.Windows.Forms.Label
        Me.lblTaxAmount = New System.Windows.Forms.Label
        Me.lblTotal = New System.Windows.Forms.Label
        Me.txtBilledAmount = New System.Windows.Forms.TextBox
        Me.txtTaxAmount = New System.Windows.Forms.TextBox
        Me.txtGrossTotal = New System.Windows.Forms.TextBox
        Me.lblTrialCount = New System.Windows.Forms.Label
        Me.ugbDetails = New Infragistics.Win.Misc.UltraGroupBox
        Me.lblDisplay = New System.Windows.Forms.Label
        Me.lblProDet = New System.Windows.Forms.Label
        Me.lblEmo = New System.Windows.Forms.Label
        Me.ttnonstockbill = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.epNSBill, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tsNSBill.SuspendLayout()
        CType(Me.uegbNSBillSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uegbNSBillSearch.SuspendLayout()
        Me.uegbpNSBillSearch.SuspendLayout()
        CType(Me.grdNSBillHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdNSBDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbDetails.SuspendLayout()
        Me.SuspendLayout()
        '
        'epNSBill
        '
        Me.epNSBill.ContainerControl = Me
        '
        'tsNSBill
        '
        Me.tsNSBill.BackColor = System.Drawing.Color.White
        Me.tsNSBill.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsNSBill.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbNew, Me.tssNew, Me.tsbSave, Me.tssSave, Me.tsbPrint, Me.tssDelete, Me.tsbSavePrint, Me.tssSavePrint, Me.tsbDelete, Me.tssClose, Me.tsbClose, Me.tsbnonbill})
        Me.tsNSBill.Location = New System.Drawing.Point(0, 0)
        Me.tsNSBill.Name = "tsNSBill"
        Me.tsNSBill.Size = New System.Drawing.Size(1028, 36)
        Me.tsNSBill.TabIndex = 184
        Me.tsNSBill.Text = "Parameter"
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
        'tsbnonbill
        '
        Me.tsbnonbill.Image = My.Resources.Resources.cancel
        Me.tsbnonbill.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbnonbill.Name = "tsbnonbill"
        Me.tsbnonbill.Size = New System.Drawing.Size(58, 33)
        Me.tsbnonbill.Text = "Cancel Bill"
        Me.tsbnonbill.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'uegbNSBillSearch
        '
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.White
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance1.BorderColor = System.Drawing.Color.Silver
        Me.uegbNSBillSearch.Appearance = Appearance1
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.White
        Appearance2.BorderColor = System.Drawing.Color.Silver
        Me.uegbNSBillSearch.ContentAreaAppearance = Appearance2
        Me.uegbNSBillSearch.Controls.Add(Me.uegbpNSBillSearch)
        Me.uegbNSBillSearch.Expanded = False
        Me.uegbNSBillSearch.ExpandedSize = New System.Drawing.Size(277, 163)
        Me.uegbNSBillSearch.ExpansionIndicatorCollapsed = My.Resources.Resources.search
        Me.uegbNSBillSearch.ExpansionIndicatorExpanded = My.Resources.Resources.search
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance4.BorderColor = System.Drawing.Color.DarkGray
        Appearance4.ForeColor = System.Drawing.Color.Black
        Me.uegbNSBillSearch.HeaderAppearance = Appearance4
        Me.uegbNSBillSearch.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.WindowsVista
        Me.uegbNSBillSearch.HeaderClickAction = Infragistics.Win.Misc.GroupBoxHeaderClickAction.ToggleExpansion
        Appearance5.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        Appearance5.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance5.BorderColor = System.Drawing.Color.DarkGray
        Appearance5.FontData.BoldAsString = "False"
        Appearance5.ForeColor = System.Drawing.Color.White
        Me.uegbNSBillSearch.HeaderCollapsedAppearance = Appearance5
        Appearance6.BackColor = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance6.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(117, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop50
        Appearance6.BorderColor = System.Drawing.Color.DarkGray
        Appearance6.FontData.BoldAsString = "False"
        Appearance6.ForeColor = System.Drawing.Color.White
        Me.uegbNSBillSearch.HeaderExpandedAppearance = Appearance6
        Appearance7.ForeColor = System.Drawing.Color.Gainsboro
        Me.uegbNSBillSearch.HeaderHotTrackingAppearance = Appearance7
        Me.uegbNSBillSearch.Location = New System.Drawing.Point(739, 107)
        Me.uegbNSBillSearch.Name = "uegbNSBillSearch"
        Me.uegbNSBillSearch.Size = New System.Drawing.Size(277, 28)
        Me.uegbNSBillSearch.TabIndex = 9
        Me.uegbNSBillSearch.Text = "Search"
        Me.uegbNSBillSearch.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'uegbpNSBillSearch
        '
        Me.uegbpNSBillSearch.Controls.Add(Me.dtpSBillDate)
        Me.uegbpNSBillSearch.Controls.Add(Me.lblSBillDate)
        Me.uegbpNSBillSearch.Controls.Add(Me.btnShowAll)
        Me.uegbpNSBillSearch.Controls.Add(Me.btnSearch)
        Me.uegbpNSBillSearch.Controls.Add(Me.lblSBillngName)
        Me.uegbpNSBillSearch.Controls.Add(Me.txtSBillingName)
        Me.uegbpNSBillSearch.Location = New System.Drawing.Point(-10000, -10000)
        Me.uegbpNSBillSearch.Name = "uegbpNSBillSearch"
        Me.uegbpNSBillSearch.Size = New System.Drawing.Size(248, 158)
        Me.uegbpNSBillSearch.TabIndex = 0
        Me.uegbpNSBillSearch.Visible = False
        '
        'dtpSBillDate
        '
        Me.dtpSBillDate.Checked = False
        Me.dtpSBillDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpSBillDate.Location = New System.Drawing.Point(85, 16)
        Me.dtpSBillDate.Name = "dtpSBillDate"
        Me.dtpSBillDate.ShowCheckBox = True
        Me.dtpSBillDate.Size = New System.Drawing.Size(98, 21)
        Me.dtpSBillDate.TabIndex = 10
        '
        'lblSBillDate
        '
        Me.lblSBillDate.AutoSize = True
        Me.lblSBillDate.BackColor = System.Drawing.Color.Transparent
        Me.lblSBillDate.Location = New System.Drawing.Point(12, 20)
        Me.lblSBillDate.Name = "lblSBillDate"
        Me.lblSBillDate.Size = New System.Drawing.Size(45, 13)
        Me.lblSBillDate.TabIndex = 27
        Me.lblSBillDate.Text = "Bill Date"
        '
        'btnShowAll
        '
        Me.btnShowAll.Location = New System.Drawing.Point(170, 93)
        Me.btnShowAll.Name = "btnShowAll"
        Me.btnShowAll.Size = New System.Drawing.Size(75, 23)
        Me.btnShowAll.TabIndex = 13
        Me.btnShowAll.Text = "Show All"
        Me.btnShowAll.UseVisualStyleBackColor = True
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(85, 93)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(75, 23)
        Me.btnSearch.TabIndex = 12
        Me.btnSearch.Text = "Search"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'lblSBillngName
        '
        Me.lblSBillngName.AutoSize = True
        Me.lblSBillngName.BackColor = System.Drawing.Color.Transparent
        Me.lblSBillngName.Location = New System.Drawing.Point(12, 54)
        Me.lblSBillngName.Name = "lblSBillngName"
        Me.lblSBillngName.Size = New System.Drawing.Size(63, 13)
        Me.lblSBillngName.TabIndex = 22
        Me.lblSBillngName.Text = "Billing Name"
        '
        'txtSBillingName
        '
        Me.txtSBillingName.ForeColor = System.Drawing.Color.Black
        Me.txtSBillingName.Location = New System.Drawing.Point(85, 51)
        Me.txtSBillingName.MaxLength = 50
        Me.txtSBillingName.Name = "txtSBillingName"
        Me.txtSBillingName.Size = New System.Drawing.Size(160, 21)
        Me.txtSBillingName.TabIndex = 11
        '
        'lblCancelRemarks
        '
        Me.lblCancelRemarks.BackColor = System.Drawing.Color.Transparent
        Me.lblCancelRemarks.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCancelRemarks.ForeColor = System.Drawing.Color.Maroon
        Me.lblCancelRemarks.Location = New System.Drawing.Point(470, 132)
        Me.lblCancelRemarks.Name = "lblCancelRemarks"
        Me.lblCancelRemarks.Size = New System.Drawing.Size(220, 71)
        Me.lblCancelRemarks.TabIndex = 201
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
        Me.lblCancelTitle.TabIndex = 200
        Me.lblCancelTitle.Text = "Bill is Cancelled"
        Me.lblCancelTitle.Visible = False
        '
        'btnCancelNSBill
        '
        Me.btnCancelNSBill.BackColor = System.Drawing.Color.Transparent
        Me.btnCancelNSBill.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancelNSBill.Location = New System.Drawing.Point(487, 7)
        Me.btnCancelNSBill.Name = "btnCancelNSBill"
        Me.btnCancelNSBill.Size = New System.Drawing.Size(91, 23)
        Me.btnCancelNSBill.TabIndex = 14
        Me.btnCancelNSBill.Text = "Cancel Bill"
        Me.btnCancelNSBill.UseVisualStyleBackColor = False
        Me.btnCancelNSBill.Visible = False
        '
        'lblBillSeries
        '
        Me.lblBillSeries.AutoSize = True
        Me.lblBillSeries.BackColor = System.Drawing.Color.Transparent
        Me.lblBillSeries.Location = New System.Drawing.Point(396, 262)
        Me.lblBillSeries.Name = "lblBillSeries"
        Me.lblBillSeries.Size = New System.Drawing.Size(68, 13)
        Me.lblBillSeries.TabIndex = 198
        Me.lblBillSeries.Text = "# Bill Series*"
        '
        'txtBillSeries
        '
        Me.txtBillSeries.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBillSeries.Location = New System.Drawing.Point(470, 259)
        Me.txtBillSeries.MaxLength = 50
        Me.txtBillSeries.Name = "txtBillSeries"
        Me.txtBillSeries.Size = New System.Drawing.Size(108, 21)
        Me.txtBillSeries.TabIndex = 2
        '
        'lblBillDate
        '
        Me.lblBillDate.AutoSize = True
        Me.lblBillDate.BackColor = System.Drawing.Color.Transparent
        Me.lblBillDate.Location = New System.Drawing.Point(199, 262)
        Me.lblBillDate.Name = "lblBillDate"
        Me.lblBillDate.Size = New System.Drawing.Size(45, 13)
        Me.lblBillDate.TabIndex = 196
        Me.lblBillDate.Text = "Bill Date"
        '
        'dtpNSBillDate
        '
        Me.dtpNSBillDate.Checked = False
        Me.dtpNSBillDate.CustomFormat = ""
        Me.dtpNSBillDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpNSBillDate.Location = New System.Drawing.Point(250, 258)
        Me.dtpNSBillDate.Name = "dtpNSBillDate"
        Me.dtpNSBillDate.Size = New System.Drawing.Size(101, 21)
        Me.dtpNSBillDate.TabIndex = 2
        '
        'lblBillingAddress
        '
        Me.lblBillingAddress.AutoSize = True
        Me.lblBillingAddress.BackColor = System.Drawing.Color.Transparent
        Me.lblBillingAddress.Location = New System.Drawing.Point(12, 357)
        Me.lblBillingAddress.Name = "lblBillingAddress"
        Me.lblBillingAddress.Size = New System.Drawing.Size(84, 13)
        Me.lblBillingAddress.TabIndex = 195
        Me.lblBillingAddress.Text = "Billing Address *"
        '
        'lblBillingName
        '
        Me.lblBillingName.AutoSize = True
        Me.lblBillingName.BackColor = System.Drawing.Color.Transparent
        Me.lblBillingName.Location = New System.Drawing.Point(12, 325)
        Me.lblBillingName.Name = "lblBillingName"
        Me.lblBillingName.Size = New System.Drawing.Size(72, 13)
        Me.lblBillingName.TabIndex = 194
        Me.lblBillingName.Text = "Billing Name *"
        '
        'lblDCNumber
        '
        Me.lblDCNumber.AutoSize = True
        Me.lblDCNumber.BackColor = System.Drawing.Color.Transparent
        Me.lblDCNumber.Location = New System.Drawing.Point(12, 292)
        Me.lblDCNumber.Name = "lblDCNumber"
        Me.lblDCNumber.Size = New System.Drawing.Size(113, 13)
        Me.lblDCNumber.TabIndex = 193
        Me.lblDCNumber.Text = "Delivery Challan No. *"
        '
        'lblLBBillNo
        '
        Me.lblLBBillNo.AutoSize = True
        Me.lblLBBillNo.BackColor = System.Drawing.Color.Transparent
        Me.lblLBBillNo.Location = New System.Drawing.Point(12, 262)
        Me.lblLBBillNo.Name = "lblLBBillNo"
        Me.lblLBBillNo.Size = New System.Drawing.Size(39, 13)
        Me.lblLBBillNo.TabIndex = 192
        Me.lblLBBillNo.Text = "Bill No."
        '
        'txtBillingAddress
        '
        Me.txtBillingAddress.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBillingAddress.Location = New System.Drawing.Point(127, 354)
        Me.txtBillingAddress.MaxLength = 255
        Me.txtBillingAddress.Multiline = True
        Me.txtBillingAddress.Name = "txtBillingAddress"
        Me.txtBillingAddress.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtBillingAddress.Size = New System.Drawing.Size(224, 65)
        Me.txtBillingAddress.TabIndex = 5
        Me.ttnonstockbill.SetToolTip(Me.txtBillingAddress, "Enter billing address")
        '
        'txtBillingName
        '
        Me.txtBillingName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBillingName.Location = New System.Drawing.Point(127, 322)
        Me.txtBillingName.MaxLength = 50
        Me.txtBillingName.Name = "txtBillingName"
        Me.txtBillingName.Size = New System.Drawing.Size(224, 21)
        Me.txtBillingName.TabIndex = 4
        Me.ttnonstockbill.SetToolTip(Me.txtBillingName, "Enter Billing Name")
        '
        'cboDCNumber
        '
        Me.cboDCNumber.FormattingEnabled = True
        Me.cboDCNumber.Location = New System.Drawing.Point(127, 289)
        Me.cboDCNumber.Name = "cboDCNumber"
        Me.cboDCNumber.Size = New System.Drawing.Size(224, 21)
        Me.cboDCNumber.TabIndex = 3
        Me.ttnonstockbill.SetToolTip(Me.cboDCNumber, "Select Delivery challan")
        '
        'txtNSBillNo
        '
        Me.txtNSBillNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNSBillNo.Location = New System.Drawing.Point(127, 259)
        Me.txtNSBillNo.MaxLength = 15
        Me.txtNSBillNo.Name = "txtNSBillNo"
        Me.txtNSBillNo.Size = New System.Drawing.Size(72, 21)
        Me.txtNSBillNo.TabIndex = 1
        Me.txtNSBillNo.Text = "<<NEW>>"
        '
        'grdNSBillHeader
        '
        Me.grdNSBillHeader.AllowUserToAddRows = False
        Me.grdNSBillHeader.AllowUserToDeleteRows = False
        Me.grdNSBillHeader.AllowUserToOrderColumns = True
        Me.grdNSBillHeader.AllowUserToResizeRows = False
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.grdNSBillHeader.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdNSBillHeader.BackgroundColor = System.Drawing.Color.White
        Me.grdNSBillHeader.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdNSBillHeader.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdNSBillHeader.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdNSBillHeader.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grdNSBillHeader.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdNSBillHeader.EnableHeadersVisualStyles = False
        Me.grdNSBillHeader.GridColor = System.Drawing.Color.Gray
        Me.grdNSBillHeader.Location = New System.Drawing.Point(12, 107)
        Me.grdNSBillHeader.MultiSelect = False
        Me.grdNSBillHeader.Name = "grdNSBillHeader"
        Me.grdNSBillHeader.ReadOnly = True
        Me.grdNSBillHeader.RowHeadersVisible = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        Me.grdNSBillHeader.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.grdNSBillHeader.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdNSBillHeader.Size = New System.Drawing.Size(452, 132)
        Me.grdNSBillHeader.StandardTab = True
        Me.grdNSBillHeader.TabIndex = 0
        Me.grdNSBillHeader.TabStop = False
        '
        'grdNSBDetails
        '
        Me.grdNSBDetails.AllowUserToAddRows = False
        Me.grdNSBDetails.AllowUserToDeleteRows = False
        Me.grdNSBDetails.AllowUserToOrderColumns = True
        Me.grdNSBDetails.AllowUserToResizeRows = False
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        Me.grdNSBDetails.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.grdNSBDetails.BackgroundColor = System.Drawing.Color.White
        Me.grdNSBDetails.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdNSBDetails.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdNSBDetails.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdNSBDetails.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.grdNSBDetails.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdNSBDetails.EnableHeadersVisualStyles = False
        Me.grdNSBDetails.GridColor = System.Drawing.Color.Gray
        Me.grdNSBDetails.Location = New System.Drawing.Point(12, 453)
        Me.grdNSBDetails.MultiSelect = False
        Me.grdNSBDetails.Name = "grdNSBDetails"
        Me.grdNSBDetails.ReadOnly = True
        Me.grdNSBDetails.RowHeadersVisible = False
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.Black
        Me.grdNSBDetails.RowsDefaultCellStyle = DataGridViewCellStyle6
        Me.grdNSBDetails.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdNSBDetails.Size = New System.Drawing.Size(493, 132)
        Me.grdNSBDetails.TabIndex = 204
        Me.grdNSBDetails.TabStop = False
        '
        'lblItemBill
        '
        Me.lblItemBill.BackColor = System.Drawing.Color.Transparent
        Me.lblItemBill.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblItemBill.Location = New System.Drawing.Point(12, 432)
        Me.lblItemBill.Name = "lblItemBill"
        Me.lblItemBill.Size = New System.Drawing.Size(493, 18)
        Me.lblItemBill.TabIndex = 203
        Me.lblItemBill.Text = "Select Items for Billing"
        '
        'btnTermsAndCondition
        '
        Me.btnTermsAndCondition.BackColor = System.Drawing.Color.Transparent
        Me.btnTermsAndCondition.Location = New System.Drawing.Point(18, 591)
        Me.btnTermsAndCondition.Name = "btnTermsAndCondition"
        Me.btnTermsAndCondition.Size = New System.Drawing.Size(176, 23)
        Me.btnTermsAndCondition.TabIndex = 6
        Me.btnTermsAndCondition.Text = "Terms and Conditions"
        Me.ttnonstockbill.SetToolTip(Me.btnTermsAndCondition, "Go To Terms and Conditions")
        Me.btnTermsAndCondition.UseVisualStyleBackColor = False
        '
        'btnTax
        '
        Me.btnTax.BackColor = System.Drawing.Color.Transparent
        Me.btnTax.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTax.Location = New System.Drawing.Point(531, 618)
        Me.btnTax.Name = "btnTax"
        Me.btnTax.Size = New System.Drawing.Size(30, 23)
        Me.btnTax.TabIndex = 7
        Me.btnTax.Text = "..."
        Me.ttnonstockbill.SetToolTip(Me.btnTax, "Go to Tax Details")
        Me.btnTax.UseVisualStyleBackColor = False
        '
        'lblFinalAmount
        '
        Me.lblFinalAmount.AutoSize = True
        Me.lblFinalAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblFinalAmount.Location = New System.Drawing.Point(331, 650)
        Me.lblFinalAmount.Name = "lblFinalAmount"
        Me.lblFinalAmount.Size = New System.Drawing.Size(64, 13)
        Me.lblFinalAmount.TabIndex = 210
        Me.lblFinalAmount.Text = "Net Amount"
        '
        'lblTaxAmount
        '
        Me.lblTaxAmount.AutoSize = True
        Me.lblTaxAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblTaxAmount.Location = New System.Drawing.Point(331, 623)
        Me.lblTaxAmount.Name = "lblTaxAmount"
        Me.lblTaxAmount.Size = New System.Drawing.Size(65, 13)
        Me.lblTaxAmount.TabIndex = 209
        Me.lblTaxAmount.Text = "Tax Amount"
        '
        'lblTotal
        '
        Me.lblTotal.AutoSize = True
        Me.lblTotal.BackColor = System.Drawing.Color.Transparent
        Me.lblTotal.Location = New System.Drawing.Point(331, 596)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(74, 13)
        Me.lblTotal.TabIndex = 208
        Me.lblTotal.Text = "Gross Amount"
        '
        'txtBilledAmount
        '
        Me.txtBilledAmount.BackColor = System.Drawing.Color.Gainsboro
        Me.txtBilledAmount.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBilledAmount.ForeColor = System.Drawing.Color.Black
        Me.txtBilledAmount.Location = New System.Drawing.Point(411, 647)
        Me.txtBilledAmount.MaxLength = 100
        Me.txtBilledAmount.Name = "txtBilledAmount"
        Me.txtBilledAmount.ReadOnly = True
        Me.txtBilledAmount.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtBilledAmount.Size = New System.Drawing.Size(100, 21)
        Me.txtBilledAmount.TabIndex = 207
        Me.txtBilledAmount.TabStop = False
        '
        'txtTaxAmount
        '
        Me.txtTaxAmount.BackColor = System.Drawing.Color.Gainsboro
        Me.txtTaxAmount.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaxAmount.ForeColor = System.Drawing.Color.Black
        Me.txtTaxAmount.Location = New System.Drawing.Point(411, 620)
        Me.txtTaxAmount.MaxLength = 100
        Me.txtTaxAmount.Name = "txtTaxAmount"
        Me.txtTaxAmount.ReadOnly = True
        Me.txtTaxAmount.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtTaxAmount.Size = New System.Drawing.Size(100, 21)
        Me.txtTaxAmount.TabIndex = 206
        Me.txtTaxAmount.TabStop = False
        '
        'txtGrossTotal
        '
        Me.txtGrossTotal.BackColor = System.Drawing.Color.Gainsboro
        Me.txtGrossTotal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGrossTotal.ForeColor = System.Drawing.Color.Black
        Me.txtGrossTotal.Location = New System.Drawing.Point(411, 593)
        Me.txtGrossTotal.MaxLength = 100
        Me.txtGrossTotal.Name = "txtGrossTotal"
        Me.txtGrossTotal.ReadOnly = True
        Me.txtGrossTotal.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtGrossTotal.Size = New System.Drawing.Size(100, 21)
        Me.txtGrossTotal.TabIndex = 205
        Me.txtGrossTotal.TabStop = False
        '
        'lblTrialCount
        '
        Me.lblTrialCount.AutoSize = True
        Me.lblTrialCount.BackColor = System.Drawing.Color.Transparent
        Me.lblTrialCount.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTrialCount.ForeColor = System.Drawing.Color.Red
        Me.lblTrialCount.Location = New System.Drawing.Point(319, 240)
        Me.lblTrialCount.Name = "lblTrialCount"
        Me.lblTrialCount.Size = New System.Drawing.Size(145, 13)
        Me.lblTrialCount.TabIndex = 608
        Me.lblTrialCount.Text = "Trial Version Total : 0/10"
        Me.lblTrialCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblTrialCount.Visible = False
        '
        'ugbDetails
        '
        Appearance8.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(177, Byte), Integer))
        Appearance8.BackColor2 = System.Drawing.Color.White
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.GlassBottom20
        Me.ugbDetails.Appearance = Appearance8
        Me.ugbDetails.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.Rectangular3D
        Me.ugbDetails.Controls.Add(Me.lblDisplay)
        Me.ugbDetails.Controls.Add(Me.lblProDet)
        Me.ugbDetails.Controls.Add(Me.lblEmo)
        Me.ugbDetails.Dock = System.Windows.Forms.DockStyle.Top
        Appearance9.BackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ugbDetails.HeaderAppearance = Appearance9
        Me.ugbDetails.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded1
        Me.ugbDetails.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.LeftOutsideBorder
        Me.ugbDetails.Location = New System.Drawing.Point(0, 36)
        Me.ugbDetails.Name = "ugbDetails"
        Me.ugbDetails.Size = New System.Drawing.Size(1028, 58)
        Me.ugbDetails.TabIndex = 1014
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
        Me.lblProDet.Location = New System.Drawing.Point(164, 11)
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
        Me.lblEmo.Size = New System.Drawing.Size(155, 32)
        Me.lblEmo.TabIndex = 664
        Me.lblEmo.Text = "Non-Stock"
        '
        'frmNonStock_Bill
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1028, 746)
        Me.Controls.Add(Me.ugbDetails)
        Me.Controls.Add(Me.lblTrialCount)
        Me.Controls.Add(Me.btnTermsAndCondition)
        Me.Controls.Add(Me.btnTax)
        Me.Controls.Add(Me.lblFinalAmount)
        Me.Controls.Add(Me.lblTaxAmount)
        Me.Controls.Add(Me.lblTotal)
        Me.Controls.Add(Me.txtBilledAmount)
        Me.Controls.Add(Me.txtTaxAmount)
        Me.Controls.Add(Me.txtGrossTotal)
        Me.Controls.Add(Me.grdNSBDetails)
        Me.Controls.Add(Me.lblItemBill)
        Me.Controls.Add(Me.uegbNSBillSearch)
        Me.Controls.Add(Me.lblCancelRemarks)
        Me.Controls.Add(Me.lblCancelTitle)
        Me.Controls.Add(Me.btnCancelNSBill)
        Me.Controls.Add(Me.lblBillSeries)
        Me.Controls.Add(Me.txtBillSeries)
        Me.Controls.Add(Me.lblBillDate)
        Me.Controls.Add(Me.dtpNSBillDate)
        Me.Controls.Add(Me.lblBillingAddress)
        Me.Controls.Add(Me.lblBillingName)
        Me.Controls.Add(Me.lblDCNumber)
        Me.Controls.Add(Me.lblLBBillNo)
        Me.Controls.Add(Me.txtBillingAddress)
        Me.Controls.Add(Me.txtBillingName)
        Me.Controls.Add(Me.cboDCNumber)
        Me.Controls.Add(Me.txtNSBillNo)
        Me.Controls.Add(Me.grdNSBillHeader)
        Me.Controls.Add(Me.tsNSBill)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Name = "frmNonStock_Bill"
        Me.ShowInTaskbar = False
        Me.Text = "Non Stock - Bill"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.epNSBill, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tsNSBill.ResumeLayout(False)
        Me.tsNSBill.PerformLayout()
        CType(Me.uegbNSBillSearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uegbNSBillSearch.ResumeLayout(False)
        Me.uegbpNSBillSearch.ResumeLayout(False)
        Me.uegbpNSBillSearch.PerformLayout()
        CType(Me.grdNSBillHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdNSBDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbDetails.ResumeLayout(False)
        Me.ugbDetails.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
