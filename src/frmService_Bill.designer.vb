Namespace Organizer
Partial Class frmService_Bill
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle38 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.epServiceBill = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.tsServiceBill = New System.Windows.Forms.ToolStrip()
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
        Me.tsbsbcancelbill = New System.Windows.Forms.ToolStripButton()
        Me.lblCancelRemarks = New System.Windows.Forms.Label()
        Me.lblCancelTitle = New System.Windows.Forms.Label()
        Me.btnCancelSBBill = New System.Windows.Forms.Button()
        Me.lblBillSeries = New System.Windows.Forms.Label()
        Me.txtBillSeries = New System.Windows.Forms.TextBox()
        Me.lblBillDate = New System.Windows.Forms.Label()
        Me.dtpSBBillDate = New System.Windows.Forms.DateTimePicker()
        Me.lblBillingAddress = New System.Windows.Forms.Label()
        Me.lblBillingName = New System.Windows.Forms.Label()
        Me.lblCustomer = New System.Windows.Forms.Label()
        Me.lblSBBillNo = New System.Windows.Forms.Label()
        Me.txtBillingAddress = New System.Windows.Forms.TextBox()
        Me.txtBillingName = New System.Windows.Forms.TextBox()
        Me.cboCustomer = New System.Windows.Forms.ComboBox()
        Me.txtSBBillNo = New System.Windows.Forms.TextBox()
        Me.grdServiceBillHeader = New System.Windows.Forms.DataGridView()
        Me.lblSBOrderDetails = New System.Windows.Forms.Label()
        Me.grdServiceBillDetails = New System.Windows.Forms.DataGridView()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.btnEdit = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnCusSearch = New System.Windows.Forms.Button()
        Me.btnRefCus = New System.Windows.Forms.Button()
        Me.btnAddCus = New System.Windows.Forms.Button()
        Me.btnTermsAndCondition = New System.Windows.Forms.Button()
        Me.btnTax = New System.Windows.Forms.Button()
        Me.lblFinalAmount = New System.Windows.Forms.Label()
        Me.lblTaxAmount = New System.Windows.Forms.Label()
        Me.lblTotal = New System.Windows.Forms.Label()
        Me.txtBilledAmount = New System.Windows.Forms.TextBox()
        Me.txtTaxAmount = New System.Windows.Forms.TextBox()
        Me.txtGrossTotal = New System.Windows.Forms.TextBox()
        Me.ttServiceBill = New System.Windows.Forms.ToolTip(Me.components)
        Me.uegbSBillSearch = New Infragistics.Win.Misc.UltraExpandableGroupBox()
        Me.uegbpSBillSearch = New Infragistics.Win.Misc.UltraExpandableGroupBoxPanel()
        Me.dtpBillDate_Search = New System.Windows.Forms.DateTimePicker()
        Me.lblSBillDate = New System.Windows.Forms.Label()
        Me.btnShowAll = New System.Windows.Forms.Button()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.lblSBillngName = New System.Windows.Forms.Label()
        Me.txtBillingName_Search = New System.Windows.Forms.TextBox()
        Me.lblEnqTotal = New System.Windows.Forms.Label()
        Me.ugbDetails = New Infragistics.Win.Misc.UltraGroupBox()
        Me.lblDisplay = New System.Windows.Forms.Label()
        Me.lblProDet = New System.Windows.Forms.Label()
        Me.lblSBList = New System.Windows.Forms.Label()
        CType(Me.epServiceBill, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tsServiceBill.SuspendLayout()
        CType(Me.grdServiceBillHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdServiceBillDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uegbSBillSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uegbSBillSearch.SuspendLayout()
        Me.uegbpSBillSearch.SuspendLayout()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbDetails.SuspendLayout()
        Me.SuspendLayout()
        '
        'epServiceBill
        '
        Me.epServiceBill.ContainerControl = Me
        '
        'tsServiceBill
        '
        Me.tsServiceBill.BackColor = System.Drawing.Color.White
        Me.tsServiceBill.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsServiceBill.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbNew, Me.tssNew, Me.tsbSave, Me.tssSave, Me.tsbPrint, Me.tssDelete, Me.tsbSavePrint, Me.tssSavePrint, Me.tsbDelete, Me.tssClose, Me.tsbClose, Me.tsbsbcancelbill})
        Me.tsServiceBill.Location = New System.Drawing.Point(0, 0)
        Me.tsServiceBill.Name = "tsServiceBill"
        Me.tsServiceBill.Size = New System.Drawing.Size(1028, 36)
        Me.tsServiceBill.TabIndex = 184
        Me.tsServiceBill.Text = "Parameter"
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
        'tsbsbcancelbill
        '
        Me.tsbsbcancelbill.Image = My.Resources.Resources.cancel
        Me.tsbsbcancelbill.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbsbcancelbill.Name = "tsbsbcancelbill"
        Me.tsbsbcancelbill.Size = New System.Drawing.Size(58, 33)
        Me.tsbsbcancelbill.Text = "Cancel Bill"
        Me.tsbsbcancelbill.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'lblCancelRemarks
        '
        Me.lblCancelRemarks.BackColor = System.Drawing.Color.Transparent
        Me.lblCancelRemarks.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCancelRemarks.ForeColor = System.Drawing.Color.Maroon
        Me.lblCancelRemarks.Location = New System.Drawing.Point(470, 145)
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
        Me.lblCancelTitle.Location = New System.Drawing.Point(470, 120)
        Me.lblCancelTitle.Name = "lblCancelTitle"
        Me.lblCancelTitle.Size = New System.Drawing.Size(210, 25)
        Me.lblCancelTitle.TabIndex = 200
        Me.lblCancelTitle.Text = "Bill is Cancelled"
        Me.lblCancelTitle.Visible = False
        '
        'btnCancelSBBill
        '
        Me.btnCancelSBBill.BackColor = System.Drawing.Color.Transparent
        Me.btnCancelSBBill.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancelSBBill.Location = New System.Drawing.Point(430, 7)
        Me.btnCancelSBBill.Name = "btnCancelSBBill"
        Me.btnCancelSBBill.Size = New System.Drawing.Size(91, 23)
        Me.btnCancelSBBill.TabIndex = 199
        Me.btnCancelSBBill.Text = "Cancel Bill"
        Me.btnCancelSBBill.UseVisualStyleBackColor = False
        Me.btnCancelSBBill.Visible = False
        '
        'lblBillSeries
        '
        Me.lblBillSeries.AutoSize = True
        Me.lblBillSeries.BackColor = System.Drawing.Color.Transparent
        Me.lblBillSeries.Location = New System.Drawing.Point(382, 274)
        Me.lblBillSeries.Name = "lblBillSeries"
        Me.lblBillSeries.Size = New System.Drawing.Size(68, 13)
        Me.lblBillSeries.TabIndex = 198
        Me.lblBillSeries.Text = "# Bill Series*"
        '
        'txtBillSeries
        '
        Me.txtBillSeries.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBillSeries.ForeColor = System.Drawing.Color.Black
        Me.txtBillSeries.Location = New System.Drawing.Point(456, 271)
        Me.txtBillSeries.MaxLength = 50
        Me.txtBillSeries.Name = "txtBillSeries"
        Me.txtBillSeries.Size = New System.Drawing.Size(108, 21)
        Me.txtBillSeries.TabIndex = 197
        '
        'lblBillDate
        '
        Me.lblBillDate.AutoSize = True
        Me.lblBillDate.Location = New System.Drawing.Point(205, 275)
        Me.lblBillDate.Name = "lblBillDate"
        Me.lblBillDate.Size = New System.Drawing.Size(45, 13)
        Me.lblBillDate.TabIndex = 196
        Me.lblBillDate.Text = "Bill Date"
        '
        'dtpSBBillDate
        '
        Me.dtpSBBillDate.Checked = False
        Me.dtpSBBillDate.CustomFormat = ""
        Me.dtpSBBillDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpSBBillDate.Location = New System.Drawing.Point(250, 271)
        Me.dtpSBBillDate.Name = "dtpSBBillDate"
        Me.dtpSBBillDate.Size = New System.Drawing.Size(101, 21)
        Me.dtpSBBillDate.TabIndex = 2
        '
        'lblBillingAddress
        '
        Me.lblBillingAddress.AutoSize = True
        Me.lblBillingAddress.BackColor = System.Drawing.Color.Transparent
        Me.lblBillingAddress.Location = New System.Drawing.Point(12, 369)
        Me.lblBillingAddress.Name = "lblBillingAddress"
        Me.lblBillingAddress.Size = New System.Drawing.Size(84, 13)
        Me.lblBillingAddress.TabIndex = 195
        Me.lblBillingAddress.Text = "Billing Address *"
        '
        'lblBillingName
        '
        Me.lblBillingName.AutoSize = True
        Me.lblBillingName.BackColor = System.Drawing.Color.Transparent
        Me.lblBillingName.Location = New System.Drawing.Point(12, 337)
        Me.lblBillingName.Name = "lblBillingName"
        Me.lblBillingName.Size = New System.Drawing.Size(72, 13)
        Me.lblBillingName.TabIndex = 194
        Me.lblBillingName.Text = "Billing Name *"
        '
        'lblCustomer
        '
        Me.lblCustomer.AutoSize = True
        Me.lblCustomer.BackColor = System.Drawing.Color.Transparent
        Me.lblCustomer.Location = New System.Drawing.Point(12, 304)
        Me.lblCustomer.Name = "lblCustomer"
        Me.lblCustomer.Size = New System.Drawing.Size(62, 13)
        Me.lblCustomer.TabIndex = 193
        Me.lblCustomer.Text = "Customer *"
        '
        'lblSBBillNo
        '
        Me.lblSBBillNo.AutoSize = True
        Me.lblSBBillNo.BackColor = System.Drawing.Color.Transparent
        Me.lblSBBillNo.Location = New System.Drawing.Point(12, 274)
        Me.lblSBBillNo.Name = "lblSBBillNo"
        Me.lblSBBillNo.Size = New System.Drawing.Size(39, 13)
        Me.lblSBBillNo.TabIndex = 192
        Me.lblSBBillNo.Text = "Bill No."
        '
        'txtBillingAddress
        '
        Me.txtBillingAddress.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBillingAddress.ForeColor = System.Drawing.Color.Black
        Me.txtBillingAddress.Location = New System.Drawing.Point(127, 366)
        Me.txtBillingAddress.MaxLength = 255
        Me.txtBillingAddress.Multiline = True
        Me.txtBillingAddress.Name = "txtBillingAddress"
        Me.txtBillingAddress.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtBillingAddress.Size = New System.Drawing.Size(224, 65)
        Me.txtBillingAddress.TabIndex = 8
        Me.ttServiceBill.SetToolTip(Me.txtBillingAddress, "Enter Billing address")
        '
        'txtBillingName
        '
        Me.txtBillingName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBillingName.ForeColor = System.Drawing.Color.Black
        Me.txtBillingName.Location = New System.Drawing.Point(127, 334)
        Me.txtBillingName.MaxLength = 50
        Me.txtBillingName.Name = "txtBillingName"
        Me.txtBillingName.Size = New System.Drawing.Size(224, 21)
        Me.txtBillingName.TabIndex = 7
        Me.ttServiceBill.SetToolTip(Me.txtBillingName, "Enter Billing Name")
        '
        'cboCustomer
        '
        Me.cboCustomer.FormattingEnabled = True
        Me.cboCustomer.Location = New System.Drawing.Point(127, 301)
        Me.cboCustomer.Name = "cboCustomer"
        Me.cboCustomer.Size = New System.Drawing.Size(134, 21)
        Me.cboCustomer.TabIndex = 3
        Me.ttServiceBill.SetToolTip(Me.cboCustomer, "Select Customer")
        '
        'txtSBBillNo
        '
        Me.txtSBBillNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSBBillNo.ForeColor = System.Drawing.Color.Black
        Me.txtSBBillNo.Location = New System.Drawing.Point(127, 271)
        Me.txtSBBillNo.MaxLength = 15
        Me.txtSBBillNo.Name = "txtSBBillNo"
        Me.txtSBBillNo.Size = New System.Drawing.Size(72, 21)
        Me.txtSBBillNo.TabIndex = 1
        Me.txtSBBillNo.Text = "<<NEW>>"
        '
        'grdServiceBillHeader
        '
        Me.grdServiceBillHeader.AllowUserToAddRows = False
        Me.grdServiceBillHeader.AllowUserToDeleteRows = False
        Me.grdServiceBillHeader.AllowUserToOrderColumns = True
        Me.grdServiceBillHeader.AllowUserToResizeRows = False
        DataGridViewCellStyle36.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle36.SelectionForeColor = System.Drawing.Color.Black
        Me.grdServiceBillHeader.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle36
        Me.grdServiceBillHeader.BackgroundColor = System.Drawing.Color.White
        Me.grdServiceBillHeader.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdServiceBillHeader.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdServiceBillHeader.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle37.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle37.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle37.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle37.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle37.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle37.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle37.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdServiceBillHeader.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle37
        Me.grdServiceBillHeader.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdServiceBillHeader.EnableHeadersVisualStyles = False
        Me.grdServiceBillHeader.GridColor = System.Drawing.Color.Gray
        Me.grdServiceBillHeader.Location = New System.Drawing.Point(12, 120)
        Me.grdServiceBillHeader.MultiSelect = False
        Me.grdServiceBillHeader.Name = "grdServiceBillHeader"
        Me.grdServiceBillHeader.ReadOnly = True
        Me.grdServiceBillHeader.RowHeadersVisible = False
        DataGridViewCellStyle38.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle38.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle38.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle38.SelectionForeColor = System.Drawing.Color.Black
        Me.grdServiceBillHeader.RowsDefaultCellStyle = DataGridViewCellStyle38
        Me.grdServiceBillHeader.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdServiceBillHeader.Size = New System.Drawing.Size(452, 132)
        Me.grdServiceBillHeader.StandardTab = True
        Me.grdServiceBillHeader.TabIndex = 185
        Me.grdServiceBillHeader.TabStop = False
        '
        'lblSBOrderDetails
        '
        Me.lblSBOrderDetails.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSBOrderDetails.Location = New System.Drawing.Point(12, 436)
        Me.lblSBOrderDetails.Name = "lblSBOrderDetails"
        Me.lblSBOrderDetails.Size = New System.Drawing.Size(493, 18)
        Me.lblSBOrderDetails.TabIndex = 206
        Me.lblSBOrderDetails.Text = "Select Items for Billing *"
        '
        'grdServiceBillDetails
        '
        Me.grdServiceBillDetails.AllowUserToAddRows = False
        Me.grdServiceBillDetails.AllowUserToDeleteRows = False
        Me.grdServiceBillDetails.AllowUserToOrderColumns = True
        Me.grdServiceBillDetails.AllowUserToResizeRows = False
        DataGridViewCellStyle33.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle33.SelectionForeColor = System.Drawing.Color.Black
        Me.grdServiceBillDetails.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle33
        Me.grdServiceBillDetails.BackgroundColor = System.Drawing.Color.White
        Me.grdServiceBillDetails.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdServiceBillDetails.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdServiceBillDetails.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle34.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle34.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle34.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle34.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle34.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle34.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdServiceBillDetails.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle34
        Me.grdServiceBillDetails.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdServiceBillDetails.EnableHeadersVisualStyles = False
        Me.grdServiceBillDetails.GridColor = System.Drawing.Color.Gray
        Me.grdServiceBillDetails.Location = New System.Drawing.Point(12, 457)
        Me.grdServiceBillDetails.MultiSelect = False
        Me.grdServiceBillDetails.Name = "grdServiceBillDetails"
        Me.grdServiceBillDetails.ReadOnly = True
        Me.grdServiceBillDetails.RowHeadersVisible = False
        DataGridViewCellStyle35.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle35.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle35.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle35.SelectionForeColor = System.Drawing.Color.Black
        Me.grdServiceBillDetails.RowsDefaultCellStyle = DataGridViewCellStyle35
        Me.grdServiceBillDetails.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdServiceBillDetails.Size = New System.Drawing.Size(493, 132)
        Me.grdServiceBillDetails.TabIndex = 205
        Me.grdServiceBillDetails.TabStop = False
        '
        'btnAdd
        '
        Me.btnAdd.BackColor = System.Drawing.Color.Transparent
        Me.btnAdd.Location = New System.Drawing.Point(525, 480)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(67, 22)
        Me.btnAdd.TabIndex = 9
        Me.btnAdd.Text = "Add"
        Me.ttServiceBill.SetToolTip(Me.btnAdd, "Add to product details")
        Me.btnAdd.UseVisualStyleBackColor = False
        '
        'btnEdit
        '
        Me.btnEdit.BackColor = System.Drawing.Color.Transparent
        Me.btnEdit.Location = New System.Drawing.Point(525, 536)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(67, 22)
        Me.btnEdit.TabIndex = 11
        Me.btnEdit.Text = "Edit"
        Me.ttServiceBill.SetToolTip(Me.btnEdit, "Edit to product details")
        Me.btnEdit.UseVisualStyleBackColor = False
        Me.btnEdit.Visible = False
        '
        'btnDelete
        '
        Me.btnDelete.BackColor = System.Drawing.Color.Transparent
        Me.btnDelete.Location = New System.Drawing.Point(525, 508)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(67, 22)
        Me.btnDelete.TabIndex = 10
        Me.btnDelete.Text = "Delete"
        Me.ttServiceBill.SetToolTip(Me.btnDelete, "Delete to product details")
        Me.btnDelete.UseVisualStyleBackColor = False
        '
        'btnCusSearch
        '
        Me.btnCusSearch.BackColor = System.Drawing.Color.Transparent
        Me.btnCusSearch.Location = New System.Drawing.Point(274, 299)
        Me.btnCusSearch.Name = "btnCusSearch"
        Me.btnCusSearch.Size = New System.Drawing.Size(22, 23)
        Me.btnCusSearch.TabIndex = 4
        Me.btnCusSearch.TabStop = False
        Me.btnCusSearch.Text = "S"
        Me.ttServiceBill.SetToolTip(Me.btnCusSearch, "Search By Customer Name")
        Me.btnCusSearch.UseVisualStyleBackColor = False
        '
        'btnRefCus
        '
        Me.btnRefCus.BackColor = System.Drawing.Color.Transparent
        Me.btnRefCus.Location = New System.Drawing.Point(329, 299)
        Me.btnRefCus.Name = "btnRefCus"
        Me.btnRefCus.Size = New System.Drawing.Size(22, 23)
        Me.btnRefCus.TabIndex = 6
        Me.btnRefCus.TabStop = False
        Me.btnRefCus.Text = "R"
        Me.ttServiceBill.SetToolTip(Me.btnRefCus, "Refresh Customer List")
        Me.btnRefCus.UseVisualStyleBackColor = False
        '
        'btnAddCus
        '
        Me.btnAddCus.BackColor = System.Drawing.Color.Transparent
        Me.btnAddCus.Location = New System.Drawing.Point(301, 299)
        Me.btnAddCus.Name = "btnAddCus"
        Me.btnAddCus.Size = New System.Drawing.Size(22, 23)
        Me.btnAddCus.TabIndex = 5
        Me.btnAddCus.TabStop = False
        Me.btnAddCus.Text = "+"
        Me.ttServiceBill.SetToolTip(Me.btnAddCus, "Go to Customer Master")
        Me.btnAddCus.UseVisualStyleBackColor = False
        '
        'btnTermsAndCondition
        '
        Me.btnTermsAndCondition.Location = New System.Drawing.Point(21, 598)
        Me.btnTermsAndCondition.Name = "btnTermsAndCondition"
        Me.btnTermsAndCondition.Size = New System.Drawing.Size(176, 23)
        Me.btnTermsAndCondition.TabIndex = 12
        Me.btnTermsAndCondition.Text = "Terms and Conditions"
        Me.ttServiceBill.SetToolTip(Me.btnTermsAndCondition, "Go to terms and conditions")
        Me.btnTermsAndCondition.UseVisualStyleBackColor = True
        '
        'btnTax
        '
        Me.btnTax.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTax.Location = New System.Drawing.Point(524, 623)
        Me.btnTax.Name = "btnTax"
        Me.btnTax.Size = New System.Drawing.Size(30, 23)
        Me.btnTax.TabIndex = 15
        Me.btnTax.Text = "..."
        Me.ttServiceBill.SetToolTip(Me.btnTax, "Go to tax details")
        Me.btnTax.UseVisualStyleBackColor = True
        '
        'lblFinalAmount
        '
        Me.lblFinalAmount.AutoSize = True
        Me.lblFinalAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblFinalAmount.Location = New System.Drawing.Point(324, 655)
        Me.lblFinalAmount.Name = "lblFinalAmount"
        Me.lblFinalAmount.Size = New System.Drawing.Size(64, 13)
        Me.lblFinalAmount.TabIndex = 215
        Me.lblFinalAmount.Text = "Net Amount"
        '
        'lblTaxAmount
        '
        Me.lblTaxAmount.AutoSize = True
        Me.lblTaxAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblTaxAmount.Location = New System.Drawing.Point(324, 628)
        Me.lblTaxAmount.Name = "lblTaxAmount"
        Me.lblTaxAmount.Size = New System.Drawing.Size(65, 13)
        Me.lblTaxAmount.TabIndex = 214
        Me.lblTaxAmount.Text = "Tax Amount"
        '
        'lblTotal
        '
        Me.lblTotal.AutoSize = True
        Me.lblTotal.BackColor = System.Drawing.Color.Transparent
        Me.lblTotal.Location = New System.Drawing.Point(324, 601)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(74, 13)
        Me.lblTotal.TabIndex = 213
        Me.lblTotal.Text = "Gross Amount"
        '
        'txtBilledAmount
        '
        Me.txtBilledAmount.BackColor = System.Drawing.Color.Gainsboro
        Me.txtBilledAmount.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBilledAmount.ForeColor = System.Drawing.Color.Black
        Me.txtBilledAmount.Location = New System.Drawing.Point(404, 652)
        Me.txtBilledAmount.MaxLength = 100
        Me.txtBilledAmount.Name = "txtBilledAmount"
        Me.txtBilledAmount.ReadOnly = True
        Me.txtBilledAmount.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtBilledAmount.Size = New System.Drawing.Size(100, 21)
        Me.txtBilledAmount.TabIndex = 16
        Me.txtBilledAmount.TabStop = False
        Me.ttServiceBill.SetToolTip(Me.txtBilledAmount, "Net amount")
        '
        'txtTaxAmount
        '
        Me.txtTaxAmount.BackColor = System.Drawing.Color.Gainsboro
        Me.txtTaxAmount.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaxAmount.ForeColor = System.Drawing.Color.Black
        Me.txtTaxAmount.Location = New System.Drawing.Point(404, 625)
        Me.txtTaxAmount.MaxLength = 100
        Me.txtTaxAmount.Name = "txtTaxAmount"
        Me.txtTaxAmount.ReadOnly = True
        Me.txtTaxAmount.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtTaxAmount.Size = New System.Drawing.Size(100, 21)
        Me.txtTaxAmount.TabIndex = 14
        Me.txtTaxAmount.TabStop = False
        Me.txtTaxAmount.Text = "0"
        Me.ttServiceBill.SetToolTip(Me.txtTaxAmount, "Tax amount")
        '
        'txtGrossTotal
        '
        Me.txtGrossTotal.BackColor = System.Drawing.Color.Gainsboro
        Me.txtGrossTotal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGrossTotal.ForeColor = System.Drawing.Color.Black
        Me.txtGrossTotal.Location = New System.Drawing.Point(404, 598)
        Me.txtGrossTotal.MaxLength = 100
        Me.txtGrossTotal.Name = "txtGrossTotal"
        Me.txtGrossTotal.ReadOnly = True
        Me.txtGrossTotal.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtGrossTotal.Size = New System.Drawing.Size(100, 21)
        Me.txtGrossTotal.TabIndex = 13
        Me.txtGrossTotal.TabStop = False
        Me.ttServiceBill.SetToolTip(Me.txtGrossTotal, "Gross amount")
        '
        'uegbSBillSearch
        '
        Appearance24.BackColor = System.Drawing.Color.White
        Appearance24.BackColor2 = System.Drawing.Color.White
        Appearance24.BackGradientStyle = Infragistics.Win.GradientStyle.HorizontalWithCenterAligned
        Appearance24.BorderColor = System.Drawing.Color.Silver
        Me.uegbSBillSearch.Appearance = Appearance24
        Appearance26.BackColor = System.Drawing.Color.White
        Appearance26.BackColor2 = System.Drawing.Color.White
        Appearance26.BorderColor = System.Drawing.Color.Silver
        Me.uegbSBillSearch.ContentAreaAppearance = Appearance26
        Me.uegbSBillSearch.Controls.Add(Me.uegbpSBillSearch)
        Me.uegbSBillSearch.Expanded = False
        Me.uegbSBillSearch.ExpandedSize = New System.Drawing.Size(277, 162)
        Me.uegbSBillSearch.ExpansionIndicatorCollapsed = My.Resources.Resources.search
        Me.uegbSBillSearch.ExpansionIndicatorExpanded = My.Resources.Resources.search
        Appearance27.BackGradientStyle = CType(8, Infragistics.Win.GradientStyle)
        Appearance27.BorderColor = System.Drawing.Color.DarkGray
        Appearance27.ForeColor = System.Drawing.Color.Black
        Me.uegbSBillSearch.HeaderAppearance = Appearance27
        Me.uegbSBillSearch.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.Etched
        Me.uegbSBillSearch.HeaderClickAction = Infragistics.Win.Misc.GroupBoxHeaderClickAction.ToggleExpansion
        Appearance28.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        Appearance28.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        Appearance28.BackGradientStyle = Infragistics.Win.GradientStyle.HorizontalWithCenterAligned
        Appearance28.BorderColor = System.Drawing.Color.DarkGray
        Appearance28.FontData.BoldAsString = "False"
        Appearance28.ForeColor = System.Drawing.Color.White
        Me.uegbSBillSearch.HeaderCollapsedAppearance = Appearance28
        Appearance29.BackColor = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance29.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(117, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance29.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance29.BorderColor = System.Drawing.Color.DarkGray
        Appearance29.FontData.BoldAsString = "False"
        Appearance29.ForeColor = System.Drawing.Color.White
        Me.uegbSBillSearch.HeaderExpandedAppearance = Appearance29
        Appearance30.ForeColor = System.Drawing.Color.Gainsboro
        Me.uegbSBillSearch.HeaderHotTrackingAppearance = Appearance30
        Me.uegbSBillSearch.Location = New System.Drawing.Point(739, 120)
        Me.uegbSBillSearch.Name = "uegbSBillSearch"
        Me.uegbSBillSearch.Size = New System.Drawing.Size(277, 28)
        Me.uegbSBillSearch.TabIndex = 218
        Me.uegbSBillSearch.Text = "Search"
        Me.uegbSBillSearch.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'uegbpSBillSearch
        '
        Me.uegbpSBillSearch.Controls.Add(Me.dtpBillDate_Search)
        Me.uegbpSBillSearch.Controls.Add(Me.lblSBillDate)
        Me.uegbpSBillSearch.Controls.Add(Me.btnShowAll)
        Me.uegbpSBillSearch.Controls.Add(Me.btnSearch)
        Me.uegbpSBillSearch.Controls.Add(Me.lblSBillngName)
        Me.uegbpSBillSearch.Controls.Add(Me.txtBillingName_Search)
        Me.uegbpSBillSearch.Location = New System.Drawing.Point(-10000, -10000)
        Me.uegbpSBillSearch.Name = "uegbpSBillSearch"
        Me.uegbpSBillSearch.Size = New System.Drawing.Size(248, 158)
        Me.uegbpSBillSearch.TabIndex = 0
        Me.uegbpSBillSearch.Visible = False
        '
        'dtpBillDate_Search
        '
        Me.dtpBillDate_Search.Checked = False
        Me.dtpBillDate_Search.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpBillDate_Search.Location = New System.Drawing.Point(85, 15)
        Me.dtpBillDate_Search.Name = "dtpBillDate_Search"
        Me.dtpBillDate_Search.ShowCheckBox = True
        Me.dtpBillDate_Search.Size = New System.Drawing.Size(98, 21)
        Me.dtpBillDate_Search.TabIndex = 10
        '
        'lblSBillDate
        '
        Me.lblSBillDate.AutoSize = True
        Me.lblSBillDate.BackColor = System.Drawing.Color.Transparent
        Me.lblSBillDate.Location = New System.Drawing.Point(12, 19)
        Me.lblSBillDate.Name = "lblSBillDate"
        Me.lblSBillDate.Size = New System.Drawing.Size(45, 13)
        Me.lblSBillDate.TabIndex = 27
        Me.lblSBillDate.Text = "Bill Date"
        '
        'btnShowAll
        '
        Me.btnShowAll.Location = New System.Drawing.Point(170, 92)
        Me.btnShowAll.Name = "btnShowAll"
        Me.btnShowAll.Size = New System.Drawing.Size(75, 23)
        Me.btnShowAll.TabIndex = 13
        Me.btnShowAll.Text = "Show All"
        Me.btnShowAll.UseVisualStyleBackColor = True
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(85, 92)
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
        Me.lblSBillngName.Location = New System.Drawing.Point(12, 53)
        Me.lblSBillngName.Name = "lblSBillngName"
        Me.lblSBillngName.Size = New System.Drawing.Size(63, 13)
        Me.lblSBillngName.TabIndex = 22
        Me.lblSBillngName.Text = "Billing Name"
        '
        'txtBillingName_Search
        '
        Me.txtBillingName_Search.Location = New System.Drawing.Point(85, 50)
        Me.txtBillingName_Search.MaxLength = 50
        Me.txtBillingName_Search.Name = "txtBillingName_Search"
        Me.txtBillingName_Search.Size = New System.Drawing.Size(160, 21)
        Me.txtBillingName_Search.TabIndex = 11
        '
        'lblEnqTotal
        '
        Me.lblEnqTotal.AutoSize = True
        Me.lblEnqTotal.BackColor = System.Drawing.Color.Transparent
        Me.lblEnqTotal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEnqTotal.ForeColor = System.Drawing.Color.Red
        Me.lblEnqTotal.Location = New System.Drawing.Point(319, 253)
        Me.lblEnqTotal.Name = "lblEnqTotal"
        Me.lblEnqTotal.Size = New System.Drawing.Size(145, 13)
        Me.lblEnqTotal.TabIndex = 603
        Me.lblEnqTotal.Text = "Trial Version Total : 0/10"
        Me.lblEnqTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ugbDetails
        '
        Appearance31.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(177, Byte), Integer))
        Appearance31.BackColor2 = System.Drawing.Color.White
        Appearance31.BackGradientStyle = CType(14, Infragistics.Win.GradientStyle)
        Me.ugbDetails.Appearance = Appearance31
        Me.ugbDetails.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.Rectangular
        Me.ugbDetails.Controls.Add(Me.lblDisplay)
        Me.ugbDetails.Controls.Add(Me.lblProDet)
        Me.ugbDetails.Controls.Add(Me.lblSBList)
        Me.ugbDetails.Dock = System.Windows.Forms.DockStyle.Top
        Appearance32.BackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ugbDetails.HeaderAppearance = Appearance32
        Me.ugbDetails.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded2
        Me.ugbDetails.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.BottomLeft
        Me.ugbDetails.Location = New System.Drawing.Point(0, 36)
        Me.ugbDetails.Name = "ugbDetails"
        Me.ugbDetails.Size = New System.Drawing.Size(1028, 58)
        Me.ugbDetails.TabIndex = 1015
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
        Me.lblProDet.Location = New System.Drawing.Point(122, 11)
        Me.lblProDet.Name = "lblProDet"
        Me.lblProDet.Size = New System.Drawing.Size(55, 32)
        Me.lblProDet.TabIndex = 670
        Me.lblProDet.Text = "Bill"
        '
        'lblSBList
        '
        Me.lblSBList.AutoSize = True
        Me.lblSBList.BackColor = System.Drawing.Color.Transparent
        Me.lblSBList.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSBList.ForeColor = System.Drawing.Color.Black
        Me.lblSBList.Location = New System.Drawing.Point(9, 11)
        Me.lblSBList.Name = "lblSBList"
        Me.lblSBList.Size = New System.Drawing.Size(114, 32)
        Me.lblSBList.TabIndex = 664
        Me.lblSBList.Text = "Service"
        '
        'frmService_Bill
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1028, 746)
        Me.Controls.Add(Me.ugbDetails)
        Me.Controls.Add(Me.lblEnqTotal)
        Me.Controls.Add(Me.uegbSBillSearch)
        Me.Controls.Add(Me.btnTermsAndCondition)
        Me.Controls.Add(Me.btnTax)
        Me.Controls.Add(Me.lblFinalAmount)
        Me.Controls.Add(Me.lblTaxAmount)
        Me.Controls.Add(Me.lblTotal)
        Me.Controls.Add(Me.txtBilledAmount)
        Me.Controls.Add(Me.txtTaxAmount)
        Me.Controls.Add(Me.txtGrossTotal)
        Me.Controls.Add(Me.btnCusSearch)
        Me.Controls.Add(Me.btnRefCus)
        Me.Controls.Add(Me.btnAddCus)
        Me.Controls.Add(Me.lblSBOrderDetails)
        Me.Controls.Add(Me.grdServiceBillDetails)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.lblCancelRemarks)
        Me.Controls.Add(Me.lblCancelTitle)
        Me.Controls.Add(Me.btnCancelSBBill)
        Me.Controls.Add(Me.lblBillSeries)
        Me.Controls.Add(Me.txtBillSeries)
        Me.Controls.Add(Me.lblBillDate)
        Me.Controls.Add(Me.dtpSBBillDate)
        Me.Controls.Add(Me.lblBillingAddress)
        Me.Controls.Add(Me.lblBillingName)
        Me.Controls.Add(Me.lblCustomer)
        Me.Controls.Add(Me.lblSBBillNo)
        Me.Controls.Add(Me.txtBillingAddress)
        Me.Controls.Add(Me.txtBillingName)
        Me.Controls.Add(Me.cboCustomer)
        Me.Controls.Add(Me.txtSBBillNo)
        Me.Controls.Add(Me.grdServiceBillHeader)
        Me.Controls.Add(Me.tsServiceBill)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Name = "frmService_Bill"
        Me.ShowInTaskbar = False
        Me.Text = "Service - Bill"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.epServiceBill, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tsServiceBill.ResumeLayout(False)
        Me.tsServiceBill.PerformLayout()
        CType(Me.grdServiceBillHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdServiceBillDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uegbSBillSearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uegbSBillSearch.ResumeLayout(False)
        Me.uegbpSBillSearch.ResumeLayout(False)
        Me.uegbpSBillSearch.PerformLayout()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbDetails.ResumeLayout(False)
        Me.ugbDetails.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
