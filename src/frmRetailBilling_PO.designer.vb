Namespace Organizer
Partial Class frmRetailBilling_PO
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridAppearance3 As Infragistics.Win.Appearance
        Dim GridAppearance2 As Infragistics.Win.Appearance
        Dim GridAppearance9 As Infragistics.Win.Appearance
        Dim GridAppearance10 As Infragistics.Win.Appearance
        Dim GridAppearance11 As Infragistics.Win.Appearance
        Dim GridAppearance12 As Infragistics.Win.Appearance
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        GridAppearance3 = New Infragistics.Win.Appearance
        GridAppearance2 = New Infragistics.Win.Appearance
        GridAppearance9 = New Infragistics.Win.Appearance
        GridAppearance10 = New Infragistics.Win.Appearance
        GridAppearance11 = New Infragistics.Win.Appearance
        GridAppearance12 = New Infragistics.Win.Appearance
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim GridAppearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim GridAppearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.lblTotalAmount = New System.Windows.Forms.Label()
        Me.txtTotalAmount = New System.Windows.Forms.TextBox()
        Me.lblPOrderDetails = New System.Windows.Forms.Label()
        Me.grdRBPODetails = New System.Windows.Forms.DataGridView()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.btnEdit = New System.Windows.Forms.Button()
        Me.btnCusSearch = New System.Windows.Forms.Button()
        Me.lblSBillingName = New System.Windows.Forms.Label()
        Me.uegbLBPOSearch = New Infragistics.Win.Misc.UltraExpandableGroupBox()
        Me.uegbpLBPO = New Infragistics.Win.Misc.UltraExpandableGroupBoxPanel()
        Me.txtSAmount = New System.Windows.Forms.TextBox()
        Me.lblSAmount = New System.Windows.Forms.Label()
        Me.lblSCustomer = New System.Windows.Forms.Label()
        Me.cboCusSearch = New System.Windows.Forms.ComboBox()
        Me.txtSChequeNo = New System.Windows.Forms.TextBox()
        Me.txtSCONo = New System.Windows.Forms.TextBox()
        Me.txtSDeliveryName = New System.Windows.Forms.TextBox()
        Me.lblSChequeNo = New System.Windows.Forms.Label()
        Me.lblSCustomerOdrNo = New System.Windows.Forms.Label()
        Me.lblSDeliveryName = New System.Windows.Forms.Label()
        Me.btnShowAll = New System.Windows.Forms.Button()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.txtSBillingName = New System.Windows.Forms.TextBox()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.ttRBPO = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnRefCus = New System.Windows.Forms.Button()
        Me.btnAddCus = New System.Windows.Forms.Button()
        Me.btnRefPayMode = New System.Windows.Forms.Button()
        Me.btnAddPayMode = New System.Windows.Forms.Button()
        Me.btnCopy = New System.Windows.Forms.Button()
        Me.txtDeliveryAddress = New System.Windows.Forms.TextBox()
        Me.txtDeliveryName = New System.Windows.Forms.TextBox()
        Me.txtBillingAddress = New System.Windows.Forms.TextBox()
        Me.txtBillingName = New System.Windows.Forms.TextBox()
        Me.cboCustomer = New System.Windows.Forms.ComboBox()
        Me.txtAmount = New System.Windows.Forms.TextBox()
        Me.txtRemarks = New System.Windows.Forms.TextBox()
        Me.cboPaymentType = New System.Windows.Forms.ComboBox()
        Me.txtBankName = New System.Windows.Forms.TextBox()
        Me.dtpPaymentDate = New System.Windows.Forms.DateTimePicker()
        Me.txtChequeNo = New System.Windows.Forms.TextBox()
        Me.epRBPO = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.tssClose = New System.Windows.Forms.ToolStripSeparator()
        Me.lblPOSeries = New System.Windows.Forms.Label()
        Me.tsbClose = New System.Windows.Forms.ToolStripButton()
        Me.lblCancelRemarks = New System.Windows.Forms.Label()
        Me.lblCancelTitle = New System.Windows.Forms.Label()
        Me.tsbDelete = New System.Windows.Forms.ToolStripButton()
        Me.btnCancelRBPOrder = New System.Windows.Forms.Button()
        Me.tssSavePrint = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbNew = New System.Windows.Forms.ToolStripButton()
        Me.tsbSavePrint = New System.Windows.Forms.ToolStripButton()
        Me.tssNew = New System.Windows.Forms.ToolStripSeparator()
        Me.txtPOSeries = New System.Windows.Forms.TextBox()
        Me.tssDelete = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSave = New System.Windows.Forms.ToolStripButton()
        Me.tsbPrint = New System.Windows.Forms.ToolStripButton()
        Me.tssSave = New System.Windows.Forms.ToolStripSeparator()
        Me.lblDeliveryAddress = New System.Windows.Forms.Label()
        Me.lblDeliveryName = New System.Windows.Forms.Label()
        Me.lblBillingAddress = New System.Windows.Forms.Label()
        Me.lblBillingName = New System.Windows.Forms.Label()
        Me.lblCustomer = New System.Windows.Forms.Label()
        Me.lblRBPODate = New System.Windows.Forms.Label()
        Me.lblCustOrderNo = New System.Windows.Forms.Label()
        Me.lblPONo = New System.Windows.Forms.Label()
        Me.dtpRBPODate = New System.Windows.Forms.DateTimePicker()
        Me.txtCustomerOrderNo = New System.Windows.Forms.TextBox()
        Me.txtRBPONo = New System.Windows.Forms.TextBox()
        Me.grdRBPOHeader = New System.Windows.Forms.DataGridView()
        Me.tsRBPO = New System.Windows.Forms.ToolStrip()
        Me.tsbrbcancelpo = New System.Windows.Forms.ToolStripButton()
        Me.grpPaymentDetails = New System.Windows.Forms.GroupBox()
        Me.lblRemarks = New System.Windows.Forms.Label()
        Me.lblBankName = New System.Windows.Forms.Label()
        Me.lblAmount = New System.Windows.Forms.Label()
        Me.lblChequeNo = New System.Windows.Forms.Label()
        Me.lblPaymentDate = New System.Windows.Forms.Label()
        Me.lblModeOfPayment = New System.Windows.Forms.Label()
        Me.lblTrialCount = New System.Windows.Forms.Label()
        Me.ugbDetails = New Infragistics.Win.Misc.UltraGroupBox()
        Me.lblDisplay = New System.Windows.Forms.Label()
        Me.lblProDet = New System.Windows.Forms.Label()
        Me.lblEmo = New System.Windows.Forms.Label()
        CType(Me.grdRBPODetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uegbLBPOSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uegbLBPOSearch.SuspendLayout()
        Me.uegbpLBPO.SuspendLayout()
        CType(Me.epRBPO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdRBPOHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tsRBPO.SuspendLayout()
        Me.grpPaymentDetails.SuspendLayout()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbDetails.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblTotalAmount
        '
        Me.lblTotalAmount.AutoSize = True
        Me.lblTotalAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblTotalAmount.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalAmount.Location = New System.Drawing.Point(250, 640)
        Me.lblTotalAmount.Name = "lblTotalAmount"
        Me.lblTotalAmount.Size = New System.Drawing.Size(84, 13)
        Me.lblTotalAmount.TabIndex = 147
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
        Me.txtTotalAmount.TabIndex = 148
        Me.txtTotalAmount.TabStop = False
        Me.txtTotalAmount.Text = "0"
        '
        'lblPOrderDetails
        '
        Me.lblPOrderDetails.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPOrderDetails.Location = New System.Drawing.Point(12, 457)
        Me.lblPOrderDetails.Name = "lblPOrderDetails"
        Me.lblPOrderDetails.Size = New System.Drawing.Size(449, 18)
        Me.lblPOrderDetails.TabIndex = 146
        Me.lblPOrderDetails.Text = "Purchase Order Details *"
        '
        'grdRBPODetails
        '
        Me.grdRBPODetails.AllowUserToAddRows = False
        Me.grdRBPODetails.AllowUserToDeleteRows = False
        Me.grdRBPODetails.AllowUserToOrderColumns = True
        Me.grdRBPODetails.AllowUserToResizeRows = False
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.grdRBPODetails.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdRBPODetails.BackgroundColor = System.Drawing.Color.White
        Me.grdRBPODetails.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdRBPODetails.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdRBPODetails.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle21.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle21.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle21.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdRBPODetails.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle21
        Me.grdRBPODetails.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdRBPODetails.EnableHeadersVisualStyles = False
        Me.grdRBPODetails.GridColor = System.Drawing.Color.Gray
        Me.grdRBPODetails.Location = New System.Drawing.Point(12, 477)
        Me.grdRBPODetails.MultiSelect = False
        Me.grdRBPODetails.Name = "grdRBPODetails"
        Me.grdRBPODetails.ReadOnly = True
        Me.grdRBPODetails.RowHeadersVisible = False
        DataGridViewCellStyle22.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle22.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.Color.Black
        Me.grdRBPODetails.RowsDefaultCellStyle = DataGridViewCellStyle22
        Me.grdRBPODetails.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdRBPODetails.Size = New System.Drawing.Size(449, 146)
        Me.grdRBPODetails.TabIndex = 145
        Me.grdRBPODetails.TabStop = False
        '
        'btnAdd
        '
        Me.btnAdd.BackColor = System.Drawing.Color.Transparent
        Me.btnAdd.Location = New System.Drawing.Point(478, 508)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(67, 22)
        Me.btnAdd.TabIndex = 12
        Me.btnAdd.Text = "Add"
        Me.ttRBPO.SetToolTip(Me.btnAdd, "Click Add to product details")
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
        Me.ttRBPO.SetToolTip(Me.btnEdit, "Click edit to product details")
        Me.btnEdit.UseVisualStyleBackColor = False
        Me.btnEdit.Visible = False
        '
        'btnCusSearch
        '
        Me.btnCusSearch.BackColor = System.Drawing.Color.Transparent
        Me.btnCusSearch.Location = New System.Drawing.Point(247, 301)
        Me.btnCusSearch.Name = "btnCusSearch"
        Me.btnCusSearch.Size = New System.Drawing.Size(22, 23)
        Me.btnCusSearch.TabIndex = 4
        Me.btnCusSearch.TabStop = False
        Me.btnCusSearch.Text = "S"
        Me.ttRBPO.SetToolTip(Me.btnCusSearch, "Search by Customer Name")
        Me.btnCusSearch.UseVisualStyleBackColor = False
        '
        'lblSBillingName
        '
        Me.lblSBillingName.AutoSize = True
        Me.lblSBillingName.BackColor = System.Drawing.Color.Transparent
        Me.lblSBillingName.Location = New System.Drawing.Point(5, 34)
        Me.lblSBillingName.Name = "lblSBillingName"
        Me.lblSBillingName.Size = New System.Drawing.Size(63, 13)
        Me.lblSBillingName.TabIndex = 22
        Me.lblSBillingName.Text = "Billing Name"
        '
        'uegbLBPOSearch
        '
        GridAppearance3.BackColor = System.Drawing.Color.White
        GridAppearance3.BackColor2 = System.Drawing.Color.White
        GridAppearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        GridAppearance3.BorderColor = System.Drawing.Color.Silver
        Me.uegbLBPOSearch.Appearance = GridAppearance3
        GridAppearance2.BackColor = System.Drawing.Color.White
        GridAppearance2.BackColor2 = System.Drawing.Color.White
        GridAppearance2.BorderColor = System.Drawing.Color.Silver
        Me.uegbLBPOSearch.ContentAreaAppearance = GridAppearance2
        Me.uegbLBPOSearch.Controls.Add(Me.uegbpLBPO)
        Me.uegbLBPOSearch.Expanded = False
        Me.uegbLBPOSearch.ExpandedSize = New System.Drawing.Size(303, 263)
        Me.uegbLBPOSearch.ExpansionIndicatorCollapsed = My.Resources.Resources.search
        Me.uegbLBPOSearch.ExpansionIndicatorExpanded = My.Resources.Resources.search
        GridAppearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Circular
        GridAppearance9.BorderColor = System.Drawing.Color.DarkGray
        GridAppearance9.ForeColor = System.Drawing.Color.Black
        Me.uegbLBPOSearch.HeaderAppearance = GridAppearance9
        Me.uegbLBPOSearch.HeaderBorderStyle = CType(15, Infragistics.Win.UIElementBorderStyle)
        Me.uegbLBPOSearch.HeaderClickAction = CType(2, Infragistics.Win.Misc.GroupBoxHeaderClickAction)
        GridAppearance10.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        GridAppearance10.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        GridAppearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        GridAppearance10.BorderColor = System.Drawing.Color.DarkGray
        GridAppearance10.FontData.BoldAsString = "False"
        GridAppearance10.ForeColor = System.Drawing.Color.White
        Me.uegbLBPOSearch.HeaderCollapsedAppearance = GridAppearance10
        GridAppearance11.BackColor = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        GridAppearance11.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(117, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        GridAppearance11.BackGradientStyle = CType(13, Infragistics.Win.GradientStyle)
        GridAppearance11.BorderColor = System.Drawing.Color.DarkGray
        GridAppearance11.FontData.BoldAsString = "False"
        GridAppearance11.ForeColor = System.Drawing.Color.White
        Me.uegbLBPOSearch.HeaderExpandedAppearance = GridAppearance11
        GridAppearance12.ForeColor = System.Drawing.Color.Gainsboro
        Me.uegbLBPOSearch.HeaderHotTrackingAppearance = GridAppearance12
        Me.uegbLBPOSearch.Location = New System.Drawing.Point(709, 120)
        Me.uegbLBPOSearch.Name = "uegbLBPOSearch"
        Me.uegbLBPOSearch.Size = New System.Drawing.Size(303, 28)
        Me.uegbLBPOSearch.TabIndex = 13
        Me.uegbLBPOSearch.Text = "Search"
        Me.uegbLBPOSearch.ViewStyle = CType(3, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'uegbpLBPO
        '
        Me.uegbpLBPO.Controls.Add(Me.txtSAmount)
        Me.uegbpLBPO.Controls.Add(Me.lblSAmount)
        Me.uegbpLBPO.Controls.Add(Me.lblSCustomer)
        Me.uegbpLBPO.Controls.Add(Me.cboCusSearch)
        Me.uegbpLBPO.Controls.Add(Me.txtSChequeNo)
        Me.uegbpLBPO.Controls.Add(Me.txtSCONo)
        Me.uegbpLBPO.Controls.Add(Me.txtSDeliveryName)
        Me.uegbpLBPO.Controls.Add(Me.lblSChequeNo)
        Me.uegbpLBPO.Controls.Add(Me.lblSCustomerOdrNo)
        Me.uegbpLBPO.Controls.Add(Me.lblSDeliveryName)
        Me.uegbpLBPO.Controls.Add(Me.btnShowAll)
        Me.uegbpLBPO.Controls.Add(Me.btnSearch)
        Me.uegbpLBPO.Controls.Add(Me.lblSBillingName)
        Me.uegbpLBPO.Controls.Add(Me.txtSBillingName)
        Me.uegbpLBPO.Location = New System.Drawing.Point(-10000, -10000)
        Me.uegbpLBPO.Name = "uegbpLBPO"
        Me.uegbpLBPO.Size = New System.Drawing.Size(276, 239)
        Me.uegbpLBPO.TabIndex = 0
        Me.uegbpLBPO.Visible = False
        '
        'txtSAmount
        '
        Me.txtSAmount.ForeColor = System.Drawing.Color.Black
        Me.txtSAmount.Location = New System.Drawing.Point(104, 139)
        Me.txtSAmount.MaxLength = 50
        Me.txtSAmount.Name = "txtSAmount"
        Me.txtSAmount.Size = New System.Drawing.Size(175, 21)
        Me.txtSAmount.TabIndex = 24
        '
        'lblSAmount
        '
        Me.lblSAmount.AutoSize = True
        Me.lblSAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblSAmount.Location = New System.Drawing.Point(3, 143)
        Me.lblSAmount.Name = "lblSAmount"
        Me.lblSAmount.Size = New System.Drawing.Size(44, 13)
        Me.lblSAmount.TabIndex = 40
        Me.lblSAmount.Text = "Amount"
        '
        'lblSCustomer
        '
        Me.lblSCustomer.AutoSize = True
        Me.lblSCustomer.BackColor = System.Drawing.Color.Transparent
        Me.lblSCustomer.Location = New System.Drawing.Point(5, 9)
        Me.lblSCustomer.Name = "lblSCustomer"
        Me.lblSCustomer.Size = New System.Drawing.Size(53, 13)
        Me.lblSCustomer.TabIndex = 39
        Me.lblSCustomer.Text = "Customer"
        '
        'cboCusSearch
        '
        Me.cboCusSearch.ForeColor = System.Drawing.Color.Black
        Me.cboCusSearch.FormattingEnabled = True
        Me.cboCusSearch.Location = New System.Drawing.Point(104, 6)
        Me.cboCusSearch.Name = "cboCusSearch"
        Me.cboCusSearch.Size = New System.Drawing.Size(175, 21)
        Me.cboCusSearch.TabIndex = 19
        '
        'txtSChequeNo
        '
        Me.txtSChequeNo.ForeColor = System.Drawing.Color.Black
        Me.txtSChequeNo.Location = New System.Drawing.Point(104, 112)
        Me.txtSChequeNo.MaxLength = 50
        Me.txtSChequeNo.Name = "txtSChequeNo"
        Me.txtSChequeNo.Size = New System.Drawing.Size(175, 21)
        Me.txtSChequeNo.TabIndex = 23
        '
        'txtSCONo
        '
        Me.txtSCONo.ForeColor = System.Drawing.Color.Black
        Me.txtSCONo.Location = New System.Drawing.Point(104, 85)
        Me.txtSCONo.MaxLength = 50
        Me.txtSCONo.Name = "txtSCONo"
        Me.txtSCONo.Size = New System.Drawing.Size(175, 21)
        Me.txtSCONo.TabIndex = 22
        '
        'txtSDeliveryName
        '
        Me.txtSDeliveryName.ForeColor = System.Drawing.Color.Black
        Me.txtSDeliveryName.Location = New System.Drawing.Point(104, 58)
        Me.txtSDeliveryName.MaxLength = 255
        Me.txtSDeliveryName.Name = "txtSDeliveryName"
        Me.txtSDeliveryName.Size = New System.Drawing.Size(175, 21)
        Me.txtSDeliveryName.TabIndex = 21
        '
        'lblSChequeNo
        '
        Me.lblSChequeNo.AutoSize = True
        Me.lblSChequeNo.BackColor = System.Drawing.Color.Transparent
        Me.lblSChequeNo.Location = New System.Drawing.Point(2, 115)
        Me.lblSChequeNo.Name = "lblSChequeNo"
        Me.lblSChequeNo.Size = New System.Drawing.Size(64, 13)
        Me.lblSChequeNo.TabIndex = 32
        Me.lblSChequeNo.Text = "Cheque No."
        '
        'lblSCustomerOdrNo
        '
        Me.lblSCustomerOdrNo.AutoSize = True
        Me.lblSCustomerOdrNo.BackColor = System.Drawing.Color.Transparent
        Me.lblSCustomerOdrNo.Location = New System.Drawing.Point(2, 88)
        Me.lblSCustomerOdrNo.Name = "lblSCustomerOdrNo"
        Me.lblSCustomerOdrNo.Size = New System.Drawing.Size(104, 13)
        Me.lblSCustomerOdrNo.TabIndex = 31
        Me.lblSCustomerOdrNo.Text = "Customer Order No."
        '
        'lblSDeliveryName
        '
        Me.lblSDeliveryName.AutoSize = True
        Me.lblSDeliveryName.BackColor = System.Drawing.Color.Transparent
        Me.lblSDeliveryName.Location = New System.Drawing.Point(2, 61)
        Me.lblSDeliveryName.Name = "lblSDeliveryName"
        Me.lblSDeliveryName.Size = New System.Drawing.Size(76, 13)
        Me.lblSDeliveryName.TabIndex = 30
        Me.lblSDeliveryName.Text = "Delivery Name"
        '
        'btnShowAll
        '
        Me.btnShowAll.Location = New System.Drawing.Point(204, 182)
        Me.btnShowAll.Name = "btnShowAll"
        Me.btnShowAll.Size = New System.Drawing.Size(75, 23)
        Me.btnShowAll.TabIndex = 26
        Me.btnShowAll.Text = "Show All"
        Me.btnShowAll.UseVisualStyleBackColor = True
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(104, 182)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(75, 23)
        Me.btnSearch.TabIndex = 25
        Me.btnSearch.Text = "Search"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'txtSBillingName
        '
        Me.txtSBillingName.ForeColor = System.Drawing.Color.Black
        Me.txtSBillingName.Location = New System.Drawing.Point(104, 31)
        Me.txtSBillingName.MaxLength = 100
        Me.txtSBillingName.Name = "txtSBillingName"
        Me.txtSBillingName.Size = New System.Drawing.Size(175, 21)
        Me.txtSBillingName.TabIndex = 20
        '
        'btnDelete
        '
        Me.btnDelete.BackColor = System.Drawing.Color.Transparent
        Me.btnDelete.Location = New System.Drawing.Point(478, 564)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(67, 22)
        Me.btnDelete.TabIndex = 14
        Me.btnDelete.Text = "Delete"
        Me.ttRBPO.SetToolTip(Me.btnDelete, "Delete Product details")
        Me.btnDelete.UseVisualStyleBackColor = False
        Me.btnDelete.Visible = False
        '
        'btnRefCus
        '
        Me.btnRefCus.BackColor = System.Drawing.Color.Transparent
        Me.btnRefCus.Location = New System.Drawing.Point(302, 301)
        Me.btnRefCus.Name = "btnRefCus"
        Me.btnRefCus.Size = New System.Drawing.Size(22, 23)
        Me.btnRefCus.TabIndex = 6
        Me.btnRefCus.TabStop = False
        Me.btnRefCus.Text = "R"
        Me.ttRBPO.SetToolTip(Me.btnRefCus, "Refresh Customer List")
        Me.btnRefCus.UseVisualStyleBackColor = False
        '
        'btnAddCus
        '
        Me.btnAddCus.BackColor = System.Drawing.Color.Transparent
        Me.btnAddCus.Location = New System.Drawing.Point(274, 301)
        Me.btnAddCus.Name = "btnAddCus"
        Me.btnAddCus.Size = New System.Drawing.Size(22, 23)
        Me.btnAddCus.TabIndex = 5
        Me.btnAddCus.TabStop = False
        Me.btnAddCus.Text = "+"
        Me.ttRBPO.SetToolTip(Me.btnAddCus, "Go to Customer Master")
        Me.btnAddCus.UseVisualStyleBackColor = False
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
        Me.ttRBPO.SetToolTip(Me.btnRefPayMode, "Refresh Payment List")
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
        Me.ttRBPO.SetToolTip(Me.btnAddPayMode, "Go to Parameter Master")
        Me.btnAddPayMode.UseVisualStyleBackColor = False
        '
        'btnCopy
        '
        Me.btnCopy.BackColor = System.Drawing.Color.Transparent
        Me.btnCopy.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCopy.Location = New System.Drawing.Point(341, 383)
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.Size = New System.Drawing.Size(34, 31)
        Me.btnCopy.TabIndex = 10
        Me.btnCopy.Text = ">"
        Me.ttRBPO.SetToolTip(Me.btnCopy, "Copy billing address to delivery address")
        Me.btnCopy.UseVisualStyleBackColor = False
        '
        'txtDeliveryAddress
        '
        Me.txtDeliveryAddress.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDeliveryAddress.ForeColor = System.Drawing.Color.Black
        Me.txtDeliveryAddress.Location = New System.Drawing.Point(472, 368)
        Me.txtDeliveryAddress.MaxLength = 255
        Me.txtDeliveryAddress.Multiline = True
        Me.txtDeliveryAddress.Name = "txtDeliveryAddress"
        Me.txtDeliveryAddress.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtDeliveryAddress.Size = New System.Drawing.Size(196, 87)
        Me.txtDeliveryAddress.TabIndex = 11
        Me.ttRBPO.SetToolTip(Me.txtDeliveryAddress, "Enter delivery address")
        '
        'txtDeliveryName
        '
        Me.txtDeliveryName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDeliveryName.ForeColor = System.Drawing.Color.Black
        Me.txtDeliveryName.Location = New System.Drawing.Point(472, 336)
        Me.txtDeliveryName.MaxLength = 100
        Me.txtDeliveryName.Name = "txtDeliveryName"
        Me.txtDeliveryName.Size = New System.Drawing.Size(196, 21)
        Me.txtDeliveryName.TabIndex = 8
        Me.ttRBPO.SetToolTip(Me.txtDeliveryName, "Enter Delivery name")
        '
        'txtBillingAddress
        '
        Me.txtBillingAddress.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBillingAddress.ForeColor = System.Drawing.Color.Black
        Me.txtBillingAddress.Location = New System.Drawing.Point(115, 368)
        Me.txtBillingAddress.MaxLength = 255
        Me.txtBillingAddress.Multiline = True
        Me.txtBillingAddress.Name = "txtBillingAddress"
        Me.txtBillingAddress.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtBillingAddress.Size = New System.Drawing.Size(209, 87)
        Me.txtBillingAddress.TabIndex = 9
        Me.ttRBPO.SetToolTip(Me.txtBillingAddress, "Enter Billing address")
        '
        'txtBillingName
        '
        Me.txtBillingName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBillingName.ForeColor = System.Drawing.Color.Black
        Me.txtBillingName.Location = New System.Drawing.Point(115, 336)
        Me.txtBillingName.MaxLength = 100
        Me.txtBillingName.Name = "txtBillingName"
        Me.txtBillingName.Size = New System.Drawing.Size(209, 21)
        Me.txtBillingName.TabIndex = 7
        Me.ttRBPO.SetToolTip(Me.txtBillingName, "Enter billing name")
        '
        'cboCustomer
        '
        Me.cboCustomer.ForeColor = System.Drawing.Color.Black
        Me.cboCustomer.FormattingEnabled = True
        Me.cboCustomer.Location = New System.Drawing.Point(115, 303)
        Me.cboCustomer.Name = "cboCustomer"
        Me.cboCustomer.Size = New System.Drawing.Size(125, 21)
        Me.cboCustomer.TabIndex = 3
        Me.ttRBPO.SetToolTip(Me.cboCustomer, "Select Customer")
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
        Me.ttRBPO.SetToolTip(Me.txtAmount, "Enter payment amount")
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
        Me.ttRBPO.SetToolTip(Me.txtRemarks, "Enter remarks")
        '
        'cboPaymentType
        '
        Me.cboPaymentType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPaymentType.ForeColor = System.Drawing.Color.Black
        Me.cboPaymentType.FormattingEnabled = True
        Me.cboPaymentType.Location = New System.Drawing.Point(108, 20)
        Me.cboPaymentType.Name = "cboPaymentType"
        Me.cboPaymentType.Size = New System.Drawing.Size(117, 21)
        Me.cboPaymentType.TabIndex = 15
        Me.ttRBPO.SetToolTip(Me.cboPaymentType, "Select Mode of payment")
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
        Me.ttRBPO.SetToolTip(Me.txtBankName, "Enter bank name")
        '
        'dtpPaymentDate
        '
        Me.dtpPaymentDate.Checked = False
        Me.dtpPaymentDate.CustomFormat = ""
        Me.dtpPaymentDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpPaymentDate.Location = New System.Drawing.Point(108, 50)
        Me.dtpPaymentDate.Name = "dtpPaymentDate"
        Me.dtpPaymentDate.ShowCheckBox = True
        Me.dtpPaymentDate.Size = New System.Drawing.Size(117, 21)
        Me.dtpPaymentDate.TabIndex = 18
        Me.ttRBPO.SetToolTip(Me.dtpPaymentDate, "Enter payment date")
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
        Me.ttRBPO.SetToolTip(Me.txtChequeNo, "Enter cheque no.")
        '
        'epRBPO
        '
        Me.epRBPO.ContainerControl = Me
        '
        'tssClose
        '
        Me.tssClose.Name = "tssClose"
        Me.tssClose.Size = New System.Drawing.Size(6, 36)
        '
        'lblPOSeries
        '
        Me.lblPOSeries.AutoSize = True
        Me.lblPOSeries.BackColor = System.Drawing.Color.Transparent
        Me.lblPOSeries.Location = New System.Drawing.Point(388, 306)
        Me.lblPOSeries.Name = "lblPOSeries"
        Me.lblPOSeries.Size = New System.Drawing.Size(73, 13)
        Me.lblPOSeries.TabIndex = 144
        Me.lblPOSeries.Text = "# PO Series *"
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
        'lblCancelRemarks
        '
        Me.lblCancelRemarks.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCancelRemarks.ForeColor = System.Drawing.Color.Maroon
        Me.lblCancelRemarks.Location = New System.Drawing.Point(469, 145)
        Me.lblCancelRemarks.Name = "lblCancelRemarks"
        Me.lblCancelRemarks.Size = New System.Drawing.Size(220, 71)
        Me.lblCancelRemarks.TabIndex = 143
        Me.lblCancelRemarks.Text = "Cancel Remarks"
        Me.lblCancelRemarks.Visible = False
        '
        'lblCancelTitle
        '
        Me.lblCancelTitle.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCancelTitle.ForeColor = System.Drawing.Color.Maroon
        Me.lblCancelTitle.Location = New System.Drawing.Point(469, 120)
        Me.lblCancelTitle.Name = "lblCancelTitle"
        Me.lblCancelTitle.Size = New System.Drawing.Size(210, 25)
        Me.lblCancelTitle.TabIndex = 142
        Me.lblCancelTitle.Text = "PO is Cancelled"
        Me.lblCancelTitle.Visible = False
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
        'btnCancelRBPOrder
        '
        Me.btnCancelRBPOrder.BackColor = System.Drawing.Color.Transparent
        Me.btnCancelRBPOrder.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancelRBPOrder.Location = New System.Drawing.Point(478, 7)
        Me.btnCancelRBPOrder.Name = "btnCancelRBPOrder"
        Me.btnCancelRBPOrder.Size = New System.Drawing.Size(91, 23)
        Me.btnCancelRBPOrder.TabIndex = 128
        Me.btnCancelRBPOrder.Text = "Cancel PO"
        Me.btnCancelRBPOrder.UseVisualStyleBackColor = False
        Me.btnCancelRBPOrder.Visible = False
        '
        'tssSavePrint
        '
        Me.tssSavePrint.Name = "tssSavePrint"
        Me.tssSavePrint.Size = New System.Drawing.Size(6, 36)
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
        'tssNew
        '
        Me.tssNew.Name = "tssNew"
        Me.tssNew.Size = New System.Drawing.Size(6, 36)
        '
        'txtPOSeries
        '
        Me.txtPOSeries.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPOSeries.ForeColor = System.Drawing.Color.Black
        Me.txtPOSeries.Location = New System.Drawing.Point(472, 303)
        Me.txtPOSeries.MaxLength = 50
        Me.txtPOSeries.Name = "txtPOSeries"
        Me.txtPOSeries.Size = New System.Drawing.Size(196, 21)
        Me.txtPOSeries.TabIndex = 7
        '
        'tssDelete
        '
        Me.tssDelete.Name = "tssDelete"
        Me.tssDelete.Size = New System.Drawing.Size(6, 36)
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
        'tssSave
        '
        Me.tssSave.Name = "tssSave"
        Me.tssSave.Size = New System.Drawing.Size(6, 36)
        '
        'lblDeliveryAddress
        '
        Me.lblDeliveryAddress.AutoSize = True
        Me.lblDeliveryAddress.BackColor = System.Drawing.Color.Transparent
        Me.lblDeliveryAddress.Location = New System.Drawing.Point(381, 371)
        Me.lblDeliveryAddress.Name = "lblDeliveryAddress"
        Me.lblDeliveryAddress.Size = New System.Drawing.Size(88, 13)
        Me.lblDeliveryAddress.TabIndex = 139
        Me.lblDeliveryAddress.Text = "Delivery Address"
        '
        'lblDeliveryName
        '
        Me.lblDeliveryName.AutoSize = True
        Me.lblDeliveryName.BackColor = System.Drawing.Color.Transparent
        Me.lblDeliveryName.Location = New System.Drawing.Point(381, 339)
        Me.lblDeliveryName.Name = "lblDeliveryName"
        Me.lblDeliveryName.Size = New System.Drawing.Size(76, 13)
        Me.lblDeliveryName.TabIndex = 138
        Me.lblDeliveryName.Text = "Delivery Name"
        '
        'lblBillingAddress
        '
        Me.lblBillingAddress.AutoSize = True
        Me.lblBillingAddress.BackColor = System.Drawing.Color.Transparent
        Me.lblBillingAddress.Location = New System.Drawing.Point(18, 371)
        Me.lblBillingAddress.Name = "lblBillingAddress"
        Me.lblBillingAddress.Size = New System.Drawing.Size(84, 13)
        Me.lblBillingAddress.TabIndex = 137
        Me.lblBillingAddress.Text = "Billing Address *"
        '
        'lblBillingName
        '
        Me.lblBillingName.AutoSize = True
        Me.lblBillingName.BackColor = System.Drawing.Color.Transparent
        Me.lblBillingName.Location = New System.Drawing.Point(18, 339)
        Me.lblBillingName.Name = "lblBillingName"
        Me.lblBillingName.Size = New System.Drawing.Size(72, 13)
        Me.lblBillingName.TabIndex = 136
        Me.lblBillingName.Text = "Billing Name *"
        '
        'lblCustomer
        '
        Me.lblCustomer.AutoSize = True
        Me.lblCustomer.BackColor = System.Drawing.Color.Transparent
        Me.lblCustomer.Location = New System.Drawing.Point(18, 306)
        Me.lblCustomer.Name = "lblCustomer"
        Me.lblCustomer.Size = New System.Drawing.Size(62, 13)
        Me.lblCustomer.TabIndex = 135
        Me.lblCustomer.Text = "Customer *"
        '
        'lblRBPODate
        '
        Me.lblRBPODate.AutoSize = True
        Me.lblRBPODate.Location = New System.Drawing.Point(190, 275)
        Me.lblRBPODate.Name = "lblRBPODate"
        Me.lblRBPODate.Size = New System.Drawing.Size(61, 13)
        Me.lblRBPODate.TabIndex = 134
        Me.lblRBPODate.Text = "Order Date"
        '
        'lblCustOrderNo
        '
        Me.lblCustOrderNo.AutoSize = True
        Me.lblCustOrderNo.BackColor = System.Drawing.Color.Transparent
        Me.lblCustOrderNo.Location = New System.Drawing.Point(363, 274)
        Me.lblCustOrderNo.Name = "lblCustOrderNo"
        Me.lblCustOrderNo.Size = New System.Drawing.Size(104, 13)
        Me.lblCustOrderNo.TabIndex = 133
        Me.lblCustOrderNo.Text = "Customer Order No."
        '
        'lblPONo
        '
        Me.lblPONo.AutoSize = True
        Me.lblPONo.BackColor = System.Drawing.Color.Transparent
        Me.lblPONo.Location = New System.Drawing.Point(18, 275)
        Me.lblPONo.Name = "lblPONo"
        Me.lblPONo.Size = New System.Drawing.Size(55, 13)
        Me.lblPONo.TabIndex = 132
        Me.lblPONo.Text = "Order No."
        '
        'dtpRBPODate
        '
        Me.dtpRBPODate.Checked = False
        Me.dtpRBPODate.CustomFormat = ""
        Me.dtpRBPODate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpRBPODate.Location = New System.Drawing.Point(257, 271)
        Me.dtpRBPODate.Name = "dtpRBPODate"
        Me.dtpRBPODate.Size = New System.Drawing.Size(101, 21)
        Me.dtpRBPODate.TabIndex = 2
        '
        'txtCustomerOrderNo
        '
        Me.txtCustomerOrderNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustomerOrderNo.ForeColor = System.Drawing.Color.Black
        Me.txtCustomerOrderNo.Location = New System.Drawing.Point(472, 271)
        Me.txtCustomerOrderNo.MaxLength = 50
        Me.txtCustomerOrderNo.Name = "txtCustomerOrderNo"
        Me.txtCustomerOrderNo.Size = New System.Drawing.Size(120, 21)
        Me.txtCustomerOrderNo.TabIndex = 131
        Me.txtCustomerOrderNo.TabStop = False
        '
        'txtRBPONo
        '
        Me.txtRBPONo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRBPONo.ForeColor = System.Drawing.Color.Black
        Me.txtRBPONo.Location = New System.Drawing.Point(115, 271)
        Me.txtRBPONo.MaxLength = 15
        Me.txtRBPONo.Name = "txtRBPONo"
        Me.txtRBPONo.Size = New System.Drawing.Size(72, 21)
        Me.txtRBPONo.TabIndex = 1
        Me.txtRBPONo.Text = "<<NEW>>"
        '
        'grdRBPOHeader
        '
        Me.grdRBPOHeader.AllowUserToAddRows = False
        Me.grdRBPOHeader.AllowUserToDeleteRows = False
        Me.grdRBPOHeader.AllowUserToOrderColumns = True
        Me.grdRBPOHeader.AllowUserToResizeRows = False
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        Me.grdRBPOHeader.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle2
        Me.grdRBPOHeader.BackgroundColor = System.Drawing.Color.White
        Me.grdRBPOHeader.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdRBPOHeader.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdRBPOHeader.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdRBPOHeader.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.grdRBPOHeader.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdRBPOHeader.EnableHeadersVisualStyles = False
        Me.grdRBPOHeader.GridColor = System.Drawing.Color.Gray
        Me.grdRBPOHeader.Location = New System.Drawing.Point(12, 120)
        Me.grdRBPOHeader.MultiSelect = False
        Me.grdRBPOHeader.Name = "grdRBPOHeader"
        Me.grdRBPOHeader.ReadOnly = True
        Me.grdRBPOHeader.RowHeadersVisible = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        Me.grdRBPOHeader.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.grdRBPOHeader.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdRBPOHeader.Size = New System.Drawing.Size(452, 132)
        Me.grdRBPOHeader.StandardTab = True
        Me.grdRBPOHeader.TabIndex = 0
        Me.grdRBPOHeader.TabStop = False
        '
        'tsRBPO
        '
        Me.tsRBPO.BackColor = System.Drawing.Color.White
        Me.tsRBPO.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsRBPO.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbNew, Me.tssNew, Me.tsbSave, Me.tssSave, Me.tsbPrint, Me.tssDelete, Me.tsbSavePrint, Me.tssSavePrint, Me.tsbDelete, Me.tssClose, Me.tsbClose, Me.tsbrbcancelpo})
        Me.tsRBPO.Location = New System.Drawing.Point(0, 0)
        Me.tsRBPO.Name = "tsRBPO"
        Me.tsRBPO.Size = New System.Drawing.Size(1028, 36)
        Me.tsRBPO.TabIndex = 121
        Me.tsRBPO.Text = "Parameter"
        '
        'tsbrbcancelpo
        '
        Me.tsbrbcancelpo.Image = My.Resources.Resources.cancel
        Me.tsbrbcancelpo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbrbcancelpo.Name = "tsbrbcancelpo"
        Me.tsbrbcancelpo.Size = New System.Drawing.Size(60, 33)
        Me.tsbrbcancelpo.Text = "Cancel PO"
        Me.tsbrbcancelpo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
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
        Me.grpPaymentDetails.TabIndex = 150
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
        GridAppearance1.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(177, Byte), Integer))
        GridAppearance1.BackColor2 = System.Drawing.Color.White
        GridAppearance1.BackGradientStyle = CType(14, Infragistics.Win.GradientStyle)
        Me.ugbDetails.Appearance = GridAppearance1
        Me.ugbDetails.BorderStyle = CType(4, Infragistics.Win.Misc.GroupBoxBorderStyle)
        Me.ugbDetails.Controls.Add(Me.lblDisplay)
        Me.ugbDetails.Controls.Add(Me.lblProDet)
        Me.ugbDetails.Controls.Add(Me.lblEmo)
        Me.ugbDetails.Dock = System.Windows.Forms.DockStyle.Top
        GridAppearance4.BackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ugbDetails.HeaderAppearance = GridAppearance4
        Me.ugbDetails.HeaderBorderStyle = CType(10, Infragistics.Win.UIElementBorderStyle)
        Me.ugbDetails.HeaderPosition = CType(9, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.ugbDetails.Location = New System.Drawing.Point(0, 36)
        Me.ugbDetails.Name = "ugbDetails"
        Me.ugbDetails.Size = New System.Drawing.Size(1028, 58)
        Me.ugbDetails.TabIndex = 1012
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
        Me.lblProDet.Location = New System.Drawing.Point(147, 11)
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
        'frmRetailBilling_PO
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1028, 746)
        Me.Controls.Add(Me.ugbDetails)
        Me.Controls.Add(Me.lblTrialCount)
        Me.Controls.Add(Me.grpPaymentDetails)
        Me.Controls.Add(Me.lblTotalAmount)
        Me.Controls.Add(Me.txtTotalAmount)
        Me.Controls.Add(Me.lblPOrderDetails)
        Me.Controls.Add(Me.grdRBPODetails)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.btnCusSearch)
        Me.Controls.Add(Me.uegbLBPOSearch)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.lblPOSeries)
        Me.Controls.Add(Me.lblCancelRemarks)
        Me.Controls.Add(Me.lblCancelTitle)
        Me.Controls.Add(Me.btnCancelRBPOrder)
        Me.Controls.Add(Me.btnRefCus)
        Me.Controls.Add(Me.btnAddCus)
        Me.Controls.Add(Me.txtPOSeries)
        Me.Controls.Add(Me.btnCopy)
        Me.Controls.Add(Me.lblDeliveryAddress)
        Me.Controls.Add(Me.lblDeliveryName)
        Me.Controls.Add(Me.lblBillingAddress)
        Me.Controls.Add(Me.lblBillingName)
        Me.Controls.Add(Me.lblCustomer)
        Me.Controls.Add(Me.lblRBPODate)
        Me.Controls.Add(Me.lblCustOrderNo)
        Me.Controls.Add(Me.lblPONo)
        Me.Controls.Add(Me.dtpRBPODate)
        Me.Controls.Add(Me.txtDeliveryAddress)
        Me.Controls.Add(Me.txtDeliveryName)
        Me.Controls.Add(Me.txtBillingAddress)
        Me.Controls.Add(Me.txtBillingName)
        Me.Controls.Add(Me.cboCustomer)
        Me.Controls.Add(Me.txtCustomerOrderNo)
        Me.Controls.Add(Me.txtRBPONo)
        Me.Controls.Add(Me.grdRBPOHeader)
        Me.Controls.Add(Me.tsRBPO)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Name = "frmRetailBilling_PO"
        Me.ShowInTaskbar = False
        Me.Text = "Retail Billing - Purchase Order"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.grdRBPODetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uegbLBPOSearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uegbLBPOSearch.ResumeLayout(False)
        Me.uegbpLBPO.ResumeLayout(False)
        Me.uegbpLBPO.PerformLayout()
        CType(Me.epRBPO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdRBPOHeader, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tsRBPO.ResumeLayout(False)
        Me.tsRBPO.PerformLayout()
        Me.grpPaymentDetails.ResumeLayout(False)
        Me.grpPaymentDetails.PerformLayout()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbDetails.ResumeLayout(False)
        Me.ugbDetails.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
