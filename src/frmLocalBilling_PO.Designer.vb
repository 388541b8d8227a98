Namespace Organizer
Partial Class frmLocalBilling_PO
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.tsLBPO = New System.Windows.Forms.ToolStrip()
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
        Me.tsbcancelpo = New System.Windows.Forms.ToolStripButton()
        Me.epLBPO = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.lblCancelRemarks = New System.Windows.Forms.Label()
        Me.lblCancelTitle = New System.Windows.Forms.Label()
        Me.btnCancelLBPOrder = New System.Windows.Forms.Button()
        Me.btnRefCus = New System.Windows.Forms.Button()
        Me.btnAddCus = New System.Windows.Forms.Button()
        Me.btnCopy = New System.Windows.Forms.Button()
        Me.lblDeliveryAddress = New System.Windows.Forms.Label()
        Me.lblDeliveryName = New System.Windows.Forms.Label()
        Me.lblBillingAddress = New System.Windows.Forms.Label()
        Me.lblBillingName = New System.Windows.Forms.Label()
        Me.lblCustomer = New System.Windows.Forms.Label()
        Me.lblLBPODate = New System.Windows.Forms.Label()
        Me.lblCustOrderNo = New System.Windows.Forms.Label()
        Me.lblPONo = New System.Windows.Forms.Label()
        Me.dtpLBPODate = New System.Windows.Forms.DateTimePicker()
        Me.txtDeliveryAddress = New System.Windows.Forms.TextBox()
        Me.txtDeliveryName = New System.Windows.Forms.TextBox()
        Me.txtBillingAddress = New System.Windows.Forms.TextBox()
        Me.txtBillingName = New System.Windows.Forms.TextBox()
        Me.cboCustomer = New System.Windows.Forms.ComboBox()
        Me.txtCustomerOrderNo = New System.Windows.Forms.TextBox()
        Me.txtLBPONo = New System.Windows.Forms.TextBox()
        Me.grdLBPOHeader = New System.Windows.Forms.DataGridView()
        Me.txtPOSeries = New System.Windows.Forms.TextBox()
        Me.lblPOSeries = New System.Windows.Forms.Label()
        Me.grpPaymentDetails = New System.Windows.Forms.GroupBox()
        Me.btnRefPayMode = New System.Windows.Forms.Button()
        Me.lblRemarks = New System.Windows.Forms.Label()
        Me.btnAddPayMode = New System.Windows.Forms.Button()
        Me.lblBankName = New System.Windows.Forms.Label()
        Me.lblAmount = New System.Windows.Forms.Label()
        Me.lblChequeNo = New System.Windows.Forms.Label()
        Me.lblPaymentDate = New System.Windows.Forms.Label()
        Me.lblModeOfPayment = New System.Windows.Forms.Label()
        Me.txtAmount = New System.Windows.Forms.TextBox()
        Me.txtRemarks = New System.Windows.Forms.TextBox()
        Me.cboPaymentType = New System.Windows.Forms.ComboBox()
        Me.txtBankName = New System.Windows.Forms.TextBox()
        Me.dtpPaymentDate = New System.Windows.Forms.DateTimePicker()
        Me.txtChequeNo = New System.Windows.Forms.TextBox()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnEdit = New System.Windows.Forms.Button()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.txtTotalAmount = New System.Windows.Forms.TextBox()
        Me.lblTotalAmount = New System.Windows.Forms.Label()
        Me.lblPOrderDetails = New System.Windows.Forms.Label()
        Me.grdLBPODetails = New System.Windows.Forms.DataGridView()
        Me.btnCusSearch = New System.Windows.Forms.Button()
        Me.ttLBPO = New System.Windows.Forms.ToolTip(Me.components)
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
        Me.lblSBillingName = New System.Windows.Forms.Label()
        Me.txtSBillingName = New System.Windows.Forms.TextBox()
        Me.lblTrialCount = New System.Windows.Forms.Label()
        Me.ugbDetails = New Infragistics.Win.Misc.UltraGroupBox()
        Me.lblDisplay = New System.Windows.Forms.Label()
        Me.lblProDet = New System.Windows.Forms.Label()
        Me.lblEmo = New System.Windows.Forms.Label()
        Me.tsLBPO.SuspendLayout()
        CType(Me.epLBPO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdLBPOHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpPaymentDetails.SuspendLayout()
        CType(Me.grdLBPODetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uegbLBPOSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uegbLBPOSearch.SuspendLayout()
        Me.uegbpLBPO.SuspendLayout()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbDetails.SuspendLayout()
        Me.SuspendLayout()
        '
        'tsLBPO
        '
        Me.tsLBPO.BackColor = System.Drawing.Color.White
        Me.tsLBPO.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsLBPO.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbNew, Me.tssNew, Me.tsbSave, Me.tssSave, Me.tsbPrint, Me.tssDelete, Me.tsbSavePrint, Me.tssSavePrint, Me.tsbDelete, Me.tssClose, Me.tsbClose, Me.tsbcancelpo})
        Me.tsLBPO.Location = New System.Drawing.Point(0, 0)
        Me.tsLBPO.Name = "tsLBPO"
        Me.tsLBPO.Size = New System.Drawing.Size(1028, 36)
        Me.tsLBPO.TabIndex = 8
        Me.tsLBPO.Text = "Parameter"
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
        'tsbcancelpo
        '
        Me.tsbcancelpo.Image = My.Resources.Resources.cancel
        Me.tsbcancelpo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbcancelpo.Name = "tsbcancelpo"
        Me.tsbcancelpo.Size = New System.Drawing.Size(60, 33)
        Me.tsbcancelpo.Text = "Cancel PO"
        Me.tsbcancelpo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'epLBPO
        '
        Me.epLBPO.ContainerControl = Me
        '
        'lblCancelRemarks
        '
        Me.lblCancelRemarks.BackColor = System.Drawing.Color.Transparent
        Me.lblCancelRemarks.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCancelRemarks.ForeColor = System.Drawing.Color.Maroon
        Me.lblCancelRemarks.Location = New System.Drawing.Point(470, 145)
        Me.lblCancelRemarks.Name = "lblCancelRemarks"
        Me.lblCancelRemarks.Size = New System.Drawing.Size(220, 71)
        Me.lblCancelRemarks.TabIndex = 101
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
        Me.lblCancelTitle.TabIndex = 100
        Me.lblCancelTitle.Text = "PO is Cancelled"
        Me.lblCancelTitle.Visible = False
        '
        'btnCancelLBPOrder
        '
        Me.btnCancelLBPOrder.BackColor = System.Drawing.Color.Transparent
        Me.btnCancelLBPOrder.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancelLBPOrder.Location = New System.Drawing.Point(472, 7)
        Me.btnCancelLBPOrder.Name = "btnCancelLBPOrder"
        Me.btnCancelLBPOrder.Size = New System.Drawing.Size(91, 23)
        Me.btnCancelLBPOrder.TabIndex = 51
        Me.btnCancelLBPOrder.Text = "Cancel PO"
        Me.btnCancelLBPOrder.UseVisualStyleBackColor = False
        Me.btnCancelLBPOrder.Visible = False
        '
        'btnRefCus
        '
        Me.btnRefCus.BackColor = System.Drawing.Color.Transparent
        Me.btnRefCus.Location = New System.Drawing.Point(300, 299)
        Me.btnRefCus.Name = "btnRefCus"
        Me.btnRefCus.Size = New System.Drawing.Size(22, 23)
        Me.btnRefCus.TabIndex = 6
        Me.btnRefCus.TabStop = False
        Me.btnRefCus.Text = "R"
        Me.ttLBPO.SetToolTip(Me.btnRefCus, "Refresh Customer List")
        Me.btnRefCus.UseVisualStyleBackColor = False
        '
        'btnAddCus
        '
        Me.btnAddCus.BackColor = System.Drawing.Color.Transparent
        Me.btnAddCus.Location = New System.Drawing.Point(272, 299)
        Me.btnAddCus.Name = "btnAddCus"
        Me.btnAddCus.Size = New System.Drawing.Size(22, 23)
        Me.btnAddCus.TabIndex = 5
        Me.btnAddCus.TabStop = False
        Me.btnAddCus.Text = "+"
        Me.ttLBPO.SetToolTip(Me.btnAddCus, "Go to Customer Master")
        Me.btnAddCus.UseVisualStyleBackColor = False
        '
        'btnCopy
        '
        Me.btnCopy.BackColor = System.Drawing.Color.Transparent
        Me.btnCopy.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCopy.Location = New System.Drawing.Point(341, 381)
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.Size = New System.Drawing.Size(34, 31)
        Me.btnCopy.TabIndex = 10
        Me.btnCopy.Text = ">"
        Me.ttLBPO.SetToolTip(Me.btnCopy, "Copy Billing address to delivery address")
        Me.btnCopy.UseVisualStyleBackColor = False
        '
        'lblDeliveryAddress
        '
        Me.lblDeliveryAddress.AutoSize = True
        Me.lblDeliveryAddress.BackColor = System.Drawing.Color.Transparent
        Me.lblDeliveryAddress.Location = New System.Drawing.Point(381, 369)
        Me.lblDeliveryAddress.Name = "lblDeliveryAddress"
        Me.lblDeliveryAddress.Size = New System.Drawing.Size(88, 13)
        Me.lblDeliveryAddress.TabIndex = 96
        Me.lblDeliveryAddress.Text = "Delivery Address"
        '
        'lblDeliveryName
        '
        Me.lblDeliveryName.AutoSize = True
        Me.lblDeliveryName.BackColor = System.Drawing.Color.Transparent
        Me.lblDeliveryName.Location = New System.Drawing.Point(381, 337)
        Me.lblDeliveryName.Name = "lblDeliveryName"
        Me.lblDeliveryName.Size = New System.Drawing.Size(76, 13)
        Me.lblDeliveryName.TabIndex = 95
        Me.lblDeliveryName.Text = "Delivery Name"
        '
        'lblBillingAddress
        '
        Me.lblBillingAddress.AutoSize = True
        Me.lblBillingAddress.BackColor = System.Drawing.Color.Transparent
        Me.lblBillingAddress.Location = New System.Drawing.Point(12, 369)
        Me.lblBillingAddress.Name = "lblBillingAddress"
        Me.lblBillingAddress.Size = New System.Drawing.Size(84, 13)
        Me.lblBillingAddress.TabIndex = 94
        Me.lblBillingAddress.Text = "Billing Address *"
        '
        'lblBillingName
        '
        Me.lblBillingName.AutoSize = True
        Me.lblBillingName.BackColor = System.Drawing.Color.Transparent
        Me.lblBillingName.Location = New System.Drawing.Point(12, 337)
        Me.lblBillingName.Name = "lblBillingName"
        Me.lblBillingName.Size = New System.Drawing.Size(72, 13)
        Me.lblBillingName.TabIndex = 93
        Me.lblBillingName.Text = "Billing Name *"
        '
        'lblCustomer
        '
        Me.lblCustomer.AutoSize = True
        Me.lblCustomer.BackColor = System.Drawing.Color.Transparent
        Me.lblCustomer.Location = New System.Drawing.Point(12, 304)
        Me.lblCustomer.Name = "lblCustomer"
        Me.lblCustomer.Size = New System.Drawing.Size(62, 13)
        Me.lblCustomer.TabIndex = 92
        Me.lblCustomer.Text = "Customer *"
        '
        'lblLBPODate
        '
        Me.lblLBPODate.AutoSize = True
        Me.lblLBPODate.Location = New System.Drawing.Point(193, 273)
        Me.lblLBPODate.Name = "lblLBPODate"
        Me.lblLBPODate.Size = New System.Drawing.Size(61, 13)
        Me.lblLBPODate.TabIndex = 91
        Me.lblLBPODate.Text = "Order Date"
        '
        'lblCustOrderNo
        '
        Me.lblCustOrderNo.AutoSize = True
        Me.lblCustOrderNo.BackColor = System.Drawing.Color.Transparent
        Me.lblCustOrderNo.Location = New System.Drawing.Point(364, 272)
        Me.lblCustOrderNo.Name = "lblCustOrderNo"
        Me.lblCustOrderNo.Size = New System.Drawing.Size(104, 13)
        Me.lblCustOrderNo.TabIndex = 90
        Me.lblCustOrderNo.Text = "Customer Order No."
        '
        'lblPONo
        '
        Me.lblPONo.AutoSize = True
        Me.lblPONo.BackColor = System.Drawing.Color.Transparent
        Me.lblPONo.Location = New System.Drawing.Point(12, 273)
        Me.lblPONo.Name = "lblPONo"
        Me.lblPONo.Size = New System.Drawing.Size(55, 13)
        Me.lblPONo.TabIndex = 89
        Me.lblPONo.Text = "Order No."
        '
        'dtpLBPODate
        '
        Me.dtpLBPODate.Checked = False
        Me.dtpLBPODate.CustomFormat = ""
        Me.dtpLBPODate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpLBPODate.Location = New System.Drawing.Point(260, 269)
        Me.dtpLBPODate.Name = "dtpLBPODate"
        Me.dtpLBPODate.Size = New System.Drawing.Size(101, 21)
        Me.dtpLBPODate.TabIndex = 2
        '
        'txtDeliveryAddress
        '
        Me.txtDeliveryAddress.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDeliveryAddress.ForeColor = System.Drawing.Color.Black
        Me.txtDeliveryAddress.Location = New System.Drawing.Point(472, 366)
        Me.txtDeliveryAddress.MaxLength = 255
        Me.txtDeliveryAddress.Multiline = True
        Me.txtDeliveryAddress.Name = "txtDeliveryAddress"
        Me.txtDeliveryAddress.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtDeliveryAddress.Size = New System.Drawing.Size(196, 87)
        Me.txtDeliveryAddress.TabIndex = 11
        '
        'txtDeliveryName
        '
        Me.txtDeliveryName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDeliveryName.ForeColor = System.Drawing.Color.Black
        Me.txtDeliveryName.Location = New System.Drawing.Point(472, 334)
        Me.txtDeliveryName.MaxLength = 100
        Me.txtDeliveryName.Name = "txtDeliveryName"
        Me.txtDeliveryName.Size = New System.Drawing.Size(196, 21)
        Me.txtDeliveryName.TabIndex = 8
        Me.ttLBPO.SetToolTip(Me.txtDeliveryName, "Enter Delivery name")
        '
        'txtBillingAddress
        '
        Me.txtBillingAddress.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBillingAddress.ForeColor = System.Drawing.Color.Black
        Me.txtBillingAddress.Location = New System.Drawing.Point(109, 366)
        Me.txtBillingAddress.MaxLength = 255
        Me.txtBillingAddress.Multiline = True
        Me.txtBillingAddress.Name = "txtBillingAddress"
        Me.txtBillingAddress.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtBillingAddress.Size = New System.Drawing.Size(213, 87)
        Me.txtBillingAddress.TabIndex = 9
        Me.ttLBPO.SetToolTip(Me.txtBillingAddress, "Billing Address")
        '
        'txtBillingName
        '
        Me.txtBillingName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBillingName.ForeColor = System.Drawing.Color.Black
        Me.txtBillingName.Location = New System.Drawing.Point(109, 334)
        Me.txtBillingName.MaxLength = 100
        Me.txtBillingName.Name = "txtBillingName"
        Me.txtBillingName.Size = New System.Drawing.Size(213, 21)
        Me.txtBillingName.TabIndex = 7
        Me.ttLBPO.SetToolTip(Me.txtBillingName, "Billing Name")
        '
        'cboCustomer
        '
        Me.cboCustomer.ForeColor = System.Drawing.Color.Black
        Me.cboCustomer.FormattingEnabled = True
        Me.cboCustomer.Location = New System.Drawing.Point(109, 301)
        Me.cboCustomer.Name = "cboCustomer"
        Me.cboCustomer.Size = New System.Drawing.Size(125, 21)
        Me.cboCustomer.TabIndex = 3
        Me.ttLBPO.SetToolTip(Me.cboCustomer, "Select customer")
        '
        'txtCustomerOrderNo
        '
        Me.txtCustomerOrderNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustomerOrderNo.ForeColor = System.Drawing.Color.Black
        Me.txtCustomerOrderNo.Location = New System.Drawing.Point(474, 269)
        Me.txtCustomerOrderNo.MaxLength = 50
        Me.txtCustomerOrderNo.Name = "txtCustomerOrderNo"
        Me.txtCustomerOrderNo.Size = New System.Drawing.Size(120, 21)
        Me.txtCustomerOrderNo.TabIndex = 88
        Me.txtCustomerOrderNo.TabStop = False
        '
        'txtLBPONo
        '
        Me.txtLBPONo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLBPONo.ForeColor = System.Drawing.Color.Black
        Me.txtLBPONo.Location = New System.Drawing.Point(109, 269)
        Me.txtLBPONo.MaxLength = 15
        Me.txtLBPONo.Name = "txtLBPONo"
        Me.txtLBPONo.Size = New System.Drawing.Size(72, 21)
        Me.txtLBPONo.TabIndex = 1
        Me.txtLBPONo.Text = "<<NEW>>"
        '
        'grdLBPOHeader
        '
        Me.grdLBPOHeader.AllowUserToAddRows = False
        Me.grdLBPOHeader.AllowUserToDeleteRows = False
        Me.grdLBPOHeader.AllowUserToOrderColumns = True
        Me.grdLBPOHeader.AllowUserToResizeRows = False
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.grdLBPOHeader.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdLBPOHeader.BackgroundColor = System.Drawing.Color.White
        Me.grdLBPOHeader.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdLBPOHeader.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdLBPOHeader.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdLBPOHeader.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grdLBPOHeader.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdLBPOHeader.EnableHeadersVisualStyles = False
        Me.grdLBPOHeader.GridColor = System.Drawing.Color.Gray
        Me.grdLBPOHeader.Location = New System.Drawing.Point(12, 120)
        Me.grdLBPOHeader.MultiSelect = False
        Me.grdLBPOHeader.Name = "grdLBPOHeader"
        Me.grdLBPOHeader.ReadOnly = True
        Me.grdLBPOHeader.RowHeadersVisible = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        Me.grdLBPOHeader.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.grdLBPOHeader.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdLBPOHeader.Size = New System.Drawing.Size(452, 132)
        Me.grdLBPOHeader.StandardTab = True
        Me.grdLBPOHeader.TabIndex = 0
        Me.grdLBPOHeader.TabStop = False
        '
        'txtPOSeries
        '
        Me.txtPOSeries.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPOSeries.ForeColor = System.Drawing.Color.Black
        Me.txtPOSeries.Location = New System.Drawing.Point(473, 301)
        Me.txtPOSeries.MaxLength = 50
        Me.txtPOSeries.Name = "txtPOSeries"
        Me.txtPOSeries.Size = New System.Drawing.Size(195, 21)
        Me.txtPOSeries.TabIndex = 7
        '
        'lblPOSeries
        '
        Me.lblPOSeries.AutoSize = True
        Me.lblPOSeries.BackColor = System.Drawing.Color.Transparent
        Me.lblPOSeries.Location = New System.Drawing.Point(381, 304)
        Me.lblPOSeries.Name = "lblPOSeries"
        Me.lblPOSeries.Size = New System.Drawing.Size(73, 13)
        Me.lblPOSeries.TabIndex = 103
        Me.lblPOSeries.Text = "# PO Series *"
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
        Me.grpPaymentDetails.Size = New System.Drawing.Size(308, 253)
        Me.grpPaymentDetails.TabIndex = 50
        Me.grpPaymentDetails.TabStop = False
        Me.grpPaymentDetails.Text = "Payment Details"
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
        Me.ttLBPO.SetToolTip(Me.btnRefPayMode, "Refresh Payment List")
        Me.btnRefPayMode.UseVisualStyleBackColor = False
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
        'btnAddPayMode
        '
        Me.btnAddPayMode.BackColor = System.Drawing.Color.Transparent
        Me.btnAddPayMode.Location = New System.Drawing.Point(231, 18)
        Me.btnAddPayMode.Name = "btnAddPayMode"
        Me.btnAddPayMode.Size = New System.Drawing.Size(22, 23)
        Me.btnAddPayMode.TabIndex = 16
        Me.btnAddPayMode.TabStop = False
        Me.btnAddPayMode.Text = "+"
        Me.ttLBPO.SetToolTip(Me.btnAddPayMode, "Go to Parameter Master")
        Me.btnAddPayMode.UseVisualStyleBackColor = False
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
        'txtAmount
        '
        Me.txtAmount.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAmount.ForeColor = System.Drawing.Color.Black
        Me.txtAmount.Location = New System.Drawing.Point(108, 113)
        Me.txtAmount.MaxLength = 10
        Me.txtAmount.Name = "txtAmount"
        Me.txtAmount.Size = New System.Drawing.Size(173, 21)
        Me.txtAmount.TabIndex = 20
        Me.ttLBPO.SetToolTip(Me.txtAmount, "Enter Amount")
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
        Me.ttLBPO.SetToolTip(Me.txtRemarks, "Enter Remark")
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
        Me.ttLBPO.SetToolTip(Me.cboPaymentType, "Select Mode of payment")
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
        Me.ttLBPO.SetToolTip(Me.txtBankName, "Enter bank name")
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
        Me.ttLBPO.SetToolTip(Me.dtpPaymentDate, "Enter Payment date")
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
        Me.ttLBPO.SetToolTip(Me.txtChequeNo, "Enter Cheque No")
        '
        'btnDelete
        '
        Me.btnDelete.BackColor = System.Drawing.Color.Transparent
        Me.btnDelete.Location = New System.Drawing.Point(479, 569)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(67, 22)
        Me.btnDelete.TabIndex = 14
        Me.btnDelete.Text = "Delete"
        Me.ttLBPO.SetToolTip(Me.btnDelete, "Delete Product Details")
        Me.btnDelete.UseVisualStyleBackColor = False
        Me.btnDelete.Visible = False
        '
        'btnEdit
        '
        Me.btnEdit.BackColor = System.Drawing.Color.Transparent
        Me.btnEdit.Location = New System.Drawing.Point(479, 541)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(67, 22)
        Me.btnEdit.TabIndex = 13
        Me.btnEdit.Text = "Edit"
        Me.ttLBPO.SetToolTip(Me.btnEdit, "Edit Product Details")
        Me.btnEdit.UseVisualStyleBackColor = False
        Me.btnEdit.Visible = False
        '
        'btnAdd
        '
        Me.btnAdd.BackColor = System.Drawing.Color.Transparent
        Me.btnAdd.Location = New System.Drawing.Point(479, 513)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(67, 22)
        Me.btnAdd.TabIndex = 12
        Me.btnAdd.Text = "Add"
        Me.ttLBPO.SetToolTip(Me.btnAdd, "Add Product Details")
        Me.btnAdd.UseVisualStyleBackColor = False
        '
        'txtTotalAmount
        '
        Me.txtTotalAmount.BackColor = System.Drawing.Color.Gainsboro
        Me.txtTotalAmount.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalAmount.ForeColor = System.Drawing.Color.Black
        Me.txtTotalAmount.Location = New System.Drawing.Point(341, 642)
        Me.txtTotalAmount.MaxLength = 50
        Me.txtTotalAmount.Name = "txtTotalAmount"
        Me.txtTotalAmount.ReadOnly = True
        Me.txtTotalAmount.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtTotalAmount.Size = New System.Drawing.Size(120, 21)
        Me.txtTotalAmount.TabIndex = 111
        Me.txtTotalAmount.TabStop = False
        Me.txtTotalAmount.Text = "0"
        '
        'lblTotalAmount
        '
        Me.lblTotalAmount.AutoSize = True
        Me.lblTotalAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblTotalAmount.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalAmount.Location = New System.Drawing.Point(251, 645)
        Me.lblTotalAmount.Name = "lblTotalAmount"
        Me.lblTotalAmount.Size = New System.Drawing.Size(84, 13)
        Me.lblTotalAmount.TabIndex = 110
        Me.lblTotalAmount.Text = "Total Amount"
        '
        'lblPOrderDetails
        '
        Me.lblPOrderDetails.BackColor = System.Drawing.Color.Transparent
        Me.lblPOrderDetails.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPOrderDetails.Location = New System.Drawing.Point(12, 462)
        Me.lblPOrderDetails.Name = "lblPOrderDetails"
        Me.lblPOrderDetails.Size = New System.Drawing.Size(449, 18)
        Me.lblPOrderDetails.TabIndex = 109
        Me.lblPOrderDetails.Text = "Purchase Order Details *"
        '
        'grdLBPODetails
        '
        Me.grdLBPODetails.AllowUserToAddRows = False
        Me.grdLBPODetails.AllowUserToDeleteRows = False
        Me.grdLBPODetails.AllowUserToOrderColumns = True
        Me.grdLBPODetails.AllowUserToResizeRows = False
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        Me.grdLBPODetails.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.grdLBPODetails.BackgroundColor = System.Drawing.Color.White
        Me.grdLBPODetails.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdLBPODetails.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdLBPODetails.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdLBPODetails.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.grdLBPODetails.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdLBPODetails.EnableHeadersVisualStyles = False
        Me.grdLBPODetails.GridColor = System.Drawing.Color.Gray
        Me.grdLBPODetails.Location = New System.Drawing.Point(12, 482)
        Me.grdLBPODetails.MultiSelect = False
        Me.grdLBPODetails.Name = "grdLBPODetails"
        Me.grdLBPODetails.ReadOnly = True
        Me.grdLBPODetails.RowHeadersVisible = False
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.Black
        Me.grdLBPODetails.RowsDefaultCellStyle = DataGridViewCellStyle6
        Me.grdLBPODetails.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdLBPODetails.Size = New System.Drawing.Size(449, 146)
        Me.grdLBPODetails.TabIndex = 107
        Me.grdLBPODetails.TabStop = False
        '
        'btnCusSearch
        '
        Me.btnCusSearch.BackColor = System.Drawing.Color.Transparent
        Me.btnCusSearch.Location = New System.Drawing.Point(245, 299)
        Me.btnCusSearch.Name = "btnCusSearch"
        Me.btnCusSearch.Size = New System.Drawing.Size(22, 23)
        Me.btnCusSearch.TabIndex = 4
        Me.btnCusSearch.TabStop = False
        Me.btnCusSearch.Text = "S"
        Me.ttLBPO.SetToolTip(Me.btnCusSearch, "Search by Customer Name")
        Me.btnCusSearch.UseVisualStyleBackColor = False
        '
        'uegbLBPOSearch
        '
        Appearance6.BackColor = System.Drawing.Color.White
        Appearance6.BackColor2 = System.Drawing.Color.White
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance6.BorderColor = System.Drawing.Color.Silver
        Me.uegbLBPOSearch.Appearance = Appearance6
        Appearance7.BackColor = System.Drawing.Color.White
        Appearance7.BackColor2 = System.Drawing.Color.White
        Appearance7.BorderColor = System.Drawing.Color.Silver
        Me.uegbLBPOSearch.ContentAreaAppearance = Appearance7
        Me.uegbLBPOSearch.Controls.Add(Me.uegbpLBPO)
        Me.uegbLBPOSearch.Expanded = False
        Me.uegbLBPOSearch.ExpandedSize = New System.Drawing.Size(303, 302)
        Me.uegbLBPOSearch.ExpansionIndicatorCollapsed = My.Resources.Resources.search
        Me.uegbLBPOSearch.ExpansionIndicatorExpanded = My.Resources.Resources.search
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.GlassBottom
        Appearance13.BorderColor = System.Drawing.Color.DarkGray
        Appearance13.ForeColor = System.Drawing.Color.Black
        Me.uegbLBPOSearch.HeaderAppearance = Appearance13
        Me.uegbLBPOSearch.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.Etched
        Me.uegbLBPOSearch.HeaderClickAction = Infragistics.Win.Misc.GroupBoxHeaderClickAction.ToggleExpansion
        Appearance10.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        Appearance10.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance10.BorderColor = System.Drawing.Color.DarkGray
        Appearance10.FontData.BoldAsString = "False"
        Appearance10.ForeColor = System.Drawing.Color.White
        Me.uegbLBPOSearch.HeaderCollapsedAppearance = Appearance10
        Appearance8.BackColor = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance8.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(117, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance8.BorderColor = System.Drawing.Color.DarkGray
        Appearance8.FontData.BoldAsString = "False"
        Appearance8.ForeColor = System.Drawing.Color.White
        Me.uegbLBPOSearch.HeaderExpandedAppearance = Appearance8
        Appearance11.ForeColor = System.Drawing.Color.Gainsboro
        Me.uegbLBPOSearch.HeaderHotTrackingAppearance = Appearance11
        Me.uegbLBPOSearch.Location = New System.Drawing.Point(709, 120)
        Me.uegbLBPOSearch.Name = "uegbLBPOSearch"
        Me.uegbLBPOSearch.Size = New System.Drawing.Size(303, 28)
        Me.uegbLBPOSearch.TabIndex = 18
        Me.uegbLBPOSearch.Text = "Search"
        Me.uegbLBPOSearch.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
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
        Me.uegbpLBPO.Size = New System.Drawing.Size(297, 277)
        Me.uegbpLBPO.TabIndex = 0
        Me.uegbpLBPO.Visible = False
        '
        'txtSAmount
        '
        Me.txtSAmount.ForeColor = System.Drawing.Color.Black
        Me.txtSAmount.Location = New System.Drawing.Point(104, 190)
        Me.txtSAmount.MaxLength = 50
        Me.txtSAmount.Name = "txtSAmount"
        Me.txtSAmount.Size = New System.Drawing.Size(175, 21)
        Me.txtSAmount.TabIndex = 24
        '
        'lblSAmount
        '
        Me.lblSAmount.AutoSize = True
        Me.lblSAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblSAmount.Location = New System.Drawing.Point(3, 193)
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
        Me.txtSChequeNo.Location = New System.Drawing.Point(104, 155)
        Me.txtSChequeNo.MaxLength = 50
        Me.txtSChequeNo.Name = "txtSChequeNo"
        Me.txtSChequeNo.Size = New System.Drawing.Size(175, 21)
        Me.txtSChequeNo.TabIndex = 23
        '
        'txtSCONo
        '
        Me.txtSCONo.ForeColor = System.Drawing.Color.Black
        Me.txtSCONo.Location = New System.Drawing.Point(104, 120)
        Me.txtSCONo.MaxLength = 50
        Me.txtSCONo.Name = "txtSCONo"
        Me.txtSCONo.Size = New System.Drawing.Size(175, 21)
        Me.txtSCONo.TabIndex = 22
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
        Me.lblSChequeNo.Location = New System.Drawing.Point(3, 158)
        Me.lblSChequeNo.Name = "lblSChequeNo"
        Me.lblSChequeNo.Size = New System.Drawing.Size(64, 13)
        Me.lblSChequeNo.TabIndex = 32
        Me.lblSChequeNo.Text = "Cheque No."
        '
        'lblSCustomerOdrNo
        '
        Me.lblSCustomerOdrNo.AutoSize = True
        Me.lblSCustomerOdrNo.BackColor = System.Drawing.Color.Transparent
        Me.lblSCustomerOdrNo.Location = New System.Drawing.Point(2, 123)
        Me.lblSCustomerOdrNo.Name = "lblSCustomerOdrNo"
        Me.lblSCustomerOdrNo.Size = New System.Drawing.Size(104, 13)
        Me.lblSCustomerOdrNo.TabIndex = 31
        Me.lblSCustomerOdrNo.Text = "Customer Order No."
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
        Me.btnShowAll.Location = New System.Drawing.Point(204, 232)
        Me.btnShowAll.Name = "btnShowAll"
        Me.btnShowAll.Size = New System.Drawing.Size(75, 23)
        Me.btnShowAll.TabIndex = 26
        Me.btnShowAll.Text = "Show All"
        Me.btnShowAll.UseVisualStyleBackColor = True
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(104, 232)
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
        Me.lblSBillingName.Location = New System.Drawing.Point(2, 53)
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
        'lblTrialCount
        '
        Me.lblTrialCount.AutoSize = True
        Me.lblTrialCount.BackColor = System.Drawing.Color.Transparent
        Me.lblTrialCount.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTrialCount.ForeColor = System.Drawing.Color.Red
        Me.lblTrialCount.Location = New System.Drawing.Point(319, 253)
        Me.lblTrialCount.Name = "lblTrialCount"
        Me.lblTrialCount.Size = New System.Drawing.Size(145, 13)
        Me.lblTrialCount.TabIndex = 605
        Me.lblTrialCount.Text = "Trial Version Total : 0/10"
        Me.lblTrialCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblTrialCount.Visible = False
        '
        'ugbDetails
        '
        Appearance12.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(177, Byte), Integer))
        Appearance12.BackColor2 = System.Drawing.Color.White
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Me.ugbDetails.Appearance = Appearance12
        Me.ugbDetails.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.Compact
        Me.ugbDetails.Controls.Add(Me.lblDisplay)
        Me.ugbDetails.Controls.Add(Me.lblProDet)
        Me.ugbDetails.Controls.Add(Me.lblEmo)
        Me.ugbDetails.Dock = System.Windows.Forms.DockStyle.Top
        Appearance9.BackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ugbDetails.HeaderAppearance = Appearance9
        Me.ugbDetails.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded4
        Me.ugbDetails.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.MiddleLeft
        Me.ugbDetails.Location = New System.Drawing.Point(0, 36)
        Me.ugbDetails.Name = "ugbDetails"
        Me.ugbDetails.Size = New System.Drawing.Size(1028, 58)
        Me.ugbDetails.TabIndex = 1011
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
        Me.lblProDet.Location = New System.Drawing.Point(142, 11)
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
        'frmLocalBilling_PO
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1028, 746)
        Me.Controls.Add(Me.ugbDetails)
        Me.Controls.Add(Me.lblTrialCount)
        Me.Controls.Add(Me.uegbLBPOSearch)
        Me.Controls.Add(Me.btnCusSearch)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.txtTotalAmount)
        Me.Controls.Add(Me.lblTotalAmount)
        Me.Controls.Add(Me.lblPOrderDetails)
        Me.Controls.Add(Me.grdLBPODetails)
        Me.Controls.Add(Me.grpPaymentDetails)
        Me.Controls.Add(Me.lblPOSeries)
        Me.Controls.Add(Me.txtPOSeries)
        Me.Controls.Add(Me.lblCancelRemarks)
        Me.Controls.Add(Me.lblCancelTitle)
        Me.Controls.Add(Me.btnCancelLBPOrder)
        Me.Controls.Add(Me.btnRefCus)
        Me.Controls.Add(Me.btnAddCus)
        Me.Controls.Add(Me.btnCopy)
        Me.Controls.Add(Me.lblDeliveryAddress)
        Me.Controls.Add(Me.lblDeliveryName)
        Me.Controls.Add(Me.lblBillingAddress)
        Me.Controls.Add(Me.lblBillingName)
        Me.Controls.Add(Me.lblCustomer)
        Me.Controls.Add(Me.lblLBPODate)
        Me.Controls.Add(Me.lblCustOrderNo)
        Me.Controls.Add(Me.lblPONo)
        Me.Controls.Add(Me.dtpLBPODate)
        Me.Controls.Add(Me.txtDeliveryAddress)
        Me.Controls.Add(Me.txtDeliveryName)
        Me.Controls.Add(Me.txtBillingAddress)
        Me.Controls.Add(Me.txtBillingName)
        Me.Controls.Add(Me.cboCustomer)
        Me.Controls.Add(Me.txtCustomerOrderNo)
        Me.Controls.Add(Me.txtLBPONo)
        Me.Controls.Add(Me.grdLBPOHeader)
        Me.Controls.Add(Me.tsLBPO)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Name = "frmLocalBilling_PO"
        Me.ShowInTaskbar = False
        Me.Text = "Local Billing - Purchase Order"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.tsLBPO.ResumeLayout(False)
        Me.tsLBPO.PerformLayout()
        CType(Me.epLBPO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdLBPOHeader, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpPaymentDetails.ResumeLayout(False)
        Me.grpPaymentDetails.PerformLayout()
        CType(Me.grdLBPODetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uegbLBPOSearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uegbLBPOSearch.ResumeLayout(False)
        Me.uegbpLBPO.ResumeLayout(False)
        Me.uegbpLBPO.PerformLayout()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbDetails.ResumeLayout(False)
        Me.ugbDetails.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
