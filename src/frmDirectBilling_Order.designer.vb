Namespace Organizer
Partial Class frmDirectBilling_Order
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim appr10 As Infragistics.Win.Appearance
        Dim appr8 As Infragistics.Win.Appearance
        Dim appr14 As Infragistics.Win.Appearance
        Dim appr9 As Infragistics.Win.Appearance
        Dim appr12 As Infragistics.Win.Appearance
        Dim appr13 As Infragistics.Win.Appearance
        Dim appr11 As Infragistics.Win.Appearance
        Dim appr7 As Infragistics.Win.Appearance
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        appr10 = New Infragistics.Win.Appearance
        appr8 = New Infragistics.Win.Appearance
        appr14 = New Infragistics.Win.Appearance
        appr9 = New Infragistics.Win.Appearance
        appr12 = New Infragistics.Win.Appearance
        appr13 = New Infragistics.Win.Appearance
        appr7 = New Infragistics.Win.Appearance
        appr11 = New Infragistics.Win.Appearance
        Me.grdDBOrder = New System.Windows.Forms.DataGridView
        Me.grdOrderDetails = New System.Windows.Forms.DataGridView
        Me.txtOrderNo = New System.Windows.Forms.TextBox
        Me.txtCompanyOrderNo = New System.Windows.Forms.TextBox
        Me.cboParentCompany = New System.Windows.Forms.ComboBox
        Me.cboCustomer = New System.Windows.Forms.ComboBox
        Me.txtBillingName = New System.Windows.Forms.TextBox
        Me.txtBillingAddress = New System.Windows.Forms.TextBox
        Me.txtDeliveryAddress = New System.Windows.Forms.TextBox
        Me.txtDeliveryName = New System.Windows.Forms.TextBox
        Me.cboPaymentType = New System.Windows.Forms.ComboBox
        Me.dtpPaymentDate = New System.Windows.Forms.DateTimePicker
        Me.txtChequeNo = New System.Windows.Forms.TextBox
        Me.txtAmount = New System.Windows.Forms.TextBox
        Me.txtBankName = New System.Windows.Forms.TextBox
        Me.txtRemarks = New System.Windows.Forms.TextBox
        Me.grpPaymentDetails = New System.Windows.Forms.GroupBox
        Me.btnRefPayMode = New System.Windows.Forms.Button
        Me.lblRemarks = New System.Windows.Forms.Label
        Me.btnAddPayMode = New System.Windows.Forms.Button
        Me.lblBankName = New System.Windows.Forms.Label
        Me.lblAmount = New System.Windows.Forms.Label
        Me.lblChequeNo = New System.Windows.Forms.Label
        Me.lblPaymentDate = New System.Windows.Forms.Label
        Me.lblModeOfPayment = New System.Windows.Forms.Label
        Me.dtpOrderDate = New System.Windows.Forms.DateTimePicker
        Me.lblOrderNo = New System.Windows.Forms.Label
        Me.lblComOrderNo = New System.Windows.Forms.Label
        Me.lblOrderDate = New System.Windows.Forms.Label
        Me.lblParentCompany = New System.Windows.Forms.Label
        Me.lblCustomer = New System.Windows.Forms.Label
        Me.lblBillingName = New System.Windows.Forms.Label
        Me.lblBillingAddress = New System.Windows.Forms.Label
        Me.lblDeliveryName = New System.Windows.Forms.Label
        Me.lblDeliveryAddress = New System.Windows.Forms.Label
        Me.lblOrderDetails = New System.Windows.Forms.Label
        Me.btnAdd = New System.Windows.Forms.Button
        Me.btnEdit = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.lblTotalAmount = New System.Windows.Forms.Label
        Me.txtTotalAmount = New System.Windows.Forms.TextBox
        Me.btnCopy = New System.Windows.Forms.Button
        Me.btnRefPC = New System.Windows.Forms.Button
        Me.btnAddPC = New System.Windows.Forms.Button
        Me.btnRefCus = New System.Windows.Forms.Button
        Me.btnAddCus = New System.Windows.Forms.Button
        Me.ttDBOrder = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnCusSearch = New System.Windows.Forms.Button
        Me.epDBOrder = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.btnCancelDBOrder = New System.Windows.Forms.Button
        Me.lblCancelTitle = New System.Windows.Forms.Label
        Me.lblCancelRemarks = New System.Windows.Forms.Label
        Me.uegbDBOSearch = New Infragistics.Win.Misc.UltraExpandableGroupBox
        Me.uegbpDBOrder = New Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
        Me.lblCusSearch = New System.Windows.Forms.Label
        Me.lblSAmount = New System.Windows.Forms.Label
        Me.cboSearchCus = New System.Windows.Forms.ComboBox
        Me.txtSAmount = New System.Windows.Forms.TextBox
        Me.txtSChequeNo = New System.Windows.Forms.TextBox
        Me.txtSCON = New System.Windows.Forms.TextBox
        Me.txtSDN = New System.Windows.Forms.TextBox
        Me.lblSTelNo = New System.Windows.Forms.Label
        Me.lblSCON = New System.Windows.Forms.Label
        Me.lblSDeliveryName = New System.Windows.Forms.Label
        Me.btnShowAll = New System.Windows.Forms.Button
        Me.btnSearch = New System.Windows.Forms.Button
        Me.lblSBillingName = New System.Windows.Forms.Label
        Me.txtSBillingName = New System.Windows.Forms.TextBox
        Me.tsDBOrder = New System.Windows.Forms.ToolStrip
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
        Me.tsbcancelorder = New System.Windows.Forms.ToolStripButton
        Me.lblTrialCount = New System.Windows.Forms.Label
        Me.ugbDetails = New Infragistics.Win.Misc.UltraGroupBox
        Me.lblDisplay = New System.Windows.Forms.Label
        Me.lblProDet = New System.Windows.Forms.Label
        Me.lblEmo = New System.Windows.Forms.Label
        CType(Me.grdDBOrder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdOrderDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpPaymentDetails.SuspendLayout()
        CType(Me.epDBOrder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uegbDBOSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uegbDBOSearch.SuspendLayout()
        Me.uegbpDBOrder.SuspendLayout()
        Me.tsDBOrder.SuspendLayout()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbDetails.SuspendLayout()
        Me.SuspendLayout()
        '
        'grdDBOrder
        '
        Me.grdDBOrder.AllowUserToAddRows = False
        Me.grdDBOrder.AllowUserToDeleteRows = False
        Me.grdDBOrder.AllowUserToOrderColumns = True
        Me.grdDBOrder.AllowUserToResizeRows = False
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.grdDBOrder.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdDBOrder.BackgroundColor = System.Drawing.Color.White
        Me.grdDBOrder.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdDBOrder.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdDBOrder.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Single
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdDBOrder.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grdDBOrder.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdDBOrder.EnableHeadersVisualStyles = False
        Me.grdDBOrder.GridColor = System.Drawing.Color.Gray
        Me.grdDBOrder.Location = New System.Drawing.Point(12, 120)
        Me.grdDBOrder.MultiSelect = False
        Me.grdDBOrder.Name = "grdDBOrder"
        Me.grdDBOrder.ReadOnly = True
        Me.grdDBOrder.RowHeadersVisible = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        Me.grdDBOrder.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.grdDBOrder.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdDBOrder.Size = New System.Drawing.Size(461, 132)
        Me.grdDBOrder.StandardTab = True
        Me.grdDBOrder.TabIndex = 8
        Me.grdDBOrder.TabStop = False
        '
        'grdOrderDetails
        '
        Me.grdOrderDetails.AllowUserToAddRows = False
        Me.grdOrderDetails.AllowUserToDeleteRows = False
        Me.grdOrderDetails.AllowUserToOrderColumns = True
        Me.grdOrderDetails.AllowUserToResizeRows = False
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        Me.grdOrderDetails.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.grdOrderDetails.BackgroundColor = System.Drawing.Color.White
        Me.grdOrderDetails.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdOrderDetails.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdOrderDetails.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Single
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdOrderDetails.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.grdOrderDetails.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdOrderDetails.EnableHeadersVisualStyles = False
        Me.grdOrderDetails.GridColor = System.Drawing.Color.Gray
        Me.grdOrderDetails.Location = New System.Drawing.Point(12, 500)
        Me.grdOrderDetails.MultiSelect = False
        Me.grdOrderDetails.Name = "grdOrderDetails"
        Me.grdOrderDetails.ReadOnly = True
        Me.grdOrderDetails.RowHeadersVisible = False
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.Black
        Me.grdOrderDetails.RowsDefaultCellStyle = DataGridViewCellStyle6
        Me.grdOrderDetails.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdOrderDetails.Size = New System.Drawing.Size(449, 112)
        Me.grdOrderDetails.TabIndex = 10
        Me.grdOrderDetails.TabStop = False
        '
        'txtOrderNo
        '
        Me.txtOrderNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOrderNo.ForeColor = System.Drawing.Color.Black
        Me.txtOrderNo.Location = New System.Drawing.Point(109, 271)
        Me.txtOrderNo.MaxLength = 15
        Me.txtOrderNo.Name = "txtOrderNo"
        Me.txtOrderNo.Size = New System.Drawing.Size(72, 21)
        Me.txtOrderNo.TabIndex = 11
        Me.txtOrderNo.Text = "<<NEW>>"
        '
        'txtCompanyOrderNo
        '
        Me.txtCompanyOrderNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompanyOrderNo.ForeColor = System.Drawing.Color.Black
        Me.txtCompanyOrderNo.Location = New System.Drawing.Point(475, 273)
        Me.txtCompanyOrderNo.MaxLength = 50
        Me.txtCompanyOrderNo.Name = "txtCompanyOrderNo"
        Me.txtCompanyOrderNo.Size = New System.Drawing.Size(120, 21)
        Me.txtCompanyOrderNo.TabIndex = 12
        Me.txtCompanyOrderNo.TabStop = False
        '
        'cboParentCompany
        '
        Me.cboParentCompany.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboParentCompany.ForeColor = System.Drawing.Color.Black
        Me.cboParentCompany.FormattingEnabled = True
        Me.cboParentCompany.Location = New System.Drawing.Point(109, 299)
        Me.cboParentCompany.Name = "cboParentCompany"
        Me.cboParentCompany.Size = New System.Drawing.Size(121, 21)
        Me.cboParentCompany.TabIndex = 1
        Me.ttDBOrder.SetToolTip(Me.cboParentCompany, "Select Parent Company")
        '
        'cboCustomer
        '
        Me.cboCustomer.ForeColor = System.Drawing.Color.Black
        Me.cboCustomer.FormattingEnabled = True
        Me.cboCustomer.Location = New System.Drawing.Point(109, 330)
        Me.cboCustomer.Name = "cboCustomer"
        Me.cboCustomer.Size = New System.Drawing.Size(121, 21)
        Me.cboCustomer.TabIndex = 4
        Me.ttDBOrder.SetToolTip(Me.cboCustomer, "Select Customer")
        '
        'txtBillingName
        '
        Me.txtBillingName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBillingName.ForeColor = System.Drawing.Color.Black
        Me.txtBillingName.Location = New System.Drawing.Point(109, 360)
        Me.txtBillingName.MaxLength = 100
        Me.txtBillingName.Name = "txtBillingName"
        Me.txtBillingName.Size = New System.Drawing.Size(209, 21)
        Me.txtBillingName.TabIndex = 8
        Me.ttDBOrder.SetToolTip(Me.txtBillingName, "Billing Name")
        '
        'txtBillingAddress
        '
        Me.txtBillingAddress.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBillingAddress.ForeColor = System.Drawing.Color.Black
        Me.txtBillingAddress.Location = New System.Drawing.Point(109, 389)
        Me.txtBillingAddress.MaxLength = 255
        Me.txtBillingAddress.Multiline = True
        Me.txtBillingAddress.Name = "txtBillingAddress"
        Me.txtBillingAddress.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtBillingAddress.Size = New System.Drawing.Size(209, 87)
        Me.txtBillingAddress.TabIndex = 10
        Me.ttDBOrder.SetToolTip(Me.txtBillingAddress, "Billing Address")
        '
        'txtDeliveryAddress
        '
        Me.txtDeliveryAddress.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDeliveryAddress.ForeColor = System.Drawing.Color.Black
        Me.txtDeliveryAddress.Location = New System.Drawing.Point(476, 389)
        Me.txtDeliveryAddress.MaxLength = 255
        Me.txtDeliveryAddress.Multiline = True
        Me.txtDeliveryAddress.Name = "txtDeliveryAddress"
        Me.txtDeliveryAddress.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtDeliveryAddress.Size = New System.Drawing.Size(196, 87)
        Me.txtDeliveryAddress.TabIndex = 12
        '
        'txtDeliveryName
        '
        Me.txtDeliveryName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDeliveryName.ForeColor = System.Drawing.Color.Black
        Me.txtDeliveryName.Location = New System.Drawing.Point(476, 360)
        Me.txtDeliveryName.MaxLength = 100
        Me.txtDeliveryName.Name = "txtDeliveryName"
        Me.txtDeliveryName.Size = New System.Drawing.Size(196, 21)
        Me.txtDeliveryName.TabIndex = 9
        Me.ttDBOrder.SetToolTip(Me.txtDeliveryName, "Delivery Name")
        '
        'cboPaymentType
        '
        Me.cboPaymentType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPaymentType.ForeColor = System.Drawing.Color.Black
        Me.cboPaymentType.FormattingEnabled = True
        Me.cboPaymentType.Location = New System.Drawing.Point(106, 20)
        Me.cboPaymentType.Name = "cboPaymentType"
        Me.cboPaymentType.Size = New System.Drawing.Size(116, 21)
        Me.cboPaymentType.TabIndex = 16
        Me.ttDBOrder.SetToolTip(Me.cboPaymentType, "Select Mode of payment")
        '
        'dtpPaymentDate
        '
        Me.dtpPaymentDate.Checked = False
        Me.dtpPaymentDate.CustomFormat = ""
        Me.dtpPaymentDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpPaymentDate.Location = New System.Drawing.Point(106, 50)
        Me.dtpPaymentDate.Name = "dtpPaymentDate"
        Me.dtpPaymentDate.ShowCheckBox = True
        Me.dtpPaymentDate.Size = New System.Drawing.Size(116, 21)
        Me.dtpPaymentDate.TabIndex = 19
        Me.ttDBOrder.SetToolTip(Me.dtpPaymentDate, "Enter payment date")
        '
        'txtChequeNo
        '
        Me.txtChequeNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChequeNo.ForeColor = System.Drawing.Color.Black
        Me.txtChequeNo.Location = New System.Drawing.Point(106, 82)
        Me.txtChequeNo.MaxLength = 9
        Me.txtChequeNo.Name = "txtChequeNo"
        Me.txtChequeNo.Size = New System.Drawing.Size(173, 21)
        Me.txtChequeNo.TabIndex = 20
        Me.ttDBOrder.SetToolTip(Me.txtChequeNo, "Enter Cheque no.")
        '
        'txtAmount
        '
        Me.txtAmount.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAmount.ForeColor = System.Drawing.Color.Black
        Me.txtAmount.Location = New System.Drawing.Point(106, 113)
        Me.txtAmount.MaxLength = 10
        Me.txtAmount.Name = "txtAmount"
        Me.txtAmount.Size = New System.Drawing.Size(173, 21)
        Me.txtAmount.TabIndex = 21
        Me.ttDBOrder.SetToolTip(Me.txtAmount, "Enter amount")
        '
        'txtBankName
        '
        Me.txtBankName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBankName.ForeColor = System.Drawing.Color.Black
        Me.txtBankName.Location = New System.Drawing.Point(106, 144)
        Me.txtBankName.MaxLength = 100
        Me.txtBankName.Name = "txtBankName"
        Me.txtBankName.Size = New System.Drawing.Size(173, 21)
        Me.txtBankName.TabIndex = 22
        Me.ttDBOrder.SetToolTip(Me.txtBankName, "Enter bank name")
        '
        'txtRemarks
        '
        Me.txtRemarks.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRemarks.ForeColor = System.Drawing.Color.Black
        Me.txtRemarks.Location = New System.Drawing.Point(106, 175)
        Me.txtRemarks.MaxLength = 255
        Me.txtRemarks.Multiline = True
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtRemarks.Size = New System.Drawing.Size(173, 62)
        Me.txtRemarks.TabIndex = 23
        Me.ttDBOrder.SetToolTip(Me.txtRemarks, "Enter remarks")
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
        Me.grpPaymentDetails.Size = New System.Drawing.Size(298, 253)
        Me.grpPaymentDetails.TabIndex = 25
        Me.grpPaymentDetails.TabStop = False
        Me.grpPaymentDetails.Text = "Payment Details"
        '
        'btnRefPayMode
        '
        Me.btnRefPayMode.BackColor = System.Drawing.Color.Transparent
        Me.btnRefPayMode.Location = New System.Drawing.Point(257, 18)
        Me.btnRefPayMode.Name = "btnRefPayMode"
        Me.btnRefPayMode.Size = New System.Drawing.Size(22, 23)
        Me.btnRefPayMode.TabIndex = 18
        Me.btnRefPayMode.TabStop = False
        Me.btnRefPayMode.Text = "R"
        Me.ttDBOrder.SetToolTip(Me.btnRefPayMode, "Refresh Payment List")
        Me.btnRefPayMode.UseVisualStyleBackColor = False
        '
        'lblRemarks
        '
        Me.lblRemarks.AutoSize = True
        Me.lblRemarks.Location = New System.Drawing.Point(10, 178)
        Me.lblRemarks.Name = "lblRemarks"
        Me.lblRemarks.Size = New System.Drawing.Size(48, 13)
        Me.lblRemarks.TabIndex = 41
        Me.lblRemarks.Text = "Remarks"
        '
        'btnAddPayMode
        '
        Me.btnAddPayMode.BackColor = System.Drawing.Color.Transparent
        Me.btnAddPayMode.Location = New System.Drawing.Point(229, 18)
        Me.btnAddPayMode.Name = "btnAddPayMode"
        Me.btnAddPayMode.Size = New System.Drawing.Size(22, 23)
        Me.btnAddPayMode.TabIndex = 17
        Me.btnAddPayMode.TabStop = False
        Me.btnAddPayMode.Text = "+"
        Me.ttDBOrder.SetToolTip(Me.btnAddPayMode, "Go to Parameter Master")
        Me.btnAddPayMode.UseVisualStyleBackColor = False
        '
        'lblBankName
        '
        Me.lblBankName.AutoSize = True
        Me.lblBankName.Location = New System.Drawing.Point(10, 147)
        Me.lblBankName.Name = "lblBankName"
        Me.lblBankName.Size = New System.Drawing.Size(60, 13)
        Me.lblBankName.TabIndex = 40
        Me.lblBankName.Text = "Bank Name"
        '
        'lblAmount
        '
        Me.lblAmount.AutoSize = True
        Me.lblAmount.Location = New System.Drawing.Point(9, 116)
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Size = New System.Drawing.Size(44, 13)
        Me.lblAmount.TabIndex = 39
        Me.lblAmount.Text = "Amount"
        '
        'lblChequeNo
        '
        Me.lblChequeNo.AutoSize = True
        Me.lblChequeNo.Location = New System.Drawing.Point(10, 85)
        Me.lblChequeNo.Name = "lblChequeNo"
        Me.lblChequeNo.Size = New System.Drawing.Size(64, 13)
        Me.lblChequeNo.TabIndex = 38
        Me.lblChequeNo.Text = "Cheque No."
        '
        'lblPaymentDate
        '
        Me.lblPaymentDate.AutoSize = True
        Me.lblPaymentDate.Location = New System.Drawing.Point(9, 54)
        Me.lblPaymentDate.Name = "lblPaymentDate"
        Me.lblPaymentDate.Size = New System.Drawing.Size(75, 13)
        Me.lblPaymentDate.TabIndex = 37
        Me.lblPaymentDate.Text = "Payment Date"
        '
        'lblModeOfPayment
        '
        Me.lblModeOfPayment.AutoSize = True
        Me.lblModeOfPayment.Location = New System.Drawing.Point(9, 23)
        Me.lblModeOfPayment.Name = "lblModeOfPayment"
        Me.lblModeOfPayment.Size = New System.Drawing.Size(91, 13)
        Me.lblModeOfPayment.TabIndex = 36
        Me.lblModeOfPayment.Text = "Mode of Payment"
        '
        'dtpOrderDate
        '
        Me.dtpOrderDate.Checked = False
        Me.dtpOrderDate.CustomFormat = ""
        Me.dtpOrderDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpOrderDate.Location = New System.Drawing.Point(257, 272)
        Me.dtpOrderDate.Name = "dtpOrderDate"
        Me.dtpOrderDate.Size = New System.Drawing.Size(101, 21)
        Me.dtpOrderDate.TabIndex = 12
        '
        'lblOrderNo
        '
        Me.lblOrderNo.AutoSize = True
        Me.lblOrderNo.BackColor = System.Drawing.Color.Transparent
        Me.lblOrderNo.Location = New System.Drawing.Point(12, 275)
        Me.lblOrderNo.Name = "lblOrderNo"
        Me.lblOrderNo.Size = New System.Drawing.Size(55, 13)
        Me.lblOrderNo.TabIndex = 27
        Me.lblOrderNo.Text = "Order No."
        '
        'lblComOrderNo
        '
        Me.lblComOrderNo.AutoSize = True
        Me.lblComOrderNo.BackColor = System.Drawing.Color.Transparent
        Me.lblComOrderNo.Location = New System.Drawing.Point(366, 276)
        Me.lblComOrderNo.Name = "lblComOrderNo"
        Me.lblComOrderNo.Size = New System.Drawing.Size(103, 13)
        Me.lblComOrderNo.TabIndex = 28
        Me.lblComOrderNo.Text = "Company Order No."
        '
        'lblOrderDate
        '
        Me.lblOrderDate.AutoSize = True
        Me.lblOrderDate.BackColor = System.Drawing.Color.Transparent
        Me.lblOrderDate.Location = New System.Drawing.Point(195, 276)
        Me.lblOrderDate.Name = "lblOrderDate"
        Me.lblOrderDate.Size = New System.Drawing.Size(61, 13)
        Me.lblOrderDate.TabIndex = 29
        Me.lblOrderDate.Text = "Order Date"
        '
        'lblParentCompany
        '
        Me.lblParentCompany.AutoSize = True
        Me.lblParentCompany.BackColor = System.Drawing.Color.Transparent
        Me.lblParentCompany.Location = New System.Drawing.Point(12, 303)
        Me.lblParentCompany.Name = "lblParentCompany"
        Me.lblParentCompany.Size = New System.Drawing.Size(96, 13)
        Me.lblParentCompany.TabIndex = 30
        Me.lblParentCompany.Text = "Parent Company *"
        '
        'lblCustomer
        '
        Me.lblCustomer.AutoSize = True
        Me.lblCustomer.BackColor = System.Drawing.Color.Transparent
        Me.lblCustomer.Location = New System.Drawing.Point(12, 334)
        Me.lblCustomer.Name = "lblCustomer"
        Me.lblCustomer.Size = New System.Drawing.Size(62, 13)
        Me.lblCustomer.TabIndex = 31
        Me.lblCustomer.Text = "Customer *"
        '
        'lblBillingName
        '
        Me.lblBillingName.AutoSize = True
        Me.lblBillingName.BackColor = System.Drawing.Color.Transparent
        Me.lblBillingName.Location = New System.Drawing.Point(12, 363)
        Me.lblBillingName.Name = "lblBillingName"
        Me.lblBillingName.Size = New System.Drawing.Size(72, 13)
        Me.lblBillingName.TabIndex = 32
        Me.lblBillingName.Text = "Billing Name *"
        '
        'lblBillingAddress
        '
        Me.lblBillingAddress.AutoSize = True
        Me.lblBillingAddress.BackColor = System.Drawing.Color.Transparent
        Me.lblBillingAddress.Location = New System.Drawing.Point(12, 392)
        Me.lblBillingAddress.Name = "lblBillingAddress"
        Me.lblBillingAddress.Size = New System.Drawing.Size(78, 13)
        Me.lblBillingAddress.TabIndex = 33
        Me.lblBillingAddress.Text = "Billing Address "
        '
        'lblDeliveryName
        '
        Me.lblDeliveryName.AutoSize = True
        Me.lblDeliveryName.BackColor = System.Drawing.Color.Transparent
        Me.lblDeliveryName.Location = New System.Drawing.Point(385, 363)
        Me.lblDeliveryName.Name = "lblDeliveryName"
        Me.lblDeliveryName.Size = New System.Drawing.Size(76, 13)
        Me.lblDeliveryName.TabIndex = 34
        Me.lblDeliveryName.Text = "Delivery Name"
        '
        'lblDeliveryAddress
        '
        Me.lblDeliveryAddress.AutoSize = True
        Me.lblDeliveryAddress.BackColor = System.Drawing.Color.Transparent
        Me.lblDeliveryAddress.Location = New System.Drawing.Point(385, 389)
        Me.lblDeliveryAddress.Name = "lblDeliveryAddress"
        Me.lblDeliveryAddress.Size = New System.Drawing.Size(88, 13)
        Me.lblDeliveryAddress.TabIndex = 35
        Me.lblDeliveryAddress.Text = "Delivery Address"
        '
        'lblOrderDetails
        '
        Me.lblOrderDetails.BackColor = System.Drawing.Color.Transparent
        Me.lblOrderDetails.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrderDetails.Location = New System.Drawing.Point(12, 479)
        Me.lblOrderDetails.Name = "lblOrderDetails"
        Me.lblOrderDetails.Size = New System.Drawing.Size(449, 18)
        Me.lblOrderDetails.TabIndex = 36
        Me.lblOrderDetails.Text = "Order Details *"
        '
        'btnAdd
        '
        Me.btnAdd.BackColor = System.Drawing.Color.Transparent
        Me.btnAdd.Location = New System.Drawing.Point(478, 521)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(67, 22)
        Me.btnAdd.TabIndex = 13
        Me.btnAdd.Text = "Add"
        Me.ttDBOrder.SetToolTip(Me.btnAdd, "Add Product Detail")
        Me.btnAdd.UseVisualStyleBackColor = False
        '
        'btnEdit
        '
        Me.btnEdit.BackColor = System.Drawing.Color.Transparent
        Me.btnEdit.Location = New System.Drawing.Point(478, 549)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(67, 22)
        Me.btnEdit.TabIndex = 14
        Me.btnEdit.Text = "Edit"
        Me.ttDBOrder.SetToolTip(Me.btnEdit, "Edit Product Detail")
        Me.btnEdit.UseVisualStyleBackColor = False
        Me.btnEdit.Visible = False
        '
        'btnDelete
        '
        Me.btnDelete.BackColor = System.Drawing.Color.Transparent
        Me.btnDelete.Location = New System.Drawing.Point(478, 577)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(67, 22)
        Me.btnDelete.TabIndex = 15
        Me.btnDelete.Text = "Delete"
        Me.ttDBOrder.SetToolTip(Me.btnDelete, "Delete Product Detail")
        Me.btnDelete.UseVisualStyleBackColor = False
        Me.btnDelete.Visible = False
        '
        'lblTotalAmount
        '
        Me.lblTotalAmount.AutoSize = True
        Me.lblTotalAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblTotalAmount.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalAmount.Location = New System.Drawing.Point(250, 626)
        Me.lblTotalAmount.Name = "lblTotalAmount"
        Me.lblTotalAmount.Size = New System.Drawing.Size(84, 13)
        Me.lblTotalAmount.TabIndex = 40
        Me.lblTotalAmount.Text = "Total Amount"
        '
        'txtTotalAmount
        '
        Me.txtTotalAmount.BackColor = System.Drawing.Color.Gainsboro
        Me.txtTotalAmount.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalAmount.Location = New System.Drawing.Point(340, 623)
        Me.txtTotalAmount.MaxLength = 50
        Me.txtTotalAmount.Name = "txtTotalAmount"
        Me.txtTotalAmount.ReadOnly = True
        Me.txtTotalAmount.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtTotalAmount.Size = New System.Drawing.Size(120, 21)
        Me.txtTotalAmount.TabIndex = 41
        Me.txtTotalAmount.TabStop = False
        Me.txtTotalAmount.Text = "0"
        '
        'btnCopy
        '
        Me.btnCopy.BackColor = System.Drawing.Color.Transparent
        Me.btnCopy.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCopy.Location = New System.Drawing.Point(341, 407)
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.Size = New System.Drawing.Size(34, 31)
        Me.btnCopy.TabIndex = 11
        Me.btnCopy.Text = ">"
        Me.ttDBOrder.SetToolTip(Me.btnCopy, "Copy Billing address to Delivery address")
        Me.btnCopy.UseVisualStyleBackColor = False
        '
        'btnRefPC
        '
        Me.btnRefPC.BackColor = System.Drawing.Color.Transparent
        Me.btnRefPC.Location = New System.Drawing.Point(296, 297)
        Me.btnRefPC.Name = "btnRefPC"
        Me.btnRefPC.Size = New System.Drawing.Size(22, 23)
        Me.btnRefPC.TabIndex = 3
        Me.btnRefPC.TabStop = False
        Me.btnRefPC.Text = "R"
        Me.ttDBOrder.SetToolTip(Me.btnRefPC, "Refresh Parent Company List")
        Me.btnRefPC.UseVisualStyleBackColor = False
        '
        'btnAddPC
        '
        Me.btnAddPC.BackColor = System.Drawing.Color.Transparent
        Me.btnAddPC.Location = New System.Drawing.Point(268, 297)
        Me.btnAddPC.Name = "btnAddPC"
        Me.btnAddPC.Size = New System.Drawing.Size(22, 23)
        Me.btnAddPC.TabIndex = 2
        Me.btnAddPC.TabStop = False
        Me.btnAddPC.Text = "+"
        Me.ttDBOrder.SetToolTip(Me.btnAddPC, "Go to Parent Company Master")
        Me.btnAddPC.UseVisualStyleBackColor = False
        '
        'btnRefCus
        '
        Me.btnRefCus.BackColor = System.Drawing.Color.Transparent
        Me.btnRefCus.Location = New System.Drawing.Point(296, 328)
        Me.btnRefCus.Name = "btnRefCus"
        Me.btnRefCus.Size = New System.Drawing.Size(22, 23)
        Me.btnRefCus.TabIndex = 7
        Me.btnRefCus.TabStop = False
        Me.btnRefCus.Text = "R"
        Me.ttDBOrder.SetToolTip(Me.btnRefCus, "Refresh Customer List")
        Me.btnRefCus.UseVisualStyleBackColor = False
        '
        'btnAddCus
        '
        Me.btnAddCus.BackColor = System.Drawing.Color.Transparent
        Me.btnAddCus.Location = New System.Drawing.Point(268, 328)
        Me.btnAddCus.Name = "btnAddCus"
        Me.btnAddCus.Size = New System.Drawing.Size(22, 23)
        Me.btnAddCus.TabIndex = 6
        Me.btnAddCus.TabStop = False
        Me.btnAddCus.Text = "+"
        Me.ttDBOrder.SetToolTip(Me.btnAddCus, "Go to Customer Master")
        Me.btnAddCus.UseVisualStyleBackColor = False
        '
        'btnCusSearch
        '
        Me.btnCusSearch.BackColor = System.Drawing.Color.Transparent
        Me.btnCusSearch.Location = New System.Drawing.Point(240, 328)
        Me.btnCusSearch.Name = "btnCusSearch"
        Me.btnCusSearch.Size = New System.Drawing.Size(22, 23)
        Me.btnCusSearch.TabIndex = 5
        Me.btnCusSearch.TabStop = False
        Me.btnCusSearch.Text = "S"
        Me.ttDBOrder.SetToolTip(Me.btnCusSearch, "Search By customer Name")
        Me.btnCusSearch.UseVisualStyleBackColor = False
        '
        'epDBOrder
        '
        Me.epDBOrder.ContainerControl = Me
        '
        'btnCancelDBOrder
        '
        Me.btnCancelDBOrder.BackColor = System.Drawing.Color.Transparent
        Me.btnCancelDBOrder.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancelDBOrder.Location = New System.Drawing.Point(486, 7)
        Me.btnCancelDBOrder.Name = "btnCancelDBOrder"
        Me.btnCancelDBOrder.Size = New System.Drawing.Size(91, 23)
        Me.btnCancelDBOrder.TabIndex = 38
        Me.btnCancelDBOrder.Text = "Cancel Order"
        Me.btnCancelDBOrder.UseVisualStyleBackColor = False
        Me.btnCancelDBOrder.Visible = False
        '
        'lblCancelTitle
        '
        Me.lblCancelTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblCancelTitle.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCancelTitle.ForeColor = System.Drawing.Color.Maroon
        Me.lblCancelTitle.Location = New System.Drawing.Point(479, 120)
        Me.lblCancelTitle.Name = "lblCancelTitle"
        Me.lblCancelTitle.Size = New System.Drawing.Size(210, 19)
        Me.lblCancelTitle.TabIndex = 48
        Me.lblCancelTitle.Text = "Order is Cancelled"
        Me.lblCancelTitle.Visible = False
        '
        'lblCancelRemarks
        '
        Me.lblCancelRemarks.BackColor = System.Drawing.Color.Transparent
        Me.lblCancelRemarks.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCancelRemarks.ForeColor = System.Drawing.Color.Maroon
        Me.lblCancelRemarks.Location = New System.Drawing.Point(479, 145)
        Me.lblCancelRemarks.Name = "lblCancelRemarks"
        Me.lblCancelRemarks.Size = New System.Drawing.Size(236, 71)
        Me.lblCancelRemarks.TabIndex = 49
        Me.lblCancelRemarks.Text = "Cancel Remarks"
        Me.lblCancelRemarks.Visible = False
        '
        'uegbDBOSearch
        '
        appr10.BackColor = System.Drawing.Color.White
        appr10.BackColor2 = System.Drawing.Color.White
        appr10.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        appr10.BorderColor = System.Drawing.Color.Silver
        Me.uegbDBOSearch.Appearance = appr10
        appr8.BackColor = System.Drawing.Color.White
        appr8.BackColor2 = System.Drawing.Color.White
        appr8.BorderColor = System.Drawing.Color.Silver
        appr8.ForeColor = System.Drawing.Color.Black
        Me.uegbDBOSearch.ContentAreaAppearance = appr8
        Me.uegbDBOSearch.Controls.Add(Me.uegbpDBOrder)
        Me.uegbDBOSearch.Expanded = False
        Me.uegbDBOSearch.ExpandedSize = New System.Drawing.Size(298, 302)
        Me.uegbDBOSearch.ExpansionIndicatorCollapsed = My.Resources.Resources.search
        Me.uegbDBOSearch.ExpansionIndicatorExpanded = My.Resources.Resources.search
        appr14.BackGradientStyle = Infragistics.Win.GradientStyle.Circular
        appr14.BorderColor = System.Drawing.Color.DarkGray
        appr14.ForeColor = System.Drawing.Color.Black
        Me.uegbDBOSearch.HeaderAppearance = appr14
        Me.uegbDBOSearch.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded4Thick
        Me.uegbDBOSearch.HeaderClickAction = Infragistics.Win.Misc.GroupBoxHeaderClickAction.ToggleExpansion
        appr9.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        appr9.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        appr9.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        appr9.BorderColor = System.Drawing.Color.DarkGray
        appr9.FontData.BoldAsString = "False"
        appr9.ForeColor = System.Drawing.Color.White
        Me.uegbDBOSearch.HeaderCollapsedAppearance = appr9
        appr12.BackColor = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        appr12.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(117, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        appr12.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop50
        appr12.BorderColor = System.Drawing.Color.DarkGray
        appr12.FontData.BoldAsString = "False"
        appr12.ForeColor = System.Drawing.Color.White
        Me.uegbDBOSearch.HeaderExpandedAppearance = appr12
        appr13.ForeColor = System.Drawing.Color.Gainsboro
        Me.uegbDBOSearch.HeaderHotTrackingAppearance = appr13
        Me.uegbDBOSearch.Location = New System.Drawing.Point(719, 120)
        Me.uegbDBOSearch.Name = "uegbDBOSearch"
        Me.uegbDBOSearch.Size = New System.Drawing.Size(298, 28)
        Me.uegbDBOSearch.TabIndex = 29
        Me.uegbDBOSearch.Text = "Search"
        Me.uegbDBOSearch.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'uegbpDBOrder
        '
        Me.uegbpDBOrder.Controls.Add(Me.lblCusSearch)
        Me.uegbpDBOrder.Controls.Add(Me.lblSAmount)
        Me.uegbpDBOrder.Controls.Add(Me.cboSearchCus)
        Me.uegbpDBOrder.Controls.Add(Me.txtSAmount)
        Me.uegbpDBOrder.Controls.Add(Me.txtSChequeNo)
        Me.uegbpDBOrder.Controls.Add(Me.txtSCON)
        Me.uegbpDBOrder.Controls.Add(Me.txtSDN)
        Me.uegbpDBOrder.Controls.Add(Me.lblSTelNo)
        Me.uegbpDBOrder.Controls.Add(Me.lblSCON)
        Me.uegbpDBOrder.Controls.Add(Me.lblSDeliveryName)
        Me.uegbpDBOrder.Controls.Add(Me.btnShowAll)
        Me.uegbpDBOrder.Controls.Add(Me.btnSearch)
        Me.uegbpDBOrder.Controls.Add(Me.lblSBillingName)
        Me.uegbpDBOrder.Controls.Add(Me.txtSBillingName)
        Me.uegbpDBOrder.Location = New System.Drawing.Point(-10000, -10000)
        Me.uegbpDBOrder.Name = "uegbpDBOrder"
        Me.uegbpDBOrder.Size = New System.Drawing.Size(292, 216)
        Me.uegbpDBOrder.TabIndex = 0
        Me.uegbpDBOrder.Visible = False
        '
        'lblCusSearch
        '
        Me.lblCusSearch.AutoSize = True
        Me.lblCusSearch.BackColor = System.Drawing.Color.Transparent
        Me.lblCusSearch.Location = New System.Drawing.Point(3, 18)
        Me.lblCusSearch.Name = "lblCusSearch"
        Me.lblCusSearch.Size = New System.Drawing.Size(53, 13)
        Me.lblCusSearch.TabIndex = 39
        Me.lblCusSearch.Text = "Customer"
        '
        'lblSAmount
        '
        Me.lblSAmount.AutoSize = True
        Me.lblSAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblSAmount.Location = New System.Drawing.Point(3, 193)
        Me.lblSAmount.Name = "lblSAmount"
        Me.lblSAmount.Size = New System.Drawing.Size(44, 13)
        Me.lblSAmount.TabIndex = 38
        Me.lblSAmount.Text = "Amount"
        '
        'cboSearchCus
        '
        Me.cboSearchCus.ForeColor = System.Drawing.Color.Black
        Me.cboSearchCus.FormattingEnabled = True
        Me.cboSearchCus.Location = New System.Drawing.Point(109, 15)
        Me.cboSearchCus.Name = "cboSearchCus"
        Me.cboSearchCus.Size = New System.Drawing.Size(165, 21)
        Me.cboSearchCus.TabIndex = 29
        '
        'txtSAmount
        '
        Me.txtSAmount.ForeColor = System.Drawing.Color.Black
        Me.txtSAmount.Location = New System.Drawing.Point(109, 190)
        Me.txtSAmount.MaxLength = 255
        Me.txtSAmount.Name = "txtSAmount"
        Me.txtSAmount.Size = New System.Drawing.Size(165, 21)
        Me.txtSAmount.TabIndex = 34
        '
        'txtSChequeNo
        '
        Me.txtSChequeNo.ForeColor = System.Drawing.Color.Black
        Me.txtSChequeNo.Location = New System.Drawing.Point(109, 155)
        Me.txtSChequeNo.MaxLength = 50
        Me.txtSChequeNo.Name = "txtSChequeNo"
        Me.txtSChequeNo.Size = New System.Drawing.Size(165, 21)
        Me.txtSChequeNo.TabIndex = 33
        '
        'txtSCON
        '
        Me.txtSCON.ForeColor = System.Drawing.Color.Black
        Me.txtSCON.Location = New System.Drawing.Point(109, 120)
        Me.txtSCON.MaxLength = 50
        Me.txtSCON.Name = "txtSCON"
        Me.txtSCON.Size = New System.Drawing.Size(165, 21)
        Me.txtSCON.TabIndex = 32
        '
        'txtSDN
        '
        Me.txtSDN.ForeColor = System.Drawing.Color.Black
        Me.txtSDN.Location = New System.Drawing.Point(109, 85)
        Me.txtSDN.MaxLength = 255
        Me.txtSDN.Name = "txtSDN"
        Me.txtSDN.Size = New System.Drawing.Size(165, 21)
        Me.txtSDN.TabIndex = 31
        '
        'lblSTelNo
        '
        Me.lblSTelNo.AutoSize = True
        Me.lblSTelNo.BackColor = System.Drawing.Color.Transparent
        Me.lblSTelNo.Location = New System.Drawing.Point(3, 158)
        Me.lblSTelNo.Name = "lblSTelNo"
        Me.lblSTelNo.Size = New System.Drawing.Size(64, 13)
        Me.lblSTelNo.TabIndex = 32
        Me.lblSTelNo.Text = "Cheque No."
        '
        'lblSCON
        '
        Me.lblSCON.AutoSize = True
        Me.lblSCON.BackColor = System.Drawing.Color.Transparent
        Me.lblSCON.Location = New System.Drawing.Point(3, 123)
        Me.lblSCON.Name = "lblSCON"
        Me.lblSCON.Size = New System.Drawing.Size(103, 13)
        Me.lblSCON.TabIndex = 31
        Me.lblSCON.Text = "Company Order No."
        '
        'lblSDeliveryName
        '
        Me.lblSDeliveryName.AutoSize = True
        Me.lblSDeliveryName.BackColor = System.Drawing.Color.Transparent
        Me.lblSDeliveryName.Location = New System.Drawing.Point(3, 88)
        Me.lblSDeliveryName.Name = "lblSDeliveryName"
        Me.lblSDeliveryName.Size = New System.Drawing.Size(76, 13)
        Me.lblSDeliveryName.TabIndex = 30
        Me.lblSDeliveryName.Text = "Delivery Name"
        '
        'btnShowAll
        '
        Me.btnShowAll.Location = New System.Drawing.Point(199, 232)
        Me.btnShowAll.Name = "btnShowAll"
        Me.btnShowAll.Size = New System.Drawing.Size(75, 23)
        Me.btnShowAll.TabIndex = 36
        Me.btnShowAll.Text = "Show All"
        Me.btnShowAll.UseVisualStyleBackColor = True
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(109, 232)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(75, 23)
        Me.btnSearch.TabIndex = 35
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
        Me.txtSBillingName.Location = New System.Drawing.Point(109, 50)
        Me.txtSBillingName.MaxLength = 100
        Me.txtSBillingName.Name = "txtSBillingName"
        Me.txtSBillingName.Size = New System.Drawing.Size(165, 21)
        Me.txtSBillingName.TabIndex = 30
        '
        'tsDBOrder
        '
        Me.tsDBOrder.BackColor = System.Drawing.Color.White
        Me.tsDBOrder.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsDBOrder.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbNew, Me.tssNew, Me.tsbSave, Me.tssSave, Me.tsbPrint, Me.tssDelete, Me.tsbSavePrint, Me.tssSavePrint, Me.tsbDelete, Me.tssClose, Me.tsbClose, Me.tsbcancelorder})
        Me.tsDBOrder.Location = New System.Drawing.Point(0, 0)
        Me.tsDBOrder.Name = "tsDBOrder"
        Me.tsDBOrder.Size = New System.Drawing.Size(1028, 36)
        Me.tsDBOrder.TabIndex = 50
        Me.tsDBOrder.Text = "Parameter"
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
        'tsbcancelorder
        '
        Me.tsbcancelorder.Image = My.Resources.Resources.cancel
        Me.tsbcancelorder.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbcancelorder.Name = "tsbcancelorder"
        Me.tsbcancelorder.Size = New System.Drawing.Size(74, 33)
        Me.tsbcancelorder.Text = "Cancel Order"
        Me.tsbcancelorder.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'lblTrialCount
        '
        Me.lblTrialCount.AutoSize = True
        Me.lblTrialCount.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTrialCount.ForeColor = System.Drawing.Color.Red
        Me.lblTrialCount.Location = New System.Drawing.Point(328, 255)
        Me.lblTrialCount.Name = "lblTrialCount"
        Me.lblTrialCount.Size = New System.Drawing.Size(145, 13)
        Me.lblTrialCount.TabIndex = 605
        Me.lblTrialCount.Text = "Trial Version Total : 0/10"
        Me.lblTrialCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblTrialCount.Visible = False
        '
        'ugbDetails
        '
        appr7.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(177, Byte), Integer))
        appr7.BackColor2 = System.Drawing.Color.White
        appr7.BackGradientStyle = Infragistics.Win.GradientStyle.GlassBottom20
        Me.ugbDetails.Appearance = appr7
        Me.ugbDetails.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RectangularSolid
        Me.ugbDetails.Controls.Add(Me.lblDisplay)
        Me.ugbDetails.Controls.Add(Me.lblProDet)
        Me.ugbDetails.Controls.Add(Me.lblEmo)
        Me.ugbDetails.Dock = System.Windows.Forms.DockStyle.Top
        appr11.BackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ugbDetails.HeaderAppearance = appr11
        Me.ugbDetails.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded1
        Me.ugbDetails.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.LeftOutsideBorder
        Me.ugbDetails.Location = New System.Drawing.Point(0, 36)
        Me.ugbDetails.Name = "ugbDetails"
        Me.ugbDetails.Size = New System.Drawing.Size(1028, 58)
        Me.ugbDetails.TabIndex = 1010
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
        Me.lblProDet.Location = New System.Drawing.Point(97, 11)
        Me.lblProDet.Name = "lblProDet"
        Me.lblProDet.Size = New System.Drawing.Size(62, 32)
        Me.lblProDet.TabIndex = 670
        Me.lblProDet.Text = "List"
        '
        'lblEmo
        '
        Me.lblEmo.AutoSize = True
        Me.lblEmo.BackColor = System.Drawing.Color.Transparent
        Me.lblEmo.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmo.ForeColor = System.Drawing.Color.Black
        Me.lblEmo.Location = New System.Drawing.Point(9, 11)
        Me.lblEmo.Name = "lblEmo"
        Me.lblEmo.Size = New System.Drawing.Size(93, 32)
        Me.lblEmo.TabIndex = 664
        Me.lblEmo.Text = "Order"
        '
        'frmDirectBilling_Order
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1028, 746)
        Me.Controls.Add(Me.btnCancelDBOrder)
        Me.Controls.Add(Me.ugbDetails)
        Me.Controls.Add(Me.lblTrialCount)
        Me.Controls.Add(Me.tsDBOrder)
        Me.Controls.Add(Me.uegbDBOSearch)
        Me.Controls.Add(Me.lblCancelRemarks)
        Me.Controls.Add(Me.lblCancelTitle)
        Me.Controls.Add(Me.btnCusSearch)
        Me.Controls.Add(Me.btnRefCus)
        Me.Controls.Add(Me.btnAddCus)
        Me.Controls.Add(Me.btnRefPC)
        Me.Controls.Add(Me.btnAddPC)
        Me.Controls.Add(Me.btnCopy)
        Me.Controls.Add(Me.txtTotalAmount)
        Me.Controls.Add(Me.lblTotalAmount)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.lblOrderDetails)
        Me.Controls.Add(Me.lblDeliveryAddress)
        Me.Controls.Add(Me.lblDeliveryName)
        Me.Controls.Add(Me.lblBillingAddress)
        Me.Controls.Add(Me.lblBillingName)
        Me.Controls.Add(Me.lblCustomer)
        Me.Controls.Add(Me.lblParentCompany)
        Me.Controls.Add(Me.lblOrderDate)
        Me.Controls.Add(Me.lblComOrderNo)
        Me.Controls.Add(Me.lblOrderNo)
        Me.Controls.Add(Me.dtpOrderDate)
        Me.Controls.Add(Me.grpPaymentDetails)
        Me.Controls.Add(Me.txtDeliveryAddress)
        Me.Controls.Add(Me.txtDeliveryName)
        Me.Controls.Add(Me.txtBillingAddress)
        Me.Controls.Add(Me.txtBillingName)
        Me.Controls.Add(Me.cboCustomer)
        Me.Controls.Add(Me.cboParentCompany)
        Me.Controls.Add(Me.txtCompanyOrderNo)
        Me.Controls.Add(Me.txtOrderNo)
        Me.Controls.Add(Me.grdOrderDetails)
        Me.Controls.Add(Me.grdDBOrder)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Name = "frmDirectBilling_Order"
        Me.ShowInTaskbar = False
        Me.Text = "Direct Billing - Order"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.grdDBOrder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdOrderDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpPaymentDetails.ResumeLayout(False)
        Me.grpPaymentDetails.PerformLayout()
        CType(Me.epDBOrder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uegbDBOSearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uegbDBOSearch.ResumeLayout(False)
        Me.uegbpDBOrder.ResumeLayout(False)
        Me.uegbpDBOrder.PerformLayout()
        Me.tsDBOrder.ResumeLayout(False)
        Me.tsDBOrder.PerformLayout()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbDetails.ResumeLayout(False)
        Me.ugbDetails.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
