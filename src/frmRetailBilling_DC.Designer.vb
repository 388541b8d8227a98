Namespace Organizer
Partial Class frmRetailBilling_DC
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DataGridViewCellStyle48 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle49 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle46 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle47 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle50 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle51 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.uegbRBDCSearch = New Infragistics.Win.Misc.UltraExpandableGroupBox()
        Me.uegbpLBDCSearch = New Infragistics.Win.Misc.UltraExpandableGroupBoxPanel()
        Me.dtpSDCDate = New System.Windows.Forms.DateTimePicker()
        Me.lblSDCDate = New System.Windows.Forms.Label()
        Me.btnShowAll = New System.Windows.Forms.Button()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.lblSDeliveryName = New System.Windows.Forms.Label()
        Me.txtSDeliveryName = New System.Windows.Forms.TextBox()
        Me.lblCancelRemarks = New System.Windows.Forms.Label()
        Me.lblCancelTitle = New System.Windows.Forms.Label()
        Me.dtpRBDCDate = New System.Windows.Forms.DateTimePicker()
        Me.lblFrom = New System.Windows.Forms.Label()
        Me.epRBDC = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.btnCancelRBDC = New System.Windows.Forms.Button()
        Me.lblDCDate = New System.Windows.Forms.Label()
        Me.lblDocThrough = New System.Windows.Forms.Label()
        Me.lblThrough = New System.Windows.Forms.Label()
        Me.lblDispatch = New System.Windows.Forms.Label()
        Me.txtFrom = New System.Windows.Forms.TextBox()
        Me.txtDocThrough = New System.Windows.Forms.TextBox()
        Me.txtThrough = New System.Windows.Forms.TextBox()
        Me.txtDispathTo = New System.Windows.Forms.TextBox()
        Me.lblDCSeries = New System.Windows.Forms.Label()
        Me.txtDCSeries = New System.Windows.Forms.TextBox()
        Me.lblBillingAddress = New System.Windows.Forms.Label()
        Me.lblDeliveryName = New System.Windows.Forms.Label()
        Me.lblPONumber = New System.Windows.Forms.Label()
        Me.lblDCNo = New System.Windows.Forms.Label()
        Me.txtDeliveryAddress = New System.Windows.Forms.TextBox()
        Me.txtDeliveryName = New System.Windows.Forms.TextBox()
        Me.cboPONumber = New System.Windows.Forms.ComboBox()
        Me.txtRBDCNo = New System.Windows.Forms.TextBox()
        Me.lblDCDetails = New System.Windows.Forms.Label()
        Me.grdRBDCdetails = New System.Windows.Forms.DataGridView()
        Me.grdRBDCHeader = New System.Windows.Forms.DataGridView()
        Me.tsRBDC = New System.Windows.Forms.ToolStrip()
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
        Me.tsbrbcanceldc = New System.Windows.Forms.ToolStripButton()
        Me.lblTrialCount = New System.Windows.Forms.Label()
        Me.ugbDetails = New Infragistics.Win.Misc.UltraGroupBox()
        Me.lblDisplay = New System.Windows.Forms.Label()
        Me.lblProDet = New System.Windows.Forms.Label()
        Me.lblEmo = New System.Windows.Forms.Label()
        Me.ttrbdc = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.uegbRBDCSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uegbRBDCSearch.SuspendLayout()
        Me.uegbpLBDCSearch.SuspendLayout()
        CType(Me.epRBDC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdRBDCdetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdRBDCHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tsRBDC.SuspendLayout()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbDetails.SuspendLayout()
        Me.SuspendLayout()
        '
        'uegbRBDCSearch
        '
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.White
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance1.BorderColor = System.Drawing.Color.Silver
        Me.uegbRBDCSearch.Appearance = Appearance1
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.White
        Appearance2.BorderColor = System.Drawing.Color.Silver
        Me.uegbRBDCSearch.ContentAreaAppearance = Appearance2
        Me.uegbRBDCSearch.Controls.Add(Me.uegbpLBDCSearch)
        Me.uegbRBDCSearch.Expanded = False
        Me.uegbRBDCSearch.ExpandedSize = New System.Drawing.Size(277, 149)
        Me.uegbRBDCSearch.ExpansionIndicatorCollapsed = Global.My.Resources.Resources.search
        Me.uegbRBDCSearch.ExpansionIndicatorExpanded = Global.My.Resources.Resources.search
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.Circular
        Appearance11.BorderColor = System.Drawing.Color.DarkGray
        Appearance11.ForeColor = System.Drawing.Color.Black
        Me.uegbRBDCSearch.HeaderAppearance = Appearance11
        Me.uegbRBDCSearch.HeaderBorderStyle = CType(15, Infragistics.Win.UIElementBorderStyle)
        Me.uegbRBDCSearch.HeaderClickAction = Infragistics.Win.Misc.GroupBoxHeaderClickAction.ToggleExpansion
        Appearance14.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        Appearance14.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance14.BorderColor = System.Drawing.Color.DarkGray
        Appearance14.FontData.BoldAsString = "False"
        Appearance14.ForeColor = System.Drawing.Color.White
        Me.uegbRBDCSearch.HeaderCollapsedAppearance = Appearance14
        Appearance15.BackColor = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance15.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(117, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop50
        Appearance15.BorderColor = System.Drawing.Color.DarkGray
        Appearance15.FontData.BoldAsString = "False"
        Appearance15.ForeColor = System.Drawing.Color.White
        Me.uegbRBDCSearch.HeaderExpandedAppearance = Appearance15
        Appearance23.ForeColor = System.Drawing.Color.Gainsboro
        Me.uegbRBDCSearch.HeaderHotTrackingAppearance = Appearance23
        Me.uegbRBDCSearch.Location = New System.Drawing.Point(739, 120)
        Me.uegbRBDCSearch.Name = "uegbRBDCSearch"
        Me.uegbRBDCSearch.Size = New System.Drawing.Size(277, 28)
        Me.uegbRBDCSearch.TabIndex = 145
        Me.uegbRBDCSearch.Text = "Search"
        Me.uegbRBDCSearch.ViewStyle = CType(3, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'uegbpLBDCSearch
        '
        Me.uegbpLBDCSearch.Controls.Add(Me.dtpSDCDate)
        Me.uegbpLBDCSearch.Controls.Add(Me.lblSDCDate)
        Me.uegbpLBDCSearch.Controls.Add(Me.btnShowAll)
        Me.uegbpLBDCSearch.Controls.Add(Me.btnSearch)
        Me.uegbpLBDCSearch.Controls.Add(Me.lblSDeliveryName)
        Me.uegbpLBDCSearch.Controls.Add(Me.txtSDeliveryName)
        Me.uegbpLBDCSearch.Location = New System.Drawing.Point(-10000, -10000)
        Me.uegbpLBDCSearch.Name = "uegbpLBDCSearch"
        Me.uegbpLBDCSearch.Size = New System.Drawing.Size(248, 158)
        Me.uegbpLBDCSearch.TabIndex = 0
        Me.uegbpLBDCSearch.Visible = False
        '
        'dtpSDCDate
        '
        Me.dtpSDCDate.Checked = False
        Me.dtpSDCDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpSDCDate.Location = New System.Drawing.Point(87, 16)
        Me.dtpSDCDate.Name = "dtpSDCDate"
        Me.dtpSDCDate.ShowCheckBox = True
        Me.dtpSDCDate.Size = New System.Drawing.Size(98, 21)
        Me.dtpSDCDate.TabIndex = 12
        '
        'lblSDCDate
        '
        Me.lblSDCDate.AutoSize = True
        Me.lblSDCDate.BackColor = System.Drawing.Color.Transparent
        Me.lblSDCDate.Location = New System.Drawing.Point(3, 20)
        Me.lblSDCDate.Name = "lblSDCDate"
        Me.lblSDCDate.Size = New System.Drawing.Size(47, 13)
        Me.lblSDCDate.TabIndex = 27
        Me.lblSDCDate.Text = "DC Date"
        '
        'btnShowAll
        '
        Me.btnShowAll.Location = New System.Drawing.Point(172, 82)
        Me.btnShowAll.Name = "btnShowAll"
        Me.btnShowAll.Size = New System.Drawing.Size(75, 23)
        Me.btnShowAll.TabIndex = 15
        Me.btnShowAll.Text = "Show All"
        Me.btnShowAll.UseVisualStyleBackColor = True
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(87, 82)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(75, 23)
        Me.btnSearch.TabIndex = 14
        Me.btnSearch.Text = "Search"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'lblSDeliveryName
        '
        Me.lblSDeliveryName.AutoSize = True
        Me.lblSDeliveryName.BackColor = System.Drawing.Color.Transparent
        Me.lblSDeliveryName.Location = New System.Drawing.Point(3, 46)
        Me.lblSDeliveryName.Name = "lblSDeliveryName"
        Me.lblSDeliveryName.Size = New System.Drawing.Size(76, 13)
        Me.lblSDeliveryName.TabIndex = 22
        Me.lblSDeliveryName.Text = "Delivery Name"
        '
        'txtSDeliveryName
        '
        Me.txtSDeliveryName.ForeColor = System.Drawing.Color.Black
        Me.txtSDeliveryName.Location = New System.Drawing.Point(87, 43)
        Me.txtSDeliveryName.MaxLength = 50
        Me.txtSDeliveryName.Name = "txtSDeliveryName"
        Me.txtSDeliveryName.Size = New System.Drawing.Size(160, 21)
        Me.txtSDeliveryName.TabIndex = 13
        '
        'lblCancelRemarks
        '
        Me.lblCancelRemarks.BackColor = System.Drawing.Color.Transparent
        Me.lblCancelRemarks.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCancelRemarks.ForeColor = System.Drawing.Color.Maroon
        Me.lblCancelRemarks.Location = New System.Drawing.Point(470, 145)
        Me.lblCancelRemarks.Name = "lblCancelRemarks"
        Me.lblCancelRemarks.Size = New System.Drawing.Size(220, 71)
        Me.lblCancelRemarks.TabIndex = 162
        Me.lblCancelRemarks.Text = "Cancel Remarks"
        Me.lblCancelRemarks.Visible = False
        '
        'lblCancelTitle
        '
        Me.lblCancelTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblCancelTitle.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCancelTitle.ForeColor = System.Drawing.Color.Maroon
        Me.lblCancelTitle.Location = New System.Drawing.Point(470, 120)
        Me.lblCancelTitle.Name = "lblCancelTitle"
        Me.lblCancelTitle.Size = New System.Drawing.Size(210, 25)
        Me.lblCancelTitle.TabIndex = 161
        Me.lblCancelTitle.Text = "DC is Cancelled"
        Me.lblCancelTitle.Visible = False
        '
        'dtpRBDCDate
        '
        Me.dtpRBDCDate.Checked = False
        Me.dtpRBDCDate.CustomFormat = ""
        Me.dtpRBDCDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpRBDCDate.Location = New System.Drawing.Point(314, 271)
        Me.dtpRBDCDate.Name = "dtpRBDCDate"
        Me.dtpRBDCDate.Size = New System.Drawing.Size(101, 21)
        Me.dtpRBDCDate.TabIndex = 2
        '
        'lblFrom
        '
        Me.lblFrom.AutoSize = True
        Me.lblFrom.BackColor = System.Drawing.Color.Transparent
        Me.lblFrom.Location = New System.Drawing.Point(362, 434)
        Me.lblFrom.Name = "lblFrom"
        Me.lblFrom.Size = New System.Drawing.Size(31, 13)
        Me.lblFrom.TabIndex = 158
        Me.lblFrom.Text = "From"
        '
        'epRBDC
        '
        Me.epRBDC.ContainerControl = Me
        '
        'btnCancelRBDC
        '
        Me.btnCancelRBDC.BackColor = System.Drawing.Color.Transparent
        Me.btnCancelRBDC.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancelRBDC.Location = New System.Drawing.Point(496, 7)
        Me.btnCancelRBDC.Name = "btnCancelRBDC"
        Me.btnCancelRBDC.Size = New System.Drawing.Size(91, 23)
        Me.btnCancelRBDC.TabIndex = 160
        Me.btnCancelRBDC.Text = "Cancel DC"
        Me.btnCancelRBDC.UseVisualStyleBackColor = False
        Me.btnCancelRBDC.Visible = False
        '
        'lblDCDate
        '
        Me.lblDCDate.AutoSize = True
        Me.lblDCDate.BackColor = System.Drawing.Color.Transparent
        Me.lblDCDate.Location = New System.Drawing.Point(198, 275)
        Me.lblDCDate.Name = "lblDCDate"
        Me.lblDCDate.Size = New System.Drawing.Size(110, 13)
        Me.lblDCDate.TabIndex = 159
        Me.lblDCDate.Text = "Delivery Challan Date"
        '
        'lblDocThrough
        '
        Me.lblDocThrough.AutoSize = True
        Me.lblDocThrough.BackColor = System.Drawing.Color.Transparent
        Me.lblDocThrough.Location = New System.Drawing.Point(361, 401)
        Me.lblDocThrough.Name = "lblDocThrough"
        Me.lblDocThrough.Size = New System.Drawing.Size(103, 13)
        Me.lblDocThrough.TabIndex = 157
        Me.lblDocThrough.Text = "Documents Through"
        '
        'lblThrough
        '
        Me.lblThrough.AutoSize = True
        Me.lblThrough.BackColor = System.Drawing.Color.Transparent
        Me.lblThrough.Location = New System.Drawing.Point(361, 368)
        Me.lblThrough.Name = "lblThrough"
        Me.lblThrough.Size = New System.Drawing.Size(105, 13)
        Me.lblThrough.TabIndex = 156
        Me.lblThrough.Text = "Through (Executive)"
        '
        'lblDispatch
        '
        Me.lblDispatch.AutoSize = True
        Me.lblDispatch.BackColor = System.Drawing.Color.Transparent
        Me.lblDispatch.Location = New System.Drawing.Point(362, 336)
        Me.lblDispatch.Name = "lblDispatch"
        Me.lblDispatch.Size = New System.Drawing.Size(63, 13)
        Me.lblDispatch.TabIndex = 155
        Me.lblDispatch.Text = "Dispatch To"
        '
        'txtFrom
        '
        Me.txtFrom.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFrom.ForeColor = System.Drawing.Color.Black
        Me.txtFrom.Location = New System.Drawing.Point(473, 431)
        Me.txtFrom.MaxLength = 50
        Me.txtFrom.Name = "txtFrom"
        Me.txtFrom.Size = New System.Drawing.Size(196, 21)
        Me.txtFrom.TabIndex = 10
        Me.ttrbdc.SetToolTip(Me.txtFrom, "Enter From")
        '
        'txtDocThrough
        '
        Me.txtDocThrough.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDocThrough.ForeColor = System.Drawing.Color.Black
        Me.txtDocThrough.Location = New System.Drawing.Point(473, 398)
        Me.txtDocThrough.MaxLength = 50
        Me.txtDocThrough.Name = "txtDocThrough"
        Me.txtDocThrough.Size = New System.Drawing.Size(196, 21)
        Me.txtDocThrough.TabIndex = 9
        Me.ttrbdc.SetToolTip(Me.txtDocThrough, "Enter Documents through")
        '
        'txtThrough
        '
        Me.txtThrough.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtThrough.ForeColor = System.Drawing.Color.Black
        Me.txtThrough.Location = New System.Drawing.Point(473, 365)
        Me.txtThrough.MaxLength = 50
        Me.txtThrough.Name = "txtThrough"
        Me.txtThrough.Size = New System.Drawing.Size(196, 21)
        Me.txtThrough.TabIndex = 8
        Me.ttrbdc.SetToolTip(Me.txtThrough, "Enter through (excutive)")
        '
        'txtDispathTo
        '
        Me.txtDispathTo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDispathTo.ForeColor = System.Drawing.Color.Black
        Me.txtDispathTo.Location = New System.Drawing.Point(473, 333)
        Me.txtDispathTo.MaxLength = 50
        Me.txtDispathTo.Name = "txtDispathTo"
        Me.txtDispathTo.Size = New System.Drawing.Size(196, 21)
        Me.txtDispathTo.TabIndex = 7
        Me.ttrbdc.SetToolTip(Me.txtDispathTo, "Enter dispatch to")
        '
        'lblDCSeries
        '
        Me.lblDCSeries.AutoSize = True
        Me.lblDCSeries.BackColor = System.Drawing.Color.Transparent
        Me.lblDCSeries.Location = New System.Drawing.Point(362, 303)
        Me.lblDCSeries.Name = "lblDCSeries"
        Me.lblDCSeries.Size = New System.Drawing.Size(73, 13)
        Me.lblDCSeries.TabIndex = 154
        Me.lblDCSeries.Text = "# DC Series *"
        '
        'txtDCSeries
        '
        Me.txtDCSeries.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDCSeries.ForeColor = System.Drawing.Color.Black
        Me.txtDCSeries.Location = New System.Drawing.Point(473, 300)
        Me.txtDCSeries.MaxLength = 50
        Me.txtDCSeries.Name = "txtDCSeries"
        Me.txtDCSeries.Size = New System.Drawing.Size(196, 21)
        Me.txtDCSeries.TabIndex = 6
        '
        'lblBillingAddress
        '
        Me.lblBillingAddress.AutoSize = True
        Me.lblBillingAddress.BackColor = System.Drawing.Color.Transparent
        Me.lblBillingAddress.Location = New System.Drawing.Point(12, 368)
        Me.lblBillingAddress.Name = "lblBillingAddress"
        Me.lblBillingAddress.Size = New System.Drawing.Size(97, 13)
        Me.lblBillingAddress.TabIndex = 153
        Me.lblBillingAddress.Text = "Delivery Address *"
        '
        'lblDeliveryName
        '
        Me.lblDeliveryName.AutoSize = True
        Me.lblDeliveryName.BackColor = System.Drawing.Color.Transparent
        Me.lblDeliveryName.Location = New System.Drawing.Point(12, 336)
        Me.lblDeliveryName.Name = "lblDeliveryName"
        Me.lblDeliveryName.Size = New System.Drawing.Size(85, 13)
        Me.lblDeliveryName.TabIndex = 152
        Me.lblDeliveryName.Text = "Delivery Name *"
        '
        'lblPONumber
        '
        Me.lblPONumber.AutoSize = True
        Me.lblPONumber.BackColor = System.Drawing.Color.Transparent
        Me.lblPONumber.Location = New System.Drawing.Point(12, 303)
        Me.lblPONumber.Name = "lblPONumber"
        Me.lblPONumber.Size = New System.Drawing.Size(107, 13)
        Me.lblPONumber.TabIndex = 151
        Me.lblPONumber.Text = "Purchase Order No *"
        '
        'lblDCNo
        '
        Me.lblDCNo.AutoSize = True
        Me.lblDCNo.BackColor = System.Drawing.Color.Transparent
        Me.lblDCNo.Location = New System.Drawing.Point(12, 275)
        Me.lblDCNo.Name = "lblDCNo"
        Me.lblDCNo.Size = New System.Drawing.Size(104, 13)
        Me.lblDCNo.TabIndex = 150
        Me.lblDCNo.Text = "Delivery Challan No."
        '
        'txtDeliveryAddress
        '
        Me.txtDeliveryAddress.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDeliveryAddress.ForeColor = System.Drawing.Color.Black
        Me.txtDeliveryAddress.Location = New System.Drawing.Point(122, 365)
        Me.txtDeliveryAddress.MaxLength = 255
        Me.txtDeliveryAddress.Multiline = True
        Me.txtDeliveryAddress.Name = "txtDeliveryAddress"
        Me.txtDeliveryAddress.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtDeliveryAddress.Size = New System.Drawing.Size(224, 87)
        Me.txtDeliveryAddress.TabIndex = 5
        Me.ttrbdc.SetToolTip(Me.txtDeliveryAddress, "Enter Delivery address")
        '
        'txtDeliveryName
        '
        Me.txtDeliveryName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDeliveryName.ForeColor = System.Drawing.Color.Black
        Me.txtDeliveryName.Location = New System.Drawing.Point(122, 333)
        Me.txtDeliveryName.MaxLength = 50
        Me.txtDeliveryName.Name = "txtDeliveryName"
        Me.txtDeliveryName.Size = New System.Drawing.Size(224, 21)
        Me.txtDeliveryName.TabIndex = 4
        Me.ttrbdc.SetToolTip(Me.txtDeliveryName, "Enter Delivery name")
        '
        'cboPONumber
        '
        Me.cboPONumber.ForeColor = System.Drawing.Color.Black
        Me.cboPONumber.FormattingEnabled = True
        Me.cboPONumber.Location = New System.Drawing.Point(122, 300)
        Me.cboPONumber.Name = "cboPONumber"
        Me.cboPONumber.Size = New System.Drawing.Size(224, 21)
        Me.cboPONumber.TabIndex = 3
        Me.ttrbdc.SetToolTip(Me.cboPONumber, "Select Purchase order")
        '
        'txtRBDCNo
        '
        Me.txtRBDCNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRBDCNo.ForeColor = System.Drawing.Color.Black
        Me.txtRBDCNo.Location = New System.Drawing.Point(122, 272)
        Me.txtRBDCNo.MaxLength = 15
        Me.txtRBDCNo.Name = "txtRBDCNo"
        Me.txtRBDCNo.Size = New System.Drawing.Size(72, 21)
        Me.txtRBDCNo.TabIndex = 1
        Me.txtRBDCNo.Text = "<<NEW>>"
        '
        'lblDCDetails
        '
        Me.lblDCDetails.BackColor = System.Drawing.Color.Transparent
        Me.lblDCDetails.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDCDetails.Location = New System.Drawing.Point(12, 461)
        Me.lblDCDetails.Name = "lblDCDetails"
        Me.lblDCDetails.Size = New System.Drawing.Size(449, 18)
        Me.lblDCDetails.TabIndex = 149
        Me.lblDCDetails.Text = "Select Items for Delivery"
        '
        'grdRBDCdetails
        '
        Me.grdRBDCdetails.AllowUserToAddRows = False
        Me.grdRBDCdetails.AllowUserToDeleteRows = False
        Me.grdRBDCdetails.AllowUserToOrderColumns = True
        Me.grdRBDCdetails.AllowUserToResizeRows = False
        DataGridViewCellStyle48.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle48.SelectionForeColor = System.Drawing.Color.Black
        Me.grdRBDCdetails.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle48
        Me.grdRBDCdetails.BackgroundColor = System.Drawing.Color.White
        Me.grdRBDCdetails.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdRBDCdetails.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdRBDCdetails.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle49.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle49.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle49.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle49.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle49.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle49.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle49.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdRBDCdetails.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle49
        Me.grdRBDCdetails.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdRBDCdetails.EnableHeadersVisualStyles = False
        Me.grdRBDCdetails.GridColor = System.Drawing.Color.Gray
        Me.grdRBDCdetails.Location = New System.Drawing.Point(12, 482)
        Me.grdRBDCdetails.MultiSelect = False
        Me.grdRBDCdetails.Name = "grdRBDCdetails"
        Me.grdRBDCdetails.ReadOnly = True
        Me.grdRBDCdetails.RowHeadersVisible = False
        DataGridViewCellStyle50.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle50.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle50.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle50.SelectionForeColor = System.Drawing.Color.Black
        Me.grdRBDCdetails.RowsDefaultCellStyle = DataGridViewCellStyle50
        Me.grdRBDCdetails.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdRBDCdetails.Size = New System.Drawing.Size(449, 146)
        Me.grdRBDCdetails.TabIndex = 148
        Me.grdRBDCdetails.TabStop = False
        '
        'grdRBDCHeader
        '
        Me.grdRBDCHeader.AllowUserToAddRows = False
        Me.grdRBDCHeader.AllowUserToDeleteRows = False
        Me.grdRBDCHeader.AllowUserToOrderColumns = True
        Me.grdRBDCHeader.AllowUserToResizeRows = False
        DataGridViewCellStyle51.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle51.SelectionForeColor = System.Drawing.Color.Black
        Me.grdRBDCHeader.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle51
        Me.grdRBDCHeader.BackgroundColor = System.Drawing.Color.White
        Me.grdRBDCHeader.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdRBDCHeader.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdRBDCHeader.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle46.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle46.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle46.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle46.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle46.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle46.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle46.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdRBDCHeader.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle46
        Me.grdRBDCHeader.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdRBDCHeader.EnableHeadersVisualStyles = False
        Me.grdRBDCHeader.GridColor = System.Drawing.Color.Gray
        Me.grdRBDCHeader.Location = New System.Drawing.Point(12, 120)
        Me.grdRBDCHeader.MultiSelect = False
        Me.grdRBDCHeader.Name = "grdRBDCHeader"
        Me.grdRBDCHeader.ReadOnly = True
        Me.grdRBDCHeader.RowHeadersVisible = False
        DataGridViewCellStyle47.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle47.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle47.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle47.SelectionForeColor = System.Drawing.Color.Black
        Me.grdRBDCHeader.RowsDefaultCellStyle = DataGridViewCellStyle47
        Me.grdRBDCHeader.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdRBDCHeader.Size = New System.Drawing.Size(452, 132)
        Me.grdRBDCHeader.StandardTab = True
        Me.grdRBDCHeader.TabIndex = 0
        Me.grdRBDCHeader.TabStop = False
        '
        'tsRBDC
        '
        Me.tsRBDC.BackColor = System.Drawing.Color.White
        Me.tsRBDC.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsRBDC.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbNew, Me.tssNew, Me.tsbSave, Me.tssSave, Me.tsbPrint, Me.tssDelete, Me.tsbSavePrint, Me.tssSavePrint, Me.tsbDelete, Me.tssClose, Me.tsbClose, Me.tsbrbcanceldc})
        Me.tsRBDC.Location = New System.Drawing.Point(0, 0)
        Me.tsRBDC.Name = "tsRBDC"
        Me.tsRBDC.Size = New System.Drawing.Size(1028, 36)
        Me.tsRBDC.TabIndex = 143
        Me.tsRBDC.Text = "Parameter"
        '
        'tsbNew
        '
        Me.tsbNew.Image = Global.My.Resources.Resources._New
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
        Me.tsbSave.Image = Global.My.Resources.Resources.Save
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
        Me.tsbPrint.Image = Global.My.Resources.Resources.printer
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
        Me.tsbSavePrint.Image = Global.My.Resources.Resources.save_print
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
        Me.tsbDelete.Image = Global.My.Resources.Resources.Delete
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
        Me.tsbClose.Image = Global.My.Resources.Resources.Close
        Me.tsbClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbClose.Name = "tsbClose"
        Me.tsbClose.Size = New System.Drawing.Size(37, 33)
        Me.tsbClose.Text = "Close"
        Me.tsbClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tsbrbcanceldc
        '
        Me.tsbrbcanceldc.Image = Global.My.Resources.Resources.cancel
        Me.tsbrbcanceldc.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbrbcanceldc.Name = "tsbrbcanceldc"
        Me.tsbrbcanceldc.Size = New System.Drawing.Size(60, 33)
        Me.tsbrbcanceldc.Text = "Cancel DC"
        Me.tsbrbcanceldc.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'lblTrialCount
        '
        Me.lblTrialCount.AutoSize = True
        Me.lblTrialCount.BackColor = System.Drawing.Color.Transparent
        Me.lblTrialCount.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTrialCount.ForeColor = System.Drawing.Color.Red
        Me.lblTrialCount.Location = New System.Drawing.Point(319, 253)
        Me.lblTrialCount.Name = "lblTrialCount"
        Me.lblTrialCount.Size = New System.Drawing.Size(145, 13)
        Me.lblTrialCount.TabIndex = 607
        Me.lblTrialCount.Text = "Trial Version Total : 0/10"
        Me.lblTrialCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblTrialCount.Visible = False
        '
        'ugbDetails
        '
        Appearance12.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(177, Byte), Integer))
        Appearance12.BackColor2 = System.Drawing.Color.White
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.GlassBottom20
        Me.ugbDetails.Appearance = Appearance12
        Me.ugbDetails.BorderStyle = CType(4, Infragistics.Win.Misc.GroupBoxBorderStyle)
        Me.ugbDetails.Controls.Add(Me.lblDisplay)
        Me.ugbDetails.Controls.Add(Me.lblProDet)
        Me.ugbDetails.Controls.Add(Me.lblEmo)
        Me.ugbDetails.Dock = System.Windows.Forms.DockStyle.Top
        Appearance13.BackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ugbDetails.HeaderAppearance = Appearance13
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
        Me.lblProDet.Location = New System.Drawing.Point(140, 11)
        Me.lblProDet.Name = "lblProDet"
        Me.lblProDet.Size = New System.Drawing.Size(114, 32)
        Me.lblProDet.TabIndex = 670
        Me.lblProDet.Text = "Challan"
        '
        'lblEmo
        '
        Me.lblEmo.AutoSize = True
        Me.lblEmo.BackColor = System.Drawing.Color.Transparent
        Me.lblEmo.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmo.ForeColor = System.Drawing.Color.Black
        Me.lblEmo.Location = New System.Drawing.Point(9, 11)
        Me.lblEmo.Name = "lblEmo"
        Me.lblEmo.Size = New System.Drawing.Size(126, 32)
        Me.lblEmo.TabIndex = 664
        Me.lblEmo.Text = "Delivery"
        '
        'frmRetailBilling_DC
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1028, 746)
        Me.Controls.Add(Me.ugbDetails)
        Me.Controls.Add(Me.lblTrialCount)
        Me.Controls.Add(Me.uegbRBDCSearch)
        Me.Controls.Add(Me.lblCancelRemarks)
        Me.Controls.Add(Me.lblCancelTitle)
        Me.Controls.Add(Me.dtpRBDCDate)
        Me.Controls.Add(Me.lblFrom)
        Me.Controls.Add(Me.btnCancelRBDC)
        Me.Controls.Add(Me.lblDCDate)
        Me.Controls.Add(Me.lblDocThrough)
        Me.Controls.Add(Me.lblThrough)
        Me.Controls.Add(Me.lblDispatch)
        Me.Controls.Add(Me.txtFrom)
        Me.Controls.Add(Me.txtDocThrough)
        Me.Controls.Add(Me.txtThrough)
        Me.Controls.Add(Me.txtDispathTo)
        Me.Controls.Add(Me.lblDCSeries)
        Me.Controls.Add(Me.txtDCSeries)
        Me.Controls.Add(Me.lblBillingAddress)
        Me.Controls.Add(Me.lblDeliveryName)
        Me.Controls.Add(Me.lblPONumber)
        Me.Controls.Add(Me.lblDCNo)
        Me.Controls.Add(Me.txtDeliveryAddress)
        Me.Controls.Add(Me.txtDeliveryName)
        Me.Controls.Add(Me.cboPONumber)
        Me.Controls.Add(Me.txtRBDCNo)
        Me.Controls.Add(Me.lblDCDetails)
        Me.Controls.Add(Me.grdRBDCdetails)
        Me.Controls.Add(Me.grdRBDCHeader)
        Me.Controls.Add(Me.tsRBDC)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Name = "frmRetailBilling_DC"
        Me.ShowInTaskbar = False
        Me.Text = "Retail Billing - Delivery Challan"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.uegbRBDCSearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uegbRBDCSearch.ResumeLayout(False)
        Me.uegbpLBDCSearch.ResumeLayout(False)
        Me.uegbpLBDCSearch.PerformLayout()
        CType(Me.epRBDC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdRBDCdetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdRBDCHeader, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tsRBDC.ResumeLayout(False)
        Me.tsRBDC.PerformLayout()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbDetails.ResumeLayout(False)
        Me.ugbDetails.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
