Namespace Organizer
Partial Class frmStockMaintainance_Order
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim GridCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim GridCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim GridCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim GridCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim GridCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.tsSMOrder = New System.Windows.Forms.ToolStrip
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
        Me.ttSMOrder = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnRefPC = New System.Windows.Forms.Button
        Me.btnAddPC = New System.Windows.Forms.Button
        Me.btnRefPayMode = New System.Windows.Forms.Button
        Me.btnAddPayMode = New System.Windows.Forms.Button
        Me.btnCopy = New System.Windows.Forms.Button
        Me.txtDeliveryAddress = New System.Windows.Forms.TextBox
        Me.txtDeliveryName = New System.Windows.Forms.TextBox
        Me.txtBillingAddress = New System.Windows.Forms.TextBox
        Me.txtBillingName = New System.Windows.Forms.TextBox
        Me.cboParentCompany = New System.Windows.Forms.ComboBox
        Me.txtTotalAmount = New System.Windows.Forms.TextBox
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnEdit = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.txtAmount = New System.Windows.Forms.TextBox
        Me.txtRemarks = New System.Windows.Forms.TextBox
        Me.cboPaymentType = New System.Windows.Forms.ComboBox
        Me.txtBankName = New System.Windows.Forms.TextBox
        Me.dtpPaymentDate = New System.Windows.Forms.DateTimePicker
        Me.txtChequeNo = New System.Windows.Forms.TextBox
        Me.epSMOrder = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.grdSMOrder = New System.Windows.Forms.DataGridView
        Me.grdSMOrderDetails = New System.Windows.Forms.DataGridView
        Me.lblDeliveryAddress = New System.Windows.Forms.Label
        Me.lblDeliveryName = New System.Windows.Forms.Label
        Me.lblBillingAddress = New System.Windows.Forms.Label
        Me.lblBillingName = New System.Windows.Forms.Label
        Me.lblParentCompany = New System.Windows.Forms.Label
        Me.lblSMOrderDate = New System.Windows.Forms.Label
        Me.lblComOrderNo = New System.Windows.Forms.Label
        Me.lblSMOrderNo = New System.Windows.Forms.Label
        Me.dtpSMOrderDate = New System.Windows.Forms.DateTimePicker
        Me.txtCompanyOrderNo = New System.Windows.Forms.TextBox
        Me.txtSMOrderNo = New System.Windows.Forms.TextBox
        Me.lblTotalAmount = New System.Windows.Forms.Label
        Me.grpPaymentDetails = New System.Windows.Forms.GroupBox
        Me.lblRemarks = New System.Windows.Forms.Label
        Me.lblBankName = New System.Windows.Forms.Label
        Me.lblAmount = New System.Windows.Forms.Label
        Me.lblChequeNo = New System.Windows.Forms.Label
        Me.lblPaymentDate = New System.Windows.Forms.Label
        Me.lblModeOfPayment = New System.Windows.Forms.Label
        Me.lblCancelRemarks = New System.Windows.Forms.Label
        Me.lblCancelTitle = New System.Windows.Forms.Label
        Me.btnCancelSMOrder = New System.Windows.Forms.Button
        Me.uegbDBOSearch = New Infragistics.Win.Misc.UltraExpandableGroupBox
        Me.uegbpDBOrder = New Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
        Me.lblPC = New System.Windows.Forms.Label
        Me.cboSearchPCompany = New System.Windows.Forms.ComboBox
        Me.lblSAmount = New System.Windows.Forms.Label
        Me.txtSAmount = New System.Windows.Forms.TextBox
        Me.txtSChequeNo = New System.Windows.Forms.TextBox
        Me.txtSCON = New System.Windows.Forms.TextBox
        Me.lblSChequeNo = New System.Windows.Forms.Label
        Me.lblSCON = New System.Windows.Forms.Label
        Me.btnShowAll = New System.Windows.Forms.Button
        Me.btnSearch = New System.Windows.Forms.Button
        Me.lblTrialCount = New System.Windows.Forms.Label
        Me.lblOrderDetails = New System.Windows.Forms.Label
        Me.ugbDetails = New Infragistics.Win.Misc.UltraGroupBox
        Me.lblDisplay = New System.Windows.Forms.Label
        Me.lblProDet = New System.Windows.Forms.Label
        Me.lblEmo = New System.Windows.Forms.Label
        Me.tsSMOrder.SuspendLayout()
        CType(Me.epSMOrder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdSMOrder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdSMOrderDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpPaymentDetails.SuspendLayout()
        CType(Me.uegbDBOSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uegbDBOSearch.SuspendLayout()
        Me.uegbpDBOrder.SuspendLayout()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbDetails.SuspendLayout()
        Me.SuspendLayout()
        '
        'tsSMOrder
        '
        Me.tsSMOrder.BackColor = System.Drawing.Color.White
        Me.tsSMOrder.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsSMOrder.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbNew, Me.tssNew, Me.tsbSave, Me.tssSave, Me.tsbPrint, Me.tssDelete, Me.tsbSavePrint, Me.tssSavePrint, Me.tsbDelete, Me.tssClose, Me.tsbClose, Me.tsbcancelorder})
        Me.tsSMOrder.Location = New System.Drawing.Point(0, 0)
        Me.tsSMOrder.Name = "tsSMOrder"
        Me.tsSMOrder.Size = New System.Drawing.Size(1028, 36)
        Me.tsSMOrder.TabIndex = 8
        Me.tsSMOrder.Text = "Parameter"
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
        'tsbcancelorder
        '
        Me.tsbcancelorder.Image = Global.My.Resources.Resources.cancel
        Me.tsbcancelorder.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbcancelorder.Name = "tsbcancelorder"
        Me.tsbcancelorder.Size = New System.Drawing.Size(74, 33)
        Me.tsbcancelorder.Text = "Cancel Order"
        Me.tsbcancelorder.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btnRefPC
        '
        Me.btnRefPC.BackColor = System.Drawing.Color.Transparent
        Me.btnRefPC.Location = New System.Drawing.Point(283, 306)
        Me.btnRefPC.Name = "btnRefPC"
        Me.btnRefPC.Size = New System.Drawing.Size(22, 23)
        Me.btnRefPC.TabIndex = 5
        Me.btnRefPC.TabStop = False
        Me.btnRefPC.Text = "R"
        Me.ttSMOrder.SetToolTip(Me.btnRefPC, "Refresh Parent Company List")
        Me.btnRefPC.UseVisualStyleBackColor = False
        '
        'btnAddPC
        '
        Me.btnAddPC.BackColor = System.Drawing.Color.Transparent
        Me.btnAddPC.Location = New System.Drawing.Point(255, 306)
        Me.btnAddPC.Name = "btnAddPC"
        Me.btnAddPC.Size = New System.Drawing.Size(22, 23)
        Me.btnAddPC.TabIndex = 4
        Me.btnAddPC.TabStop = False
        Me.btnAddPC.Text = "+"
        Me.ttSMOrder.SetToolTip(Me.btnAddPC, "Go to Parent Company Master")
        Me.btnAddPC.UseVisualStyleBackColor = False
        '
        'btnRefPayMode
        '
        Me.btnRefPayMode.BackColor = System.Drawing.Color.Transparent
        Me.btnRefPayMode.Location = New System.Drawing.Point(258, 18)
        Me.btnRefPayMode.Name = "btnRefPayMode"
        Me.btnRefPayMode.Size = New System.Drawing.Size(22, 23)
        Me.btnRefPayMode.TabIndex = 16
        Me.btnRefPayMode.TabStop = False
        Me.btnRefPayMode.Text = "R"
        Me.ttSMOrder.SetToolTip(Me.btnRefPayMode, "Refresh Payment List")
        Me.btnRefPayMode.UseVisualStyleBackColor = False
        '
        'btnAddPayMode
        '
        Me.btnAddPayMode.BackColor = System.Drawing.Color.Transparent
        Me.btnAddPayMode.Location = New System.Drawing.Point(230, 18)
        Me.btnAddPayMode.Name = "btnAddPayMode"
        Me.btnAddPayMode.Size = New System.Drawing.Size(22, 23)
        Me.btnAddPayMode.TabIndex = 15
        Me.btnAddPayMode.TabStop = False
        Me.btnAddPayMode.Text = "+"
        Me.ttSMOrder.SetToolTip(Me.btnAddPayMode, "Go to Paremeter Master")
        Me.btnAddPayMode.UseVisualStyleBackColor = False
        '
        'btnCopy
        '
        Me.btnCopy.BackColor = System.Drawing.Color.Transparent
        Me.btnCopy.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCopy.Location = New System.Drawing.Point(341, 388)
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.Size = New System.Drawing.Size(34, 31)
        Me.btnCopy.TabIndex = 9
        Me.btnCopy.Text = ">"
        Me.ttSMOrder.SetToolTip(Me.btnCopy, "copy billing address to delivery address")
        Me.btnCopy.UseVisualStyleBackColor = False
        '
        'txtDeliveryAddress
        '
        Me.txtDeliveryAddress.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDeliveryAddress.ForeColor = System.Drawing.Color.Black
        Me.txtDeliveryAddress.Location = New System.Drawing.Point(476, 373)
        Me.txtDeliveryAddress.MaxLength = 255
        Me.txtDeliveryAddress.Multiline = True
        Me.txtDeliveryAddress.Name = "txtDeliveryAddress"
        Me.txtDeliveryAddress.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtDeliveryAddress.Size = New System.Drawing.Size(196, 87)
        Me.txtDeliveryAddress.TabIndex = 10
        Me.ttSMOrder.SetToolTip(Me.txtDeliveryAddress, "Enter delivery address")
        '
        'txtDeliveryName
        '
        Me.txtDeliveryName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDeliveryName.ForeColor = System.Drawing.Color.Black
        Me.txtDeliveryName.Location = New System.Drawing.Point(476, 341)
        Me.txtDeliveryName.MaxLength = 100
        Me.txtDeliveryName.Name = "txtDeliveryName"
        Me.txtDeliveryName.Size = New System.Drawing.Size(196, 21)
        Me.txtDeliveryName.TabIndex = 7
        Me.ttSMOrder.SetToolTip(Me.txtDeliveryName, "Enter delivery name")
        '
        'txtBillingAddress
        '
        Me.txtBillingAddress.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBillingAddress.ForeColor = System.Drawing.Color.Black
        Me.txtBillingAddress.Location = New System.Drawing.Point(109, 373)
        Me.txtBillingAddress.MaxLength = 255
        Me.txtBillingAddress.Multiline = True
        Me.txtBillingAddress.Name = "txtBillingAddress"
        Me.txtBillingAddress.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtBillingAddress.Size = New System.Drawing.Size(196, 87)
        Me.txtBillingAddress.TabIndex = 8
        Me.ttSMOrder.SetToolTip(Me.txtBillingAddress, "Enter billing address")
        '
        'txtBillingName
        '
        Me.txtBillingName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBillingName.ForeColor = System.Drawing.Color.Black
        Me.txtBillingName.Location = New System.Drawing.Point(109, 341)
        Me.txtBillingName.MaxLength = 100
        Me.txtBillingName.Name = "txtBillingName"
        Me.txtBillingName.Size = New System.Drawing.Size(196, 21)
        Me.txtBillingName.TabIndex = 6
        Me.ttSMOrder.SetToolTip(Me.txtBillingName, "Enter billing name")
        '
        'cboParentCompany
        '
        Me.cboParentCompany.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboParentCompany.ForeColor = System.Drawing.Color.Black
        Me.cboParentCompany.FormattingEnabled = True
        Me.cboParentCompany.Location = New System.Drawing.Point(109, 308)
        Me.cboParentCompany.Name = "cboParentCompany"
        Me.cboParentCompany.Size = New System.Drawing.Size(137, 21)
        Me.cboParentCompany.TabIndex = 3
        Me.ttSMOrder.SetToolTip(Me.cboParentCompany, "Select parent company")
        '
        'txtTotalAmount
        '
        Me.txtTotalAmount.BackColor = System.Drawing.Color.Gainsboro
        Me.txtTotalAmount.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalAmount.Location = New System.Drawing.Point(344, 623)
        Me.txtTotalAmount.MaxLength = 50
        Me.txtTotalAmount.Name = "txtTotalAmount"
        Me.txtTotalAmount.ReadOnly = True
        Me.txtTotalAmount.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtTotalAmount.Size = New System.Drawing.Size(117, 21)
        Me.txtTotalAmount.TabIndex = 70
        Me.txtTotalAmount.TabStop = False
        Me.txtTotalAmount.Text = "0"
        Me.ttSMOrder.SetToolTip(Me.txtTotalAmount, "Total amount")
        '
        'btnDelete
        '
        Me.btnDelete.BackColor = System.Drawing.Color.Transparent
        Me.btnDelete.Location = New System.Drawing.Point(481, 574)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(67, 22)
        Me.btnDelete.TabIndex = 13
        Me.btnDelete.Text = "Delete"
        Me.ttSMOrder.SetToolTip(Me.btnDelete, "Delete to product ")
        Me.btnDelete.UseVisualStyleBackColor = False
        Me.btnDelete.Visible = False
        '
        'btnEdit
        '
        Me.btnEdit.BackColor = System.Drawing.Color.Transparent
        Me.btnEdit.Location = New System.Drawing.Point(481, 546)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(67, 22)
        Me.btnEdit.TabIndex = 12
        Me.btnEdit.Text = "Edit"
        Me.ttSMOrder.SetToolTip(Me.btnEdit, "Edit to product details")
        Me.btnEdit.UseVisualStyleBackColor = False
        Me.btnEdit.Visible = False
        '
        'btnAdd
        '
        Me.btnAdd.BackColor = System.Drawing.Color.Transparent
        Me.btnAdd.Location = New System.Drawing.Point(481, 518)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(67, 22)
        Me.btnAdd.TabIndex = 11
        Me.btnAdd.Text = "Add"
        Me.ttSMOrder.SetToolTip(Me.btnAdd, "Add to product details")
        Me.btnAdd.UseVisualStyleBackColor = False
        '
        'txtAmount
        '
        Me.txtAmount.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAmount.ForeColor = System.Drawing.Color.Black
        Me.txtAmount.Location = New System.Drawing.Point(107, 113)
        Me.txtAmount.MaxLength = 10
        Me.txtAmount.Name = "txtAmount"
        Me.txtAmount.Size = New System.Drawing.Size(173, 21)
        Me.txtAmount.TabIndex = 19
        Me.ttSMOrder.SetToolTip(Me.txtAmount, "Enter amount")
        '
        'txtRemarks
        '
        Me.txtRemarks.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRemarks.ForeColor = System.Drawing.Color.Black
        Me.txtRemarks.Location = New System.Drawing.Point(107, 175)
        Me.txtRemarks.MaxLength = 255
        Me.txtRemarks.Multiline = True
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtRemarks.Size = New System.Drawing.Size(173, 62)
        Me.txtRemarks.TabIndex = 21
        Me.ttSMOrder.SetToolTip(Me.txtRemarks, "Enter remarks")
        '
        'cboPaymentType
        '
        Me.cboPaymentType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPaymentType.ForeColor = System.Drawing.Color.Black
        Me.cboPaymentType.FormattingEnabled = True
        Me.cboPaymentType.Location = New System.Drawing.Point(107, 20)
        Me.cboPaymentType.Name = "cboPaymentType"
        Me.cboPaymentType.Size = New System.Drawing.Size(116, 21)
        Me.cboPaymentType.TabIndex = 14
        Me.ttSMOrder.SetToolTip(Me.cboPaymentType, "Select mode of payment")
        '
        'txtBankName
        '
        Me.txtBankName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBankName.ForeColor = System.Drawing.Color.Black
        Me.txtBankName.Location = New System.Drawing.Point(107, 144)
        Me.txtBankName.MaxLength = 100
        Me.txtBankName.Name = "txtBankName"
        Me.txtBankName.Size = New System.Drawing.Size(173, 21)
        Me.txtBankName.TabIndex = 20
        Me.ttSMOrder.SetToolTip(Me.txtBankName, "Enter bank name")
        '
        'dtpPaymentDate
        '
        Me.dtpPaymentDate.Checked = False
        Me.dtpPaymentDate.CustomFormat = ""
        Me.dtpPaymentDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpPaymentDate.Location = New System.Drawing.Point(107, 50)
        Me.dtpPaymentDate.Name = "dtpPaymentDate"
        Me.dtpPaymentDate.ShowCheckBox = True
        Me.dtpPaymentDate.Size = New System.Drawing.Size(116, 21)
        Me.dtpPaymentDate.TabIndex = 17
        Me.ttSMOrder.SetToolTip(Me.dtpPaymentDate, "Enter payment date")
        '
        'txtChequeNo
        '
        Me.txtChequeNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChequeNo.ForeColor = System.Drawing.Color.Black
        Me.txtChequeNo.Location = New System.Drawing.Point(107, 82)
        Me.txtChequeNo.MaxLength = 9
        Me.txtChequeNo.Name = "txtChequeNo"
        Me.txtChequeNo.Size = New System.Drawing.Size(173, 21)
        Me.txtChequeNo.TabIndex = 18
        Me.ttSMOrder.SetToolTip(Me.txtChequeNo, "Enter cheque no")
        '
        'epSMOrder
        '
        Me.epSMOrder.ContainerControl = Me
        '
        'grdSMOrder
        '
        Me.grdSMOrder.AllowUserToAddRows = False
        Me.grdSMOrder.AllowUserToDeleteRows = False
        Me.grdSMOrder.AllowUserToOrderColumns = True
        Me.grdSMOrder.AllowUserToResizeRows = False
        GridCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        GridCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.grdSMOrder.AlternatingRowsDefaultCellStyle = GridCellStyle1
        Me.grdSMOrder.BackgroundColor = System.Drawing.Color.White
        Me.grdSMOrder.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdSMOrder.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdSMOrder.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        GridCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        GridCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        GridCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GridCellStyle2.ForeColor = System.Drawing.Color.White
        GridCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        GridCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        GridCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdSMOrder.ColumnHeadersDefaultCellStyle = GridCellStyle2
        Me.grdSMOrder.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdSMOrder.EnableHeadersVisualStyles = False
        Me.grdSMOrder.GridColor = System.Drawing.Color.Gray
        Me.grdSMOrder.Location = New System.Drawing.Point(12, 120)
        Me.grdSMOrder.MultiSelect = False
        Me.grdSMOrder.Name = "grdSMOrder"
        Me.grdSMOrder.ReadOnly = True
        Me.grdSMOrder.RowHeadersVisible = False
        GridCellStyle3.BackColor = System.Drawing.Color.White
        GridCellStyle3.ForeColor = System.Drawing.Color.Black
        GridCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        GridCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        Me.grdSMOrder.RowsDefaultCellStyle = GridCellStyle3
        Me.grdSMOrder.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdSMOrder.Size = New System.Drawing.Size(452, 132)
        Me.grdSMOrder.StandardTab = True
        Me.grdSMOrder.TabIndex = 0
        Me.grdSMOrder.TabStop = False
        '
        'grdSMOrderDetails
        '
        Me.grdSMOrderDetails.AllowUserToAddRows = False
        Me.grdSMOrderDetails.AllowUserToDeleteRows = False
        Me.grdSMOrderDetails.AllowUserToOrderColumns = True
        Me.grdSMOrderDetails.AllowUserToResizeRows = False
        GridCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        GridCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        Me.grdSMOrderDetails.AlternatingRowsDefaultCellStyle = GridCellStyle4
        Me.grdSMOrderDetails.BackgroundColor = System.Drawing.Color.White
        Me.grdSMOrderDetails.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdSMOrderDetails.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdSMOrderDetails.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        GridCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        GridCellStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        GridCellStyle6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GridCellStyle6.ForeColor = System.Drawing.Color.White
        GridCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        GridCellStyle6.SelectionForeColor = System.Drawing.Color.Black
        GridCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdSMOrderDetails.ColumnHeadersDefaultCellStyle = GridCellStyle6
        Me.grdSMOrderDetails.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdSMOrderDetails.EnableHeadersVisualStyles = False
        Me.grdSMOrderDetails.GridColor = System.Drawing.Color.Gray
        Me.grdSMOrderDetails.Location = New System.Drawing.Point(12, 501)
        Me.grdSMOrderDetails.MultiSelect = False
        Me.grdSMOrderDetails.Name = "grdSMOrderDetails"
        Me.grdSMOrderDetails.ReadOnly = True
        Me.grdSMOrderDetails.RowHeadersVisible = False
        GridCellStyle5.BackColor = System.Drawing.Color.White
        GridCellStyle5.ForeColor = System.Drawing.Color.Black
        GridCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        GridCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        Me.grdSMOrderDetails.RowsDefaultCellStyle = GridCellStyle5
        Me.grdSMOrderDetails.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdSMOrderDetails.Size = New System.Drawing.Size(449, 112)
        Me.grdSMOrderDetails.TabIndex = 11
        Me.grdSMOrderDetails.TabStop = False
        '
        'lblDeliveryAddress
        '
        Me.lblDeliveryAddress.AutoSize = True
        Me.lblDeliveryAddress.BackColor = System.Drawing.Color.Transparent
        Me.lblDeliveryAddress.Location = New System.Drawing.Point(385, 376)
        Me.lblDeliveryAddress.Name = "lblDeliveryAddress"
        Me.lblDeliveryAddress.Size = New System.Drawing.Size(88, 13)
        Me.lblDeliveryAddress.TabIndex = 65
        Me.lblDeliveryAddress.Text = "Delivery Address"
        '
        'lblDeliveryName
        '
        Me.lblDeliveryName.AutoSize = True
        Me.lblDeliveryName.BackColor = System.Drawing.Color.Transparent
        Me.lblDeliveryName.Location = New System.Drawing.Point(385, 344)
        Me.lblDeliveryName.Name = "lblDeliveryName"
        Me.lblDeliveryName.Size = New System.Drawing.Size(76, 13)
        Me.lblDeliveryName.TabIndex = 64
        Me.lblDeliveryName.Text = "Delivery Name"
        '
        'lblBillingAddress
        '
        Me.lblBillingAddress.AutoSize = True
        Me.lblBillingAddress.BackColor = System.Drawing.Color.Transparent
        Me.lblBillingAddress.Location = New System.Drawing.Point(12, 376)
        Me.lblBillingAddress.Name = "lblBillingAddress"
        Me.lblBillingAddress.Size = New System.Drawing.Size(78, 13)
        Me.lblBillingAddress.TabIndex = 63
        Me.lblBillingAddress.Text = "Billing Address "
        '
        'lblBillingName
        '
        Me.lblBillingName.AutoSize = True
        Me.lblBillingName.BackColor = System.Drawing.Color.Transparent
        Me.lblBillingName.Location = New System.Drawing.Point(12, 344)
        Me.lblBillingName.Name = "lblBillingName"
        Me.lblBillingName.Size = New System.Drawing.Size(72, 13)
        Me.lblBillingName.TabIndex = 62
        Me.lblBillingName.Text = "Billing Name *"
        '
        'lblParentCompany
        '
        Me.lblParentCompany.AutoSize = True
        Me.lblParentCompany.BackColor = System.Drawing.Color.Transparent
        Me.lblParentCompany.Location = New System.Drawing.Point(12, 311)
        Me.lblParentCompany.Name = "lblParentCompany"
        Me.lblParentCompany.Size = New System.Drawing.Size(96, 13)
        Me.lblParentCompany.TabIndex = 60
        Me.lblParentCompany.Text = "Parent Company *"
        '
        'lblSMOrderDate
        '
        Me.lblSMOrderDate.AutoSize = True
        Me.lblSMOrderDate.Location = New System.Drawing.Point(210, 280)
        Me.lblSMOrderDate.Name = "lblSMOrderDate"
        Me.lblSMOrderDate.Size = New System.Drawing.Size(61, 13)
        Me.lblSMOrderDate.TabIndex = 59
        Me.lblSMOrderDate.Text = "Order Date"
        '
        'lblComOrderNo
        '
        Me.lblComOrderNo.AutoSize = True
        Me.lblComOrderNo.BackColor = System.Drawing.Color.Transparent
        Me.lblComOrderNo.Location = New System.Drawing.Point(389, 280)
        Me.lblComOrderNo.Name = "lblComOrderNo"
        Me.lblComOrderNo.Size = New System.Drawing.Size(103, 13)
        Me.lblComOrderNo.TabIndex = 58
        Me.lblComOrderNo.Text = "Company Order No."
        '
        'lblSMOrderNo
        '
        Me.lblSMOrderNo.AutoSize = True
        Me.lblSMOrderNo.BackColor = System.Drawing.Color.Transparent
        Me.lblSMOrderNo.Location = New System.Drawing.Point(12, 280)
        Me.lblSMOrderNo.Name = "lblSMOrderNo"
        Me.lblSMOrderNo.Size = New System.Drawing.Size(55, 13)
        Me.lblSMOrderNo.TabIndex = 57
        Me.lblSMOrderNo.Text = "Order No."
        '
        'dtpSMOrderDate
        '
        Me.dtpSMOrderDate.Checked = False
        Me.dtpSMOrderDate.CustomFormat = ""
        Me.dtpSMOrderDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpSMOrderDate.Location = New System.Drawing.Point(272, 276)
        Me.dtpSMOrderDate.Name = "dtpSMOrderDate"
        Me.dtpSMOrderDate.Size = New System.Drawing.Size(101, 21)
        Me.dtpSMOrderDate.TabIndex = 2
        '
        'txtCompanyOrderNo
        '
        Me.txtCompanyOrderNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompanyOrderNo.ForeColor = System.Drawing.Color.Black
        Me.txtCompanyOrderNo.Location = New System.Drawing.Point(498, 277)
        Me.txtCompanyOrderNo.MaxLength = 50
        Me.txtCompanyOrderNo.Name = "txtCompanyOrderNo"
        Me.txtCompanyOrderNo.Size = New System.Drawing.Size(120, 21)
        Me.txtCompanyOrderNo.TabIndex = 22
        Me.txtCompanyOrderNo.TabStop = False
        '
        'txtSMOrderNo
        '
        Me.txtSMOrderNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSMOrderNo.ForeColor = System.Drawing.Color.Black
        Me.txtSMOrderNo.Location = New System.Drawing.Point(109, 276)
        Me.txtSMOrderNo.MaxLength = 15
        Me.txtSMOrderNo.Name = "txtSMOrderNo"
        Me.txtSMOrderNo.Size = New System.Drawing.Size(72, 21)
        Me.txtSMOrderNo.TabIndex = 1
        Me.txtSMOrderNo.Text = "<<NEW>>"
        '
        'lblTotalAmount
        '
        Me.lblTotalAmount.AutoSize = True
        Me.lblTotalAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblTotalAmount.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalAmount.Location = New System.Drawing.Point(254, 626)
        Me.lblTotalAmount.Name = "lblTotalAmount"
        Me.lblTotalAmount.Size = New System.Drawing.Size(84, 13)
        Me.lblTotalAmount.TabIndex = 69
        Me.lblTotalAmount.Text = "Total Amount"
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
        Me.grpPaymentDetails.Size = New System.Drawing.Size(309, 253)
        Me.grpPaymentDetails.TabIndex = 74
        Me.grpPaymentDetails.TabStop = False
        Me.grpPaymentDetails.Text = "Payment Details"
        '
        'lblRemarks
        '
        Me.lblRemarks.AutoSize = True
        Me.lblRemarks.Location = New System.Drawing.Point(11, 178)
        Me.lblRemarks.Name = "lblRemarks"
        Me.lblRemarks.Size = New System.Drawing.Size(48, 13)
        Me.lblRemarks.TabIndex = 41
        Me.lblRemarks.Text = "Remarks"
        '
        'lblBankName
        '
        Me.lblBankName.AutoSize = True
        Me.lblBankName.Location = New System.Drawing.Point(11, 147)
        Me.lblBankName.Name = "lblBankName"
        Me.lblBankName.Size = New System.Drawing.Size(60, 13)
        Me.lblBankName.TabIndex = 40
        Me.lblBankName.Text = "Bank Name"
        '
        'lblAmount
        '
        Me.lblAmount.AutoSize = True
        Me.lblAmount.Location = New System.Drawing.Point(10, 116)
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Size = New System.Drawing.Size(44, 13)
        Me.lblAmount.TabIndex = 39
        Me.lblAmount.Text = "Amount"
        '
        'lblChequeNo
        '
        Me.lblChequeNo.AutoSize = True
        Me.lblChequeNo.Location = New System.Drawing.Point(11, 85)
        Me.lblChequeNo.Name = "lblChequeNo"
        Me.lblChequeNo.Size = New System.Drawing.Size(64, 13)
        Me.lblChequeNo.TabIndex = 38
        Me.lblChequeNo.Text = "Cheque No."
        '
        'lblPaymentDate
        '
        Me.lblPaymentDate.AutoSize = True
        Me.lblPaymentDate.Location = New System.Drawing.Point(10, 54)
        Me.lblPaymentDate.Name = "lblPaymentDate"
        Me.lblPaymentDate.Size = New System.Drawing.Size(75, 13)
        Me.lblPaymentDate.TabIndex = 37
        Me.lblPaymentDate.Text = "Payment Date"
        '
        'lblModeOfPayment
        '
        Me.lblModeOfPayment.AutoSize = True
        Me.lblModeOfPayment.Location = New System.Drawing.Point(10, 23)
        Me.lblModeOfPayment.Name = "lblModeOfPayment"
        Me.lblModeOfPayment.Size = New System.Drawing.Size(91, 13)
        Me.lblModeOfPayment.TabIndex = 36
        Me.lblModeOfPayment.Text = "Mode of Payment"
        '
        'lblCancelRemarks
        '
        Me.lblCancelRemarks.BackColor = System.Drawing.Color.Transparent
        Me.lblCancelRemarks.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCancelRemarks.ForeColor = System.Drawing.Color.Maroon
        Me.lblCancelRemarks.Location = New System.Drawing.Point(470, 141)
        Me.lblCancelRemarks.Name = "lblCancelRemarks"
        Me.lblCancelRemarks.Size = New System.Drawing.Size(220, 71)
        Me.lblCancelRemarks.TabIndex = 77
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
        Me.lblCancelTitle.Size = New System.Drawing.Size(210, 19)
        Me.lblCancelTitle.TabIndex = 76
        Me.lblCancelTitle.Text = "Order is Cancelled"
        Me.lblCancelTitle.Visible = False
        '
        'btnCancelSMOrder
        '
        Me.btnCancelSMOrder.BackColor = System.Drawing.Color.Transparent
        Me.btnCancelSMOrder.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancelSMOrder.Location = New System.Drawing.Point(481, 7)
        Me.btnCancelSMOrder.Name = "btnCancelSMOrder"
        Me.btnCancelSMOrder.Size = New System.Drawing.Size(91, 23)
        Me.btnCancelSMOrder.TabIndex = 75
        Me.btnCancelSMOrder.Text = "Cancel Order"
        Me.btnCancelSMOrder.UseVisualStyleBackColor = False
        Me.btnCancelSMOrder.Visible = False
        '
        'uegbDBOSearch
        '
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.White
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance1.BorderColor = System.Drawing.Color.Silver
        Me.uegbDBOSearch.Appearance = Appearance1
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.White
        Appearance2.BorderColor = System.Drawing.Color.Silver
        Me.uegbDBOSearch.ContentAreaAppearance = Appearance2
        Me.uegbDBOSearch.Controls.Add(Me.uegbpDBOrder)
        Me.uegbDBOSearch.Expanded = False
        Me.uegbDBOSearch.ExpandedSize = New System.Drawing.Size(298, 232)
        Me.uegbDBOSearch.ExpansionIndicatorCollapsed = Global.My.Resources.Resources.search
        Me.uegbDBOSearch.ExpansionIndicatorExpanded = Global.My.Resources.Resources.search
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance3.BorderColor = System.Drawing.Color.DarkGray
        Appearance3.ForeColor = System.Drawing.Color.Black
        Me.uegbDBOSearch.HeaderAppearance = Appearance3
        Me.uegbDBOSearch.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded4Thick
        Me.uegbDBOSearch.HeaderClickAction = Infragistics.Win.Misc.GroupBoxHeaderClickAction.ToggleExpansion
        Appearance4.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        Appearance4.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance4.BorderColor = System.Drawing.Color.DarkGray
        Appearance4.FontData.BoldAsString = "False"
        Appearance4.ForeColor = System.Drawing.Color.White
        Me.uegbDBOSearch.HeaderCollapsedAppearance = Appearance4
        Appearance5.BackColor = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance5.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(117, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop37Bright
        Appearance5.BorderColor = System.Drawing.Color.DarkGray
        Appearance5.FontData.BoldAsString = "False"
        Appearance5.ForeColor = System.Drawing.Color.White
        Me.uegbDBOSearch.HeaderExpandedAppearance = Appearance5
        Appearance6.ForeColor = System.Drawing.Color.Gainsboro
        Me.uegbDBOSearch.HeaderHotTrackingAppearance = Appearance6
        Me.uegbDBOSearch.Location = New System.Drawing.Point(709, 122)
        Me.uegbDBOSearch.Name = "uegbDBOSearch"
        Me.uegbDBOSearch.Size = New System.Drawing.Size(298, 28)
        Me.uegbDBOSearch.TabIndex = 18
        Me.uegbDBOSearch.Text = "Search"
        Me.uegbDBOSearch.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.XP
        '
        'uegbpDBOrder
        '
        Me.uegbpDBOrder.Controls.Add(Me.lblPC)
        Me.uegbpDBOrder.Controls.Add(Me.cboSearchPCompany)
        Me.uegbpDBOrder.Controls.Add(Me.lblSAmount)
        Me.uegbpDBOrder.Controls.Add(Me.txtSAmount)
        Me.uegbpDBOrder.Controls.Add(Me.txtSChequeNo)
        Me.uegbpDBOrder.Controls.Add(Me.txtSCON)
        Me.uegbpDBOrder.Controls.Add(Me.lblSChequeNo)
        Me.uegbpDBOrder.Controls.Add(Me.lblSCON)
        Me.uegbpDBOrder.Controls.Add(Me.btnShowAll)
        Me.uegbpDBOrder.Controls.Add(Me.btnSearch)
        Me.uegbpDBOrder.Location = New System.Drawing.Point(-10000, -10000)
        Me.uegbpDBOrder.Name = "uegbpDBOrder"
        Me.uegbpDBOrder.Size = New System.Drawing.Size(292, 207)
        Me.uegbpDBOrder.TabIndex = 0
        Me.uegbpDBOrder.Visible = False
        '
        'lblPC
        '
        Me.lblPC.AutoSize = True
        Me.lblPC.BackColor = System.Drawing.Color.Transparent
        Me.lblPC.Location = New System.Drawing.Point(0, 18)
        Me.lblPC.Name = "lblPC"
        Me.lblPC.Size = New System.Drawing.Size(87, 13)
        Me.lblPC.TabIndex = 79
        Me.lblPC.Text = "Parent Company"
        '
        'cboSearchPCompany
        '
        Me.cboSearchPCompany.ForeColor = System.Drawing.Color.Black
        Me.cboSearchPCompany.FormattingEnabled = True
        Me.cboSearchPCompany.Location = New System.Drawing.Point(106, 15)
        Me.cboSearchPCompany.Name = "cboSearchPCompany"
        Me.cboSearchPCompany.Size = New System.Drawing.Size(165, 21)
        Me.cboSearchPCompany.TabIndex = 30
        '
        'lblSAmount
        '
        Me.lblSAmount.AutoSize = True
        Me.lblSAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblSAmount.Location = New System.Drawing.Point(0, 123)
        Me.lblSAmount.Name = "lblSAmount"
        Me.lblSAmount.Size = New System.Drawing.Size(44, 13)
        Me.lblSAmount.TabIndex = 38
        Me.lblSAmount.Text = "Amount"
        '
        'txtSAmount
        '
        Me.txtSAmount.ForeColor = System.Drawing.Color.Black
        Me.txtSAmount.Location = New System.Drawing.Point(106, 120)
        Me.txtSAmount.MaxLength = 255
        Me.txtSAmount.Name = "txtSAmount"
        Me.txtSAmount.Size = New System.Drawing.Size(165, 21)
        Me.txtSAmount.TabIndex = 33
        '
        'txtSChequeNo
        '
        Me.txtSChequeNo.ForeColor = System.Drawing.Color.Black
        Me.txtSChequeNo.Location = New System.Drawing.Point(106, 85)
        Me.txtSChequeNo.MaxLength = 50
        Me.txtSChequeNo.Name = "txtSChequeNo"
        Me.txtSChequeNo.Size = New System.Drawing.Size(165, 21)
        Me.txtSChequeNo.TabIndex = 32
        '
        'txtSCON
        '
        Me.txtSCON.ForeColor = System.Drawing.Color.Black
        Me.txtSCON.Location = New System.Drawing.Point(106, 50)
        Me.txtSCON.MaxLength = 50
        Me.txtSCON.Name = "txtSCON"
        Me.txtSCON.Size = New System.Drawing.Size(165, 21)
        Me.txtSCON.TabIndex = 31
        '
        'lblSChequeNo
        '
        Me.lblSChequeNo.AutoSize = True
        Me.lblSChequeNo.BackColor = System.Drawing.Color.Transparent
        Me.lblSChequeNo.Location = New System.Drawing.Point(0, 88)
        Me.lblSChequeNo.Name = "lblSChequeNo"
        Me.lblSChequeNo.Size = New System.Drawing.Size(64, 13)
        Me.lblSChequeNo.TabIndex = 32
        Me.lblSChequeNo.Text = "Cheque No."
        '
        'lblSCON
        '
        Me.lblSCON.AutoSize = True
        Me.lblSCON.BackColor = System.Drawing.Color.Transparent
        Me.lblSCON.Location = New System.Drawing.Point(0, 53)
        Me.lblSCON.Name = "lblSCON"
        Me.lblSCON.Size = New System.Drawing.Size(103, 13)
        Me.lblSCON.TabIndex = 31
        Me.lblSCON.Text = "Company Order No."
        '
        'btnShowAll
        '
        Me.btnShowAll.Location = New System.Drawing.Point(196, 162)
        Me.btnShowAll.Name = "btnShowAll"
        Me.btnShowAll.Size = New System.Drawing.Size(75, 23)
        Me.btnShowAll.TabIndex = 35
        Me.btnShowAll.Text = "Show All"
        Me.btnShowAll.UseVisualStyleBackColor = True
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(106, 162)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(75, 23)
        Me.btnSearch.TabIndex = 34
        Me.btnSearch.Text = "Search"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'lblTrialCount
        '
        Me.lblTrialCount.AutoSize = True
        Me.lblTrialCount.BackColor = System.Drawing.Color.Transparent
        Me.lblTrialCount.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTrialCount.ForeColor = System.Drawing.Color.Red
        Me.lblTrialCount.Location = New System.Drawing.Point(319, 254)
        Me.lblTrialCount.Name = "lblTrialCount"
        Me.lblTrialCount.Size = New System.Drawing.Size(145, 13)
        Me.lblTrialCount.TabIndex = 604
        Me.lblTrialCount.Text = "Trial Version Total : 0/10"
        Me.lblTrialCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblTrialCount.Visible = False
        '
        'lblOrderDetails
        '
        Me.lblOrderDetails.BackColor = System.Drawing.Color.Transparent
        Me.lblOrderDetails.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrderDetails.Location = New System.Drawing.Point(12, 480)
        Me.lblOrderDetails.Name = "lblOrderDetails"
        Me.lblOrderDetails.Size = New System.Drawing.Size(452, 18)
        Me.lblOrderDetails.TabIndex = 68
        Me.lblOrderDetails.Text = "Order Details *"
        '
        'ugbDetails
        '
        Appearance7.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(177, Byte), Integer))
        Appearance7.BackColor2 = System.Drawing.Color.White
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop50Bright
        Me.ugbDetails.Appearance = Appearance7
        Me.ugbDetails.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RectangularSolid
        Me.ugbDetails.Controls.Add(Me.lblDisplay)
        Me.ugbDetails.Controls.Add(Me.lblProDet)
        Me.ugbDetails.Controls.Add(Me.lblEmo)
        Me.ugbDetails.Dock = System.Windows.Forms.DockStyle.Top
        Appearance8.BackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ugbDetails.HeaderAppearance = Appearance8
        Me.ugbDetails.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded1
        Me.ugbDetails.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.BottomOutsideBorder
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
        'frmStockMaintainance_Order
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1028, 746)
        Me.Controls.Add(Me.ugbDetails)
        Me.Controls.Add(Me.lblTrialCount)
        Me.Controls.Add(Me.uegbDBOSearch)
        Me.Controls.Add(Me.lblCancelRemarks)
        Me.Controls.Add(Me.lblCancelTitle)
        Me.Controls.Add(Me.btnCancelSMOrder)
        Me.Controls.Add(Me.grpPaymentDetails)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.txtTotalAmount)
        Me.Controls.Add(Me.lblTotalAmount)
        Me.Controls.Add(Me.lblOrderDetails)
        Me.Controls.Add(Me.btnRefPC)
        Me.Controls.Add(Me.btnAddPC)
        Me.Controls.Add(Me.btnCopy)
        Me.Controls.Add(Me.lblDeliveryAddress)
        Me.Controls.Add(Me.lblDeliveryName)
        Me.Controls.Add(Me.lblBillingAddress)
        Me.Controls.Add(Me.lblBillingName)
        Me.Controls.Add(Me.lblParentCompany)
        Me.Controls.Add(Me.lblSMOrderDate)
        Me.Controls.Add(Me.lblComOrderNo)
        Me.Controls.Add(Me.lblSMOrderNo)
        Me.Controls.Add(Me.dtpSMOrderDate)
        Me.Controls.Add(Me.txtDeliveryAddress)
        Me.Controls.Add(Me.txtDeliveryName)
        Me.Controls.Add(Me.txtBillingAddress)
        Me.Controls.Add(Me.txtBillingName)
        Me.Controls.Add(Me.cboParentCompany)
        Me.Controls.Add(Me.txtCompanyOrderNo)
        Me.Controls.Add(Me.txtSMOrderNo)
        Me.Controls.Add(Me.grdSMOrderDetails)
        Me.Controls.Add(Me.grdSMOrder)
        Me.Controls.Add(Me.tsSMOrder)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Name = "frmStockMaintainance_Order"
        Me.ShowInTaskbar = False
        Me.Text = "Stock Maintenance - Order"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.tsSMOrder.ResumeLayout(False)
        Me.tsSMOrder.PerformLayout()
        CType(Me.epSMOrder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdSMOrder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdSMOrderDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpPaymentDetails.ResumeLayout(False)
        Me.grpPaymentDetails.PerformLayout()
        CType(Me.uegbDBOSearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uegbDBOSearch.ResumeLayout(False)
        Me.uegbpDBOrder.ResumeLayout(False)
        Me.uegbpDBOrder.PerformLayout()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbDetails.ResumeLayout(False)
        Me.ugbDetails.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
