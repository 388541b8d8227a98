Namespace Organizer
Partial Class frmNonStock_PO
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.btnCusSearch = New System.Windows.Forms.Button
        Me.uegbNSPOSearch = New Infragistics.Win.Misc.UltraExpandableGroupBox
        Me.uegbpNSPO = New Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
        Me.txtSAmount = New System.Windows.Forms.TextBox
        Me.lblSAmount = New System.Windows.Forms.Label
        Me.lblSCustomer = New System.Windows.Forms.Label
        Me.cboCusSearch = New System.Windows.Forms.ComboBox
        Me.txtSChequeNo = New System.Windows.Forms.TextBox
        Me.txtSDeliveryName = New System.Windows.Forms.TextBox
        Me.lblSChequeNo = New System.Windows.Forms.Label
        Me.lblSDeliveryName = New System.Windows.Forms.Label
        Me.btnShowAll = New System.Windows.Forms.Button
        Me.btnSearch = New System.Windows.Forms.Button
        Me.lblSBillingName = New System.Windows.Forms.Label
        Me.txtSBillingName = New System.Windows.Forms.TextBox
        Me.lblPOSeries = New System.Windows.Forms.Label
        Me.lblCancelRemarks = New System.Windows.Forms.Label
        Me.lblCancelTitle = New System.Windows.Forms.Label
        Me.btnCancelNSPOrder = New System.Windows.Forms.Button
        Me.btnRefCus = New System.Windows.Forms.Button
        Me.btnAddCus = New System.Windows.Forms.Button
        Me.txtPOSeries = New System.Windows.Forms.TextBox
        Me.btnCopy = New System.Windows.Forms.Button
        Me.lblDeliveryAddress = New System.Windows.Forms.Label
        Me.lblDeliveryName = New System.Windows.Forms.Label
        Me.lblBillingAddress = New System.Windows.Forms.Label
        Me.lblBillingName = New System.Windows.Forms.Label
        Me.lblCustomer = New System.Windows.Forms.Label
        Me.lblNSPPODate = New System.Windows.Forms.Label
        Me.lblPONo = New System.Windows.Forms.Label
        Me.dtpNSPPODate = New System.Windows.Forms.DateTimePicker
        Me.txtDeliveryAddress = New System.Windows.Forms.TextBox
        Me.txtDeliveryName = New System.Windows.Forms.TextBox
        Me.txtBillingAddress = New System.Windows.Forms.TextBox
        Me.txtBillingName = New System.Windows.Forms.TextBox
        Me.cboCustomer = New System.Windows.Forms.ComboBox
        Me.txtNSPOrderNo = New System.Windows.Forms.TextBox
        Me.grdNSPPOHeader = New System.Windows.Forms.DataGridView
        Me.ttNSPO = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnRefPayMode = New System.Windows.Forms.Button
        Me.btnAddPayMode = New System.Windows.Forms.Button
        Me.txtAmount = New System.Windows.Forms.TextBox
        Me.txtRemarks = New System.Windows.Forms.TextBox
        Me.cboPaymentType = New System.Windows.Forms.ComboBox
        Me.txtBankName = New System.Windows.Forms.TextBox
        Me.dtpPaymentDate = New System.Windows.Forms.DateTimePicker
        Me.txtChequeNo = New System.Windows.Forms.TextBox
        Me.btnAdd = New System.Windows.Forms.Button
        Me.btnEdit = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.epNSPO = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.tsNSPO = New System.Windows.Forms.ToolStrip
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
        Me.tsbnoncancelpo = New System.Windows.Forms.ToolStripButton
        Me.grpPaymentDetails = New System.Windows.Forms.GroupBox
        Me.lblRemarks = New System.Windows.Forms.Label
        Me.lblBankName = New System.Windows.Forms.Label
        Me.lblAmount = New System.Windows.Forms.Label
        Me.lblChequeNo = New System.Windows.Forms.Label
        Me.lblPaymentDate = New System.Windows.Forms.Label
        Me.lblModeOfPayment = New System.Windows.Forms.Label
        Me.lblTotalAmount = New System.Windows.Forms.Label
        Me.txtTotalAmount = New System.Windows.Forms.TextBox
        Me.lblNSPOrderDetails = New System.Windows.Forms.Label
        Me.grdNSPPODetails = New System.Windows.Forms.DataGridView
        Me.lblTrialCount = New System.Windows.Forms.Label
        Me.ugbDetails = New Infragistics.Win.Misc.UltraGroupBox
        Me.lblDisplay = New System.Windows.Forms.Label
        Me.lblProDet = New System.Windows.Forms.Label
        Me.lblEmo = New System.Windows.Forms.Label
        CType(Me.uegbNSPOSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uegbNSPOSearch.SuspendLayout()
        Me.uegbpNSPO.SuspendLayout()
        CType(Me.grdNSPPOHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.epNSPO, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tsNSPO.SuspendLayout()
        Me.grpPaymentDetails.SuspendLayout()
        CType(Me.grdNSPPODetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbDetails.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCusSearch
        '
        Me.btnCusSearch.BackColor = System.Drawing.Color.Transparent
        Me.btnCusSearch.Location = New System.Drawing.Point(242, 298)
        Me.btnCusSearch.Name = "btnCusSearch"
        Me.btnCusSearch.Size = New System.Drawing.Size(22, 23)
        Me.btnCusSearch.TabIndex = 4
        Me.btnCusSearch.TabStop = False
        Me.btnCusSearch.Text = "S"
        Me.ttNSPO.SetToolTip(Me.btnCusSearch, "Search by Customer Name")
        Me.btnCusSearch.UseVisualStyleBackColor = False
        '
        'uegbNSPOSearch
        '
        appearance1.BackColor = System.Drawing.Color.White
        appearance1.BackColor2 = System.Drawing.Color.White
        appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        appearance1.BorderColor = System.Drawing.Color.Silver
        Me.uegbNSPOSearch.Appearance = appearance1
        appearance2.BackColor = System.Drawing.Color.White
        appearance2.BackColor2 = System.Drawing.Color.White
        appearance2.BorderColor = System.Drawing.Color.Silver
        Me.uegbNSPOSearch.ContentAreaAppearance = appearance2
        Me.uegbNSPOSearch.Controls.Add(Me.uegbpNSPO)
        Me.uegbNSPOSearch.Expanded = False
        Me.uegbNSPOSearch.ExpandedSize = New System.Drawing.Size(303, 267)
        Me.uegbNSPOSearch.ExpansionIndicatorCollapsed = My.Resources.Resources.search
        Me.uegbNSPOSearch.ExpansionIndicatorExpanded = My.Resources.Resources.search
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance3.BorderColor = System.Drawing.Color.DarkGray
        Appearance3.ForeColor = System.Drawing.Color.Black
        Me.uegbNSPOSearch.HeaderAppearance = Appearance3
        Me.uegbNSPOSearch.HeaderBorderStyle = CType(15, Infragistics.Win.UIElementBorderStyle)
        Me.uegbNSPOSearch.HeaderClickAction = Infragistics.Win.Misc.GroupBoxHeaderClickAction.ToggleExpansion
        appearance15.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        appearance15.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        appearance15.BorderColor = System.Drawing.Color.DarkGray
        appearance15.FontData.BoldAsString = "False"
        appearance15.ForeColor = System.Drawing.Color.White
        Me.uegbNSPOSearch.HeaderCollapsedAppearance = appearance15
        appearance16.BackColor = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        appearance16.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(117, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop50
        appearance16.BorderColor = System.Drawing.Color.DarkGray
        appearance16.FontData.BoldAsString = "False"
        appearance16.ForeColor = System.Drawing.Color.White
        Me.uegbNSPOSearch.HeaderExpandedAppearance = appearance16
        appearance17.ForeColor = System.Drawing.Color.Gainsboro
        Me.uegbNSPOSearch.HeaderHotTrackingAppearance = appearance17
        Me.uegbNSPOSearch.Location = New System.Drawing.Point(709, 120)
        Me.uegbNSPOSearch.Name = "uegbNSPOSearch"
        Me.uegbNSPOSearch.Size = New System.Drawing.Size(303, 28)
        Me.uegbNSPOSearch.TabIndex = 159
        Me.uegbNSPOSearch.Text = "Search"
        Me.uegbNSPOSearch.ViewStyle = CType(3, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'uegbpNSPO
        '
        Me.uegbpNSPO.Controls.Add(Me.txtSAmount)
        Me.uegbpNSPO.Controls.Add(Me.lblSAmount)
        Me.uegbpNSPO.Controls.Add(Me.lblSCustomer)
        Me.uegbpNSPO.Controls.Add(Me.cboCusSearch)
        Me.uegbpNSPO.Controls.Add(Me.txtSChequeNo)
        Me.uegbpNSPO.Controls.Add(Me.txtSDeliveryName)
        Me.uegbpNSPO.Controls.Add(Me.lblSChequeNo)
        Me.uegbpNSPO.Controls.Add(Me.lblSDeliveryName)
        Me.uegbpNSPO.Controls.Add(Me.btnShowAll)
        Me.uegbpNSPO.Controls.Add(Me.btnSearch)
        Me.uegbpNSPO.Controls.Add(Me.lblSBillingName)
        Me.uegbpNSPO.Controls.Add(Me.txtSBillingName)
        Me.uegbpNSPO.Location = New System.Drawing.Point(-10000, -10000)
        Me.uegbpNSPO.Name = "uegbpNSPO"
        Me.uegbpNSPO.Size = New System.Drawing.Size(276, 239)
        Me.uegbpNSPO.TabIndex = 0
        Me.uegbpNSPO.Visible = False
        '
        'txtSAmount
        '
        Me.txtSAmount.ForeColor = System.Drawing.Color.Black
        Me.txtSAmount.Location = New System.Drawing.Point(104, 155)
        Me.txtSAmount.MaxLength = 50
        Me.txtSAmount.Name = "txtSAmount"
        Me.txtSAmount.Size = New System.Drawing.Size(175, 21)
        Me.txtSAmount.TabIndex = 24
        '
        'lblSAmount
        '
        Me.lblSAmount.AutoSize = True
        Me.lblSAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblSAmount.Location = New System.Drawing.Point(2, 158)
        Me.lblSAmount.Name = "lblSAmount"
        Me.lblSAmount.Size = New System.Drawing.Size(44, 13)
        Me.lblSAmount.TabIndex = 40
        Me.lblSAmount.Text = "Amount"
        '
        'lblSCustomer
        '
        Me.lblSCustomer.AutoSize = True
        Me.lblSCustomer.BackColor = System.Drawing.Color.Transparent
        Me.lblSCustomer.Location = New System.Drawing.Point(2, 18)
        Me.lblSCustomer.Name = "lblSCustomer"
        Me.lblSCustomer.Size = New System.Drawing.Size(53, 13)
        Me.lblSCustomer.TabIndex = 39
        Me.lblSCustomer.Text = "Customer"
        '
        'cboCusSearch
        '
        Me.cboCusSearch.ForeColor = System.Drawing.Color.Black
        Me.cboCusSearch.FormattingEnabled = True
        Me.cboCusSearch.Location = New System.Drawing.Point(104, 15)
        Me.cboCusSearch.Name = "cboCusSearch"
        Me.cboCusSearch.Size = New System.Drawing.Size(175, 21)
        Me.cboCusSearch.TabIndex = 19
        '
        'txtSChequeNo
        '
        Me.txtSChequeNo.ForeColor = System.Drawing.Color.Black
        Me.txtSChequeNo.Location = New System.Drawing.Point(104, 120)
        Me.txtSChequeNo.MaxLength = 50
        Me.txtSChequeNo.Name = "txtSChequeNo"
        Me.txtSChequeNo.Size = New System.Drawing.Size(175, 21)
        Me.txtSChequeNo.TabIndex = 23
        '
        'txtSDeliveryName
        '
        Me.txtSDeliveryName.ForeColor = System.Drawing.Color.Black
        Me.txtSDeliveryName.Location = New System.Drawing.Point(104, 85)
        Me.txtSDeliveryName.MaxLength = 255
        Me.txtSDeliveryName.Name = "txtSDeliveryName"
        Me.txtSDeliveryName.Size = New System.Drawing.Size(175, 21)
        Me.txtSDeliveryName.TabIndex = 21
        '
        'lblSChequeNo
        '
        Me.lblSChequeNo.AutoSize = True
        Me.lblSChequeNo.BackColor = System.Drawing.Color.Transparent
        Me.lblSChequeNo.Location = New System.Drawing.Point(3, 123)
        Me.lblSChequeNo.Name = "lblSChequeNo"
        Me.lblSChequeNo.Size = New System.Drawing.Size(64, 13)
        Me.lblSChequeNo.TabIndex = 32
        Me.lblSChequeNo.Text = "Cheque No."
        '
        'lblSDeliveryName
        '
        Me.lblSDeliveryName.AutoSize = True
        Me.lblSDeliveryName.BackColor = System.Drawing.Color.Transparent
        Me.lblSDeliveryName.Location = New System.Drawing.Point(2, 88)
        Me.lblSDeliveryName.Name = "lblSDeliveryName"
        Me.lblSDeliveryName.Size = New System.Drawing.Size(76, 13)
        Me.lblSDeliveryName.TabIndex = 30
        Me.lblSDeliveryName.Text = "Delivery Name"
        '
        'btnShowAll
        '
        Me.btnShowAll.Location = New System.Drawing.Point(204, 197)
        Me.btnShowAll.Name = "btnShowAll"
        Me.btnShowAll.Size = New System.Drawing.Size(75, 23)
        Me.btnShowAll.TabIndex = 26
        Me.btnShowAll.Text = "Show All"
        Me.btnShowAll.UseVisualStyleBackColor = True
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(104, 197)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(75, 23)
        Me.btnSearch.TabIndex = 25
        Me.btnSearch.Text = "Search"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'lblSBillingName
        '
        Me.lblSBillingName.AutoSize = True
        Me.lblSBillingName.BackColor = System.Drawing.Color.Transparent
        Me.lblSBillingName.Location = New System.Drawing.Point(3, 53)
        Me.lblSBillingName.Name = "lblSBillingName"
        Me.lblSBillingName.Size = New System.Drawing.Size(63, 13)
        Me.lblSBillingName.TabIndex = 22
        Me.lblSBillingName.Text = "Billing Name"
        '
        'txtSBillingName
        '
        Me.txtSBillingName.ForeColor = System.Drawing.Color.Black
        Me.txtSBillingName.Location = New System.Drawing.Point(104, 50)
        Me.txtSBillingName.MaxLength = 100
        Me.txtSBillingName.Name = "txtSBillingName"
        Me.txtSBillingName.Size = New System.Drawing.Size(175, 21)
        Me.txtSBillingName.TabIndex = 20
        '
        'lblPOSeries
        '
        Me.lblPOSeries.AutoSize = True
        Me.lblPOSeries.BackColor = System.Drawing.Color.Transparent
        Me.lblPOSeries.Location = New System.Drawing.Point(381, 303)
        Me.lblPOSeries.Name = "lblPOSeries"
        Me.lblPOSeries.Size = New System.Drawing.Size(73, 13)
        Me.lblPOSeries.TabIndex = 176
        Me.lblPOSeries.Text = "# PO Series *"
        '
        'lblCancelRemarks
        '
        Me.lblCancelRemarks.BackColor = System.Drawing.Color.Transparent
        Me.lblCancelRemarks.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCancelRemarks.ForeColor = System.Drawing.Color.Maroon
        Me.lblCancelRemarks.Location = New System.Drawing.Point(470, 145)
        Me.lblCancelRemarks.Name = "lblCancelRemarks"
        Me.lblCancelRemarks.Size = New System.Drawing.Size(220, 71)
        Me.lblCancelRemarks.TabIndex = 175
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
        Me.lblCancelTitle.TabIndex = 174
        Me.lblCancelTitle.Text = "PO is Cancelled"
        Me.lblCancelTitle.Visible = False
        '
        'btnCancelNSPOrder
        '
        Me.btnCancelNSPOrder.BackColor = System.Drawing.Color.Transparent
        Me.btnCancelNSPOrder.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancelNSPOrder.Location = New System.Drawing.Point(478, 7)
        Me.btnCancelNSPOrder.Name = "btnCancelNSPOrder"
        Me.btnCancelNSPOrder.Size = New System.Drawing.Size(91, 23)
        Me.btnCancelNSPOrder.TabIndex = 160
        Me.btnCancelNSPOrder.Text = "Cancel PO"
        Me.btnCancelNSPOrder.UseVisualStyleBackColor = False
        Me.btnCancelNSPOrder.Visible = False
        '
        'btnRefCus
        '
        Me.btnRefCus.BackColor = System.Drawing.Color.Transparent
        Me.btnRefCus.Location = New System.Drawing.Point(297, 298)
        Me.btnRefCus.Name = "btnRefCus"
        Me.btnRefCus.Size = New System.Drawing.Size(22, 23)
        Me.btnRefCus.TabIndex = 6
        Me.btnRefCus.TabStop = False
        Me.btnRefCus.Text = "R"
        Me.ttNSPO.SetToolTip(Me.btnRefCus, "Refresh Customer List")
        Me.btnRefCus.UseVisualStyleBackColor = False
        '
        'btnAddCus
        '
        Me.btnAddCus.BackColor = System.Drawing.Color.Transparent
        Me.btnAddCus.Location = New System.Drawing.Point(269, 298)
        Me.btnAddCus.Name = "btnAddCus"
        Me.btnAddCus.Size = New System.Drawing.Size(22, 23)
        Me.btnAddCus.TabIndex = 5
        Me.btnAddCus.TabStop = False
        Me.btnAddCus.Text = "+"
        Me.ttNSPO.SetToolTip(Me.btnAddCus, "Go to Customer Master")
        Me.btnAddCus.UseVisualStyleBackColor = False
        '
        'txtPOSeries
        '
        Me.txtPOSeries.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPOSeries.ForeColor = System.Drawing.Color.Black
        Me.txtPOSeries.Location = New System.Drawing.Point(472, 300)
        Me.txtPOSeries.MaxLength = 50
        Me.txtPOSeries.Name = "txtPOSeries"
        Me.txtPOSeries.Size = New System.Drawing.Size(170, 21)
        Me.txtPOSeries.TabIndex = 156
        '
        'btnCopy
        '
        Me.btnCopy.BackColor = System.Drawing.Color.Transparent
        Me.btnCopy.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCopy.Location = New System.Drawing.Point(341, 380)
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.Size = New System.Drawing.Size(34, 31)
        Me.btnCopy.TabIndex = 10
        Me.btnCopy.Text = ">"
        Me.ttNSPO.SetToolTip(Me.btnCopy, "Copy billing address to delivery address")
        Me.btnCopy.UseVisualStyleBackColor = False
        '
        'lblDeliveryAddress
        '
        Me.lblDeliveryAddress.AutoSize = True
        Me.lblDeliveryAddress.BackColor = System.Drawing.Color.Transparent
        Me.lblDeliveryAddress.Location = New System.Drawing.Point(381, 368)
        Me.lblDeliveryAddress.Name = "lblDeliveryAddress"
        Me.lblDeliveryAddress.Size = New System.Drawing.Size(88, 13)
        Me.lblDeliveryAddress.TabIndex = 171
        Me.lblDeliveryAddress.Text = "Delivery Address"
        '
        'lblDeliveryName
        '
        Me.lblDeliveryName.AutoSize = True
        Me.lblDeliveryName.BackColor = System.Drawing.Color.Transparent
        Me.lblDeliveryName.Location = New System.Drawing.Point(381, 336)
        Me.lblDeliveryName.Name = "lblDeliveryName"
        Me.lblDeliveryName.Size = New System.Drawing.Size(76, 13)
        Me.lblDeliveryName.TabIndex = 170
        Me.lblDeliveryName.Text = "Delivery Name"
        '
        'lblBillingAddress
        '
        Me.lblBillingAddress.AutoSize = True
        Me.lblBillingAddress.BackColor = System.Drawing.Color.Transparent
        Me.lblBillingAddress.Location = New System.Drawing.Point(12, 368)
        Me.lblBillingAddress.Name = "lblBillingAddress"
        Me.lblBillingAddress.Size = New System.Drawing.Size(84, 13)
        Me.lblBillingAddress.TabIndex = 169
        Me.lblBillingAddress.Text = "Billing Address *"
        '
        'lblBillingName
        '
        Me.lblBillingName.AutoSize = True
        Me.lblBillingName.BackColor = System.Drawing.Color.Transparent
        Me.lblBillingName.Location = New System.Drawing.Point(12, 336)
        Me.lblBillingName.Name = "lblBillingName"
        Me.lblBillingName.Size = New System.Drawing.Size(72, 13)
        Me.lblBillingName.TabIndex = 168
        Me.lblBillingName.Text = "Billing Name *"
        '
        'lblCustomer
        '
        Me.lblCustomer.AutoSize = True
        Me.lblCustomer.BackColor = System.Drawing.Color.Transparent
        Me.lblCustomer.Location = New System.Drawing.Point(12, 303)
        Me.lblCustomer.Name = "lblCustomer"
        Me.lblCustomer.Size = New System.Drawing.Size(62, 13)
        Me.lblCustomer.TabIndex = 167
        Me.lblCustomer.Text = "Customer *"
        '
        'lblNSPPODate
        '
        Me.lblNSPPODate.AutoSize = True
        Me.lblNSPPODate.Location = New System.Drawing.Point(207, 272)
        Me.lblNSPPODate.Name = "lblNSPPODate"
        Me.lblNSPPODate.Size = New System.Drawing.Size(61, 13)
        Me.lblNSPPODate.TabIndex = 166
        Me.lblNSPPODate.Text = "Order Date"
        '
        'lblPONo
        '
        Me.lblPONo.AutoSize = True
        Me.lblPONo.BackColor = System.Drawing.Color.Transparent
        Me.lblPONo.Location = New System.Drawing.Point(12, 272)
        Me.lblPONo.Name = "lblPONo"
        Me.lblPONo.Size = New System.Drawing.Size(55, 13)
        Me.lblPONo.TabIndex = 164
        Me.lblPONo.Text = "Order No."
        '
        'dtpNSPPODate
        '
        Me.dtpNSPPODate.Checked = False
        Me.dtpNSPPODate.CustomFormat = ""
        Me.dtpNSPPODate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpNSPPODate.Location = New System.Drawing.Point(269, 268)
        Me.dtpNSPPODate.Name = "dtpNSPPODate"
        Me.dtpNSPPODate.Size = New System.Drawing.Size(101, 21)
        Me.dtpNSPPODate.TabIndex = 2
        '
        'txtDeliveryAddress
        '
        Me.txtDeliveryAddress.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDeliveryAddress.ForeColor = System.Drawing.Color.Black
        Me.txtDeliveryAddress.Location = New System.Drawing.Point(472, 365)
        Me.txtDeliveryAddress.MaxLength = 255
        Me.txtDeliveryAddress.Multiline = True
        Me.txtDeliveryAddress.Name = "txtDeliveryAddress"
        Me.txtDeliveryAddress.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtDeliveryAddress.Size = New System.Drawing.Size(196, 87)
        Me.txtDeliveryAddress.TabIndex = 11
        Me.ttNSPO.SetToolTip(Me.txtDeliveryAddress, "Delivery address")
        '
        'txtDeliveryName
        '
        Me.txtDeliveryName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDeliveryName.ForeColor = System.Drawing.Color.Black
        Me.txtDeliveryName.Location = New System.Drawing.Point(472, 333)
        Me.txtDeliveryName.MaxLength = 100
        Me.txtDeliveryName.Name = "txtDeliveryName"
        Me.txtDeliveryName.Size = New System.Drawing.Size(196, 21)
        Me.txtDeliveryName.TabIndex = 8
        Me.ttNSPO.SetToolTip(Me.txtDeliveryName, "Enter Delivery Name")
        '
        'txtBillingAddress
        '
        Me.txtBillingAddress.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBillingAddress.ForeColor = System.Drawing.Color.Black
        Me.txtBillingAddress.Location = New System.Drawing.Point(109, 365)
        Me.txtBillingAddress.MaxLength = 255
        Me.txtBillingAddress.Multiline = True
        Me.txtBillingAddress.Name = "txtBillingAddress"
        Me.txtBillingAddress.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtBillingAddress.Size = New System.Drawing.Size(210, 87)
        Me.txtBillingAddress.TabIndex = 9
        Me.ttNSPO.SetToolTip(Me.txtBillingAddress, "Enter Billing address")
        '
        'txtBillingName
        '
        Me.txtBillingName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBillingName.ForeColor = System.Drawing.Color.Black
        Me.txtBillingName.Location = New System.Drawing.Point(109, 333)
        Me.txtBillingName.MaxLength = 100
        Me.txtBillingName.Name = "txtBillingName"
        Me.txtBillingName.Size = New System.Drawing.Size(210, 21)
        Me.txtBillingName.TabIndex = 7
        Me.ttNSPO.SetToolTip(Me.txtBillingName, "Enter Billing Name")
        '
        'cboCustomer
        '
        Me.cboCustomer.ForeColor = System.Drawing.Color.Black
        Me.cboCustomer.FormattingEnabled = True
        Me.cboCustomer.Location = New System.Drawing.Point(109, 300)
        Me.cboCustomer.Name = "cboCustomer"
        Me.cboCustomer.Size = New System.Drawing.Size(125, 21)
        Me.cboCustomer.TabIndex = 3
        Me.ttNSPO.SetToolTip(Me.cboCustomer, "Select Customer name")
        '
        'txtNSPOrderNo
        '
        Me.txtNSPOrderNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNSPOrderNo.ForeColor = System.Drawing.Color.Black
        Me.txtNSPOrderNo.Location = New System.Drawing.Point(109, 268)
        Me.txtNSPOrderNo.MaxLength = 15
        Me.txtNSPOrderNo.Name = "txtNSPOrderNo"
        Me.txtNSPOrderNo.Size = New System.Drawing.Size(72, 21)
        Me.txtNSPOrderNo.TabIndex = 1
        Me.txtNSPOrderNo.Text = "<<NEW>>"
        '
        'grdNSPPOHeader
        '
        Me.grdNSPPOHeader.AllowUserToAddRows = False
        Me.grdNSPPOHeader.AllowUserToDeleteRows = False
        Me.grdNSPPOHeader.AllowUserToOrderColumns = True
        Me.grdNSPPOHeader.AllowUserToResizeRows = False
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.grdNSPPOHeader.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdNSPPOHeader.BackgroundColor = System.Drawing.Color.White
        Me.grdNSPPOHeader.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdNSPPOHeader.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdNSPPOHeader.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdNSPPOHeader.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grdNSPPOHeader.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdNSPPOHeader.EnableHeadersVisualStyles = False
        Me.grdNSPPOHeader.GridColor = System.Drawing.Color.Gray
        Me.grdNSPPOHeader.Location = New System.Drawing.Point(12, 120)
        Me.grdNSPPOHeader.MultiSelect = False
        Me.grdNSPPOHeader.Name = "grdNSPPOHeader"
        Me.grdNSPPOHeader.ReadOnly = True
        Me.grdNSPPOHeader.RowHeadersVisible = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        Me.grdNSPPOHeader.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.grdNSPPOHeader.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdNSPPOHeader.Size = New System.Drawing.Size(452, 132)
        Me.grdNSPPOHeader.StandardTab = True
        Me.grdNSPPOHeader.TabIndex = 149
        Me.grdNSPPOHeader.TabStop = False
        '
        'btnRefPayMode
        '
        Me.btnRefPayMode.BackColor = System.Drawing.Color.Transparent
        Me.btnRefPayMode.Location = New System.Drawing.Point(259, 18)
        Me.btnRefPayMode.Name = "btnRefPayMode"
        Me.btnRefPayMode.Size = New System.Drawing.Size(22, 23)
        Me.btnRefPayMode.TabIndex = 17
        Me.btnRefPayMode.TabStop = False
        Me.btnRefPayMode.Text = "R"
        Me.ttNSPO.SetToolTip(Me.btnRefPayMode, "Refresh Payment List")
        Me.btnRefPayMode.UseVisualStyleBackColor = False
        '
        'btnAddPayMode
        '
        Me.btnAddPayMode.BackColor = System.Drawing.Color.Transparent
        Me.btnAddPayMode.Location = New System.Drawing.Point(231, 18)
        Me.btnAddPayMode.Name = "btnAddPayMode"
        Me.btnAddPayMode.Size = New System.Drawing.Size(22, 23)
        Me.btnAddPayMode.TabIndex = 16
        Me.btnAddPayMode.TabStop = False
        Me.btnAddPayMode.Text = "+"
        Me.ttNSPO.SetToolTip(Me.btnAddPayMode, "Go to Parameter Master")
        Me.btnAddPayMode.UseVisualStyleBackColor = False
        '
        'txtAmount
        '
        Me.txtAmount.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAmount.ForeColor = System.Drawing.Color.Black
        Me.txtAmount.Location = New System.Drawing.Point(108, 113)
        Me.txtAmount.MaxLength = 10
        Me.txtAmount.Name = "txtAmount"
        Me.txtAmount.Size = New System.Drawing.Size(173, 21)
        Me.txtAmount.TabIndex = 20
        Me.ttNSPO.SetToolTip(Me.txtAmount, "Enter amount")
        '
        'txtRemarks
        '
        Me.txtRemarks.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRemarks.ForeColor = System.Drawing.Color.Black
        Me.txtRemarks.Location = New System.Drawing.Point(108, 175)
        Me.txtRemarks.MaxLength = 255
        Me.txtRemarks.Multiline = True
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtRemarks.Size = New System.Drawing.Size(173, 62)
        Me.txtRemarks.TabIndex = 22
        Me.ttNSPO.SetToolTip(Me.txtRemarks, "Enter remarks")
        '
        'cboPaymentType
        '
        Me.cboPaymentType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPaymentType.ForeColor = System.Drawing.Color.Black
        Me.cboPaymentType.FormattingEnabled = True
        Me.cboPaymentType.Location = New System.Drawing.Point(108, 20)
        Me.cboPaymentType.Name = "cboPaymentType"
        Me.cboPaymentType.Size = New System.Drawing.Size(115, 21)
        Me.cboPaymentType.TabIndex = 15
        Me.ttNSPO.SetToolTip(Me.cboPaymentType, "Select mode of payment")
        '
        'txtBankName
        '
        Me.txtBankName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBankName.ForeColor = System.Drawing.Color.Black
        Me.txtBankName.Location = New System.Drawing.Point(108, 144)
        Me.txtBankName.MaxLength = 50
        Me.txtBankName.Name = "txtBankName"
        Me.txtBankName.Size = New System.Drawing.Size(173, 21)
        Me.txtBankName.TabIndex = 21
        Me.ttNSPO.SetToolTip(Me.txtBankName, "Enter bank name")
        '
        'dtpPaymentDate
        '
        Me.dtpPaymentDate.Checked = False
        Me.dtpPaymentDate.CustomFormat = ""
        Me.dtpPaymentDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpPaymentDate.Location = New System.Drawing.Point(108, 50)
        Me.dtpPaymentDate.Name = "dtpPaymentDate"
        Me.dtpPaymentDate.ShowCheckBox = True
        Me.dtpPaymentDate.Size = New System.Drawing.Size(115, 21)
        Me.dtpPaymentDate.TabIndex = 18
        Me.ttNSPO.SetToolTip(Me.dtpPaymentDate, "Enter payment date")
        '
        'txtChequeNo
        '
        Me.txtChequeNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChequeNo.ForeColor = System.Drawing.Color.Black
        Me.txtChequeNo.Location = New System.Drawing.Point(108, 82)
        Me.txtChequeNo.MaxLength = 9
        Me.txtChequeNo.Name = "txtChequeNo"
        Me.txtChequeNo.Size = New System.Drawing.Size(173, 21)
        Me.txtChequeNo.TabIndex = 19
        Me.ttNSPO.SetToolTip(Me.txtChequeNo, "Enter cheque no.")
        '
        'btnAdd
        '
        Me.btnAdd.BackColor = System.Drawing.Color.Transparent
        Me.btnAdd.Location = New System.Drawing.Point(478, 508)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(67, 22)
        Me.btnAdd.TabIndex = 12
        Me.btnAdd.Text = "Add"
        Me.ttNSPO.SetToolTip(Me.btnAdd, "Add product details")
        Me.btnAdd.UseVisualStyleBackColor = False
        '
        'btnEdit
        '
        Me.btnEdit.BackColor = System.Drawing.Color.Transparent
        Me.btnEdit.Location = New System.Drawing.Point(478, 536)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(67, 22)
        Me.btnEdit.TabIndex = 13
        Me.btnEdit.Text = "Edit"
        Me.ttNSPO.SetToolTip(Me.btnEdit, "Edit product details")
        Me.btnEdit.UseVisualStyleBackColor = False
        Me.btnEdit.Visible = False
        '
        'btnDelete
        '
        Me.btnDelete.BackColor = System.Drawing.Color.Transparent
        Me.btnDelete.Location = New System.Drawing.Point(478, 564)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(67, 22)
        Me.btnDelete.TabIndex = 14
        Me.btnDelete.Text = "Delete"
        Me.ttNSPO.SetToolTip(Me.btnDelete, "Delete product details")
        Me.btnDelete.UseVisualStyleBackColor = False
        Me.btnDelete.Visible = False
        '
        'epNSPO
        '
        Me.epNSPO.ContainerControl = Me
        '
        'tsNSPO
        '
        Me.tsNSPO.BackColor = System.Drawing.Color.White
        Me.tsNSPO.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsNSPO.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbNew, Me.tssNew, Me.tsbSave, Me.tssSave, Me.tsbPrint, Me.tssDelete, Me.tsbSavePrint, Me.tssSavePrint, Me.tsbDelete, Me.tssClose, Me.tsbClose, Me.tsbnoncancelpo})
        Me.tsNSPO.Location = New System.Drawing.Point(0, 0)
        Me.tsNSPO.Name = "tsNSPO"
        Me.tsNSPO.Size = New System.Drawing.Size(1028, 36)
        Me.tsNSPO.TabIndex = 178
        Me.tsNSPO.Text = "Parameter"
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
        'tsbnoncancelpo
        '
        Me.tsbnoncancelpo.Image = My.Resources.Resources.cancel
        Me.tsbnoncancelpo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbnoncancelpo.Name = "tsbnoncancelpo"
        Me.tsbnoncancelpo.Size = New System.Drawing.Size(60, 33)
        Me.tsbnoncancelpo.Text = "Cancel PO"
        Me.tsbnoncancelpo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'grpPaymentDetails
        '
        Me.grpPaymentDetails.BackColor = System.Drawing.Color.Transparent
        Me.grpPaymentDetails.Controls.Add(Me.btnRefPayMode)
        Me.grpPaymentDetails.Controls.Add(Me.lblRemarks)
        Me.grpPaymentDetails.Controls.Add(Me.btnAddPayMode)
        Me.grpPaymentDetails.Controls.Add(Me.lblBankName)
        Me.grpPaymentDetails.Controls.Add(Me.lblAmount)
        Me.grpPaymentDetails.Controls.Add(Me.lblChequeNo)
        Me.grpPaymentDetails.Controls.Add(Me.lblPaymentDate)
        Me.grpPaymentDetails.Controls.Add(Me.lblModeOfPayment)
        Me.grpPaymentDetails.Controls.Add(Me.txtAmount)
        Me.grpPaymentDetails.Controls.Add(Me.txtRemarks)
        Me.grpPaymentDetails.Controls.Add(Me.cboPaymentType)
        Me.grpPaymentDetails.Controls.Add(Me.txtBankName)
        Me.grpPaymentDetails.Controls.Add(Me.dtpPaymentDate)
        Me.grpPaymentDetails.Controls.Add(Me.txtChequeNo)
        Me.grpPaymentDetails.ForeColor = System.Drawing.Color.Black
        Me.grpPaymentDetails.Location = New System.Drawing.Point(703, 427)
        Me.grpPaymentDetails.Name = "grpPaymentDetails"
        Me.grpPaymentDetails.Size = New System.Drawing.Size(307, 253)
        Me.grpPaymentDetails.TabIndex = 186
        Me.grpPaymentDetails.TabStop = False
        Me.grpPaymentDetails.Text = "Payment Details"
        '
        'lblRemarks
        '
        Me.lblRemarks.AutoSize = True
        Me.lblRemarks.Location = New System.Drawing.Point(12, 178)
        Me.lblRemarks.Name = "lblRemarks"
        Me.lblRemarks.Size = New System.Drawing.Size(48, 13)
        Me.lblRemarks.TabIndex = 41
        Me.lblRemarks.Text = "Remarks"
        '
        'lblBankName
        '
        Me.lblBankName.AutoSize = True
        Me.lblBankName.Location = New System.Drawing.Point(12, 147)
        Me.lblBankName.Name = "lblBankName"
        Me.lblBankName.Size = New System.Drawing.Size(60, 13)
        Me.lblBankName.TabIndex = 40
        Me.lblBankName.Text = "Bank Name"
        '
        'lblAmount
        '
        Me.lblAmount.AutoSize = True
        Me.lblAmount.Location = New System.Drawing.Point(11, 116)
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Size = New System.Drawing.Size(44, 13)
        Me.lblAmount.TabIndex = 39
        Me.lblAmount.Text = "Amount"
        '
        'lblChequeNo
        '
        Me.lblChequeNo.AutoSize = True
        Me.lblChequeNo.Location = New System.Drawing.Point(12, 85)
        Me.lblChequeNo.Name = "lblChequeNo"
        Me.lblChequeNo.Size = New System.Drawing.Size(64, 13)
        Me.lblChequeNo.TabIndex = 38
        Me.lblChequeNo.Text = "Cheque No."
        '
        'lblPaymentDate
        '
        Me.lblPaymentDate.AutoSize = True
        Me.lblPaymentDate.Location = New System.Drawing.Point(11, 54)
        Me.lblPaymentDate.Name = "lblPaymentDate"
        Me.lblPaymentDate.Size = New System.Drawing.Size(75, 13)
        Me.lblPaymentDate.TabIndex = 37
        Me.lblPaymentDate.Text = "Payment Date"
        '
        'lblModeOfPayment
        '
        Me.lblModeOfPayment.AutoSize = True
        Me.lblModeOfPayment.Location = New System.Drawing.Point(11, 23)
        Me.lblModeOfPayment.Name = "lblModeOfPayment"
        Me.lblModeOfPayment.Size = New System.Drawing.Size(91, 13)
        Me.lblModeOfPayment.TabIndex = 36
        Me.lblModeOfPayment.Text = "Mode of Payment"
        '
        'lblTotalAmount
        '
        Me.lblTotalAmount.AutoSize = True
        Me.lblTotalAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblTotalAmount.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalAmount.Location = New System.Drawing.Point(250, 640)
        Me.lblTotalAmount.Name = "lblTotalAmount"
        Me.lblTotalAmount.Size = New System.Drawing.Size(84, 13)
        Me.lblTotalAmount.TabIndex = 184
        Me.lblTotalAmount.Text = "Total Amount"
        '
        'txtTotalAmount
        '
        Me.txtTotalAmount.BackColor = System.Drawing.Color.Gainsboro
        Me.txtTotalAmount.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalAmount.ForeColor = System.Drawing.Color.Black
        Me.txtTotalAmount.Location = New System.Drawing.Point(340, 637)
        Me.txtTotalAmount.MaxLength = 50
        Me.txtTotalAmount.Name = "txtTotalAmount"
        Me.txtTotalAmount.ReadOnly = True
        Me.txtTotalAmount.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtTotalAmount.Size = New System.Drawing.Size(120, 21)
        Me.txtTotalAmount.TabIndex = 185
        Me.txtTotalAmount.TabStop = False
        Me.txtTotalAmount.Text = "0"
        '
        'lblNSPOrderDetails
        '
        Me.lblNSPOrderDetails.BackColor = System.Drawing.Color.Transparent
        Me.lblNSPOrderDetails.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNSPOrderDetails.Location = New System.Drawing.Point(12, 457)
        Me.lblNSPOrderDetails.Name = "lblNSPOrderDetails"
        Me.lblNSPOrderDetails.Size = New System.Drawing.Size(448, 18)
        Me.lblNSPOrderDetails.TabIndex = 183
        Me.lblNSPOrderDetails.Text = "Purchase Order Details *"
        '
        'grdNSPPODetails
        '
        Me.grdNSPPODetails.AllowUserToAddRows = False
        Me.grdNSPPODetails.AllowUserToDeleteRows = False
        Me.grdNSPPODetails.AllowUserToOrderColumns = True
        Me.grdNSPPODetails.AllowUserToResizeRows = False
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        Me.grdNSPPODetails.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.grdNSPPODetails.BackgroundColor = System.Drawing.Color.White
        Me.grdNSPPODetails.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdNSPPODetails.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdNSPPODetails.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdNSPPODetails.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.grdNSPPODetails.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdNSPPODetails.EnableHeadersVisualStyles = False
        Me.grdNSPPODetails.GridColor = System.Drawing.Color.Gray
        Me.grdNSPPODetails.Location = New System.Drawing.Point(12, 477)
        Me.grdNSPPODetails.MultiSelect = False
        Me.grdNSPPODetails.Name = "grdNSPPODetails"
        Me.grdNSPPODetails.ReadOnly = True
        Me.grdNSPPODetails.RowHeadersVisible = False
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.Black
        Me.grdNSPPODetails.RowsDefaultCellStyle = DataGridViewCellStyle6
        Me.grdNSPPODetails.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdNSPPODetails.Size = New System.Drawing.Size(449, 146)
        Me.grdNSPPODetails.TabIndex = 182
        Me.grdNSPPODetails.TabStop = False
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
        Me.lblTrialCount.TabIndex = 606
        Me.lblTrialCount.Text = "Trial Version Total : 0/10"
        Me.lblTrialCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblTrialCount.Visible = False
        '
        'ugbDetails
        '
        Appearance4.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(177, Byte), Integer))
        Appearance4.BackColor2 = System.Drawing.Color.White
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop20Bright
        Me.ugbDetails.Appearance = Appearance4
        Me.ugbDetails.BorderStyle = CType(4, Infragistics.Win.Misc.GroupBoxBorderStyle)
        Me.ugbDetails.Controls.Add(Me.lblDisplay)
        Me.ugbDetails.Controls.Add(Me.lblProDet)
        Me.ugbDetails.Controls.Add(Me.lblEmo)
        Me.ugbDetails.Dock = System.Windows.Forms.DockStyle.Top
        Appearance5.BackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ugbDetails.HeaderAppearance = Appearance5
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
        Me.lblProDet.Location = New System.Drawing.Point(141, 11)
        Me.lblProDet.Name = "lblProDet"
        Me.lblProDet.Size = New System.Drawing.Size(93, 32)
        Me.lblProDet.TabIndex = 670
        Me.lblProDet.Text = "Order"
        '
        'lblEmo
        '
        Me.lblEmo.AutoSize = True
        Me.lblEmo.BackColor = System.Drawing.Color.Transparent
        Me.lblEmo.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmo.ForeColor = System.Drawing.Color.Black
        Me.lblEmo.Location = New System.Drawing.Point(9, 11)
        Me.lblEmo.Name = "lblEmo"
        Me.lblEmo.Size = New System.Drawing.Size(137, 32)
        Me.lblEmo.TabIndex = 664
        Me.lblEmo.Text = "Purchase"
        '
        'frmNonStock_PO
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1028, 746)
        Me.Controls.Add(Me.btnCancelNSPOrder)
        Me.Controls.Add(Me.ugbDetails)
        Me.Controls.Add(Me.lblTrialCount)
        Me.Controls.Add(Me.grpPaymentDetails)
        Me.Controls.Add(Me.lblTotalAmount)
        Me.Controls.Add(Me.txtTotalAmount)
        Me.Controls.Add(Me.lblNSPOrderDetails)
        Me.Controls.Add(Me.grdNSPPODetails)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.tsNSPO)
        Me.Controls.Add(Me.btnCusSearch)
        Me.Controls.Add(Me.uegbNSPOSearch)
        Me.Controls.Add(Me.lblPOSeries)
        Me.Controls.Add(Me.lblCancelRemarks)
        Me.Controls.Add(Me.lblCancelTitle)
        Me.Controls.Add(Me.btnRefCus)
        Me.Controls.Add(Me.btnAddCus)
        Me.Controls.Add(Me.txtPOSeries)
        Me.Controls.Add(Me.btnCopy)
        Me.Controls.Add(Me.lblDeliveryAddress)
        Me.Controls.Add(Me.lblDeliveryName)
        Me.Controls.Add(Me.lblBillingAddress)
        Me.Controls.Add(Me.lblBillingName)
        Me.Controls.Add(Me.lblCustomer)
        Me.Controls.Add(Me.lblNSPPODate)
        Me.Controls.Add(Me.lblPONo)
        Me.Controls.Add(Me.dtpNSPPODate)
        Me.Controls.Add(Me.txtDeliveryAddress)
        Me.Controls.Add(Me.txtDeliveryName)
        Me.Controls.Add(Me.txtBillingAddress)
        Me.Controls.Add(Me.txtBillingName)
        Me.Controls.Add(Me.cboCustomer)
        Me.Controls.Add(Me.txtNSPOrderNo)
        Me.Controls.Add(Me.grdNSPPOHeader)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Name = "frmNonStock_PO"
        Me.ShowInTaskbar = False
        Me.Text = "Non Stock -  Purchase Order"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.uegbNSPOSearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uegbNSPOSearch.ResumeLayout(False)
        Me.uegbpNSPO.ResumeLayout(False)
        Me.uegbpNSPO.PerformLayout()
        CType(Me.grdNSPPOHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.epNSPO, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tsNSPO.ResumeLayout(False)
        Me.tsNSPO.PerformLayout()
        Me.grpPaymentDetails.ResumeLayout(False)
        Me.grpPaymentDetails.PerformLayout()
        CType(Me.grdNSPPODetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbDetails.ResumeLayout(False)
        Me.ugbDetails.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
