Namespace Organizer
Partial Class frmCardNo
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCardNo))
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.lblType = New System.Windows.Forms.Label()
        Me.txtAddress = New System.Windows.Forms.TextBox()
        Me.lblAmcAmount = New System.Windows.Forms.Label()
        Me.txtCustomer = New System.Windows.Forms.TextBox()
        Me.lblTelephone = New System.Windows.Forms.Label()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.lblAddress = New System.Windows.Forms.Label()
        Me.txtPhone = New System.Windows.Forms.TextBox()
        Me.lblInstallationName = New System.Windows.Forms.Label()
        Me.cboRegion = New System.Windows.Forms.ComboBox()
        Me.lblBillingName = New System.Windows.Forms.Label()
        Me.btnAddRegion = New System.Windows.Forms.Button()
        Me.btnChangeCustomer = New System.Windows.Forms.Button()
        Me.btnRefreshRegion = New System.Windows.Forms.Button()
        Me.lblTonnage = New System.Windows.Forms.Label()
        Me.lblRegion = New System.Windows.Forms.Label()
        Me.lblModel = New System.Windows.Forms.Label()
        Me.txtAMCAmount = New System.Windows.Forms.TextBox()
        Me.lblBrand = New System.Windows.Forms.Label()
        Me.cboType = New System.Windows.Forms.ComboBox()
        Me.lblRemarks = New System.Windows.Forms.Label()
        Me.btnAddWarrType = New System.Windows.Forms.Button()
        Me.txtNote = New System.Windows.Forms.TextBox()
        Me.btnRefreshWarrType = New System.Windows.Forms.Button()
        Me.lblInstalledAt = New System.Windows.Forms.Label()
        Me.txtBrandName = New System.Windows.Forms.TextBox()
        Me.txtInstalledAt = New System.Windows.Forms.TextBox()
        Me.txtModelName = New System.Windows.Forms.TextBox()
        Me.lblSrNo3 = New System.Windows.Forms.Label()
        Me.cmsChangeType3 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiCT3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtTonnage = New System.Windows.Forms.TextBox()
        Me.lblSrNo2 = New System.Windows.Forms.Label()
        Me.cmsChangeType2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiCT2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtSerialNo = New System.Windows.Forms.TextBox()
        Me.txtFanMotorNo = New System.Windows.Forms.TextBox()
        Me.lblSrNo1 = New System.Windows.Forms.Label()
        Me.cmsChangeType1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiCType1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtCompressor = New System.Windows.Forms.TextBox()
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.grdServicePending = New System.Windows.Forms.DataGridView()
        Me.btnEdit = New System.Windows.Forms.Button()
        Me.lblLOfServicePending = New System.Windows.Forms.Label()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.btnChangeDetails = New System.Windows.Forms.Button()
        Me.grdServiceDone = New System.Windows.Forms.DataGridView()
        Me.lblServiceDone = New System.Windows.Forms.Label()
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.dtpInvoiceDate = New System.Windows.Forms.DateTimePicker()
        Me.lblBillType = New System.Windows.Forms.Label()
        Me.txtDCNo = New System.Windows.Forms.TextBox()
        Me.lblBillNo = New System.Windows.Forms.Label()
        Me.lblParentCompany = New System.Windows.Forms.Label()
        Me.txtDCDate = New System.Windows.Forms.TextBox()
        Me.txtInvoice = New System.Windows.Forms.TextBox()
        Me.lblInvoice = New System.Windows.Forms.Label()
        Me.txtBillDate = New System.Windows.Forms.TextBox()
        Me.txtBillNo = New System.Windows.Forms.TextBox()
        Me.lblDCNo = New System.Windows.Forms.Label()
        Me.grdCardNo = New System.Windows.Forms.DataGridView()
        Me.tsCardNo = New System.Windows.Forms.ToolStrip()
        Me.tsbNew = New System.Windows.Forms.ToolStripButton()
        Me.tssNew = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSave = New System.Windows.Forms.ToolStripButton()
        Me.tssSave = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbDelete = New System.Windows.Forms.ToolStripButton()
        Me.tssDelete = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbClose = New System.Windows.Forms.ToolStripButton()
        Me.tsbnewcard = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbcancelcard = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbgenratecardno = New System.Windows.Forms.ToolStripDropDownButton()
        Me.GenrateNewCardNoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.epCardNo = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.ttCardNo = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtCardNo = New System.Windows.Forms.TextBox()
        Me.txtAMCDate = New System.Windows.Forms.TextBox()
        Me.txtAMCExpiryDate = New System.Windows.Forms.TextBox()
        Me.btnDate = New System.Windows.Forms.Button()
        Me.btnCardForward = New System.Windows.Forms.Button()
        Me.btnCardBcward = New System.Windows.Forms.Button()
        Me.lblCardNo = New System.Windows.Forms.Label()
        Me.lblTo = New System.Windows.Forms.Label()
        Me.lblCancelRemarks = New System.Windows.Forms.Label()
        Me.lblCancelTitle = New System.Windows.Forms.Label()
        Me.btnCancelCard = New System.Windows.Forms.Button()
        Me.lblCardNtInstalled = New System.Windows.Forms.Label()
        Me.btnCreateNewCard = New System.Windows.Forms.Button()
        Me.utccardno = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.ugbDetails = New Infragistics.Win.Misc.UltraGroupBox()
        Me.lblDisplay = New System.Windows.Forms.Label()
        Me.lblProDet = New System.Windows.Forms.Label()
        Me.lblEmo = New System.Windows.Forms.Label()
        Me.uegbCardSearch = New Infragistics.Win.Misc.UltraExpandableGroupBox()
        Me.uegbpCardNo = New Infragistics.Win.Misc.UltraExpandableGroupBoxPanel()
        Me.chkbxCancelCard_Search = New System.Windows.Forms.CheckBox()
        Me.txtRemarks_Search = New System.Windows.Forms.TextBox()
        Me.lblRemarks_Search = New System.Windows.Forms.Label()
        Me.txtInstalledAt_Search = New System.Windows.Forms.TextBox()
        Me.lblInstalledAt_Search = New System.Windows.Forms.Label()
        Me.lblSerialNo_Search = New System.Windows.Forms.Label()
        Me.txtSerialNo_Search = New System.Windows.Forms.TextBox()
        Me.txtTon_Search = New System.Windows.Forms.TextBox()
        Me.lblTon_Search = New System.Windows.Forms.Label()
        Me.lblSBillingName = New System.Windows.Forms.Label()
        Me.lblBrand_Search = New System.Windows.Forms.Label()
        Me.cboBillingName_Search = New System.Windows.Forms.ComboBox()
        Me.txtBrand_Search = New System.Windows.Forms.TextBox()
        Me.txtModel_Search = New System.Windows.Forms.TextBox()
        Me.txtTelephone_Search = New System.Windows.Forms.TextBox()
        Me.txtAdd_Search = New System.Windows.Forms.TextBox()
        Me.lblModel_Search = New System.Windows.Forms.Label()
        Me.lblTele_Search = New System.Windows.Forms.Label()
        Me.lblSAddress = New System.Windows.Forms.Label()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.lblSInstallationName = New System.Windows.Forms.Label()
        Me.txtInstallationName_Search = New System.Windows.Forms.TextBox()
        Me.UltraTabPageControl1.SuspendLayout()
        Me.cmsChangeType3.SuspendLayout()
        Me.cmsChangeType2.SuspendLayout()
        Me.cmsChangeType1.SuspendLayout()
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.grdServicePending, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl3.SuspendLayout()
        CType(Me.grdServiceDone, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl4.SuspendLayout()
        CType(Me.grdCardNo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tsCardNo.SuspendLayout()
        CType(Me.epCardNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.utccardno, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.utccardno.SuspendLayout()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbDetails.SuspendLayout()
        CType(Me.uegbCardSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uegbCardSearch.SuspendLayout()
        Me.uegbpCardNo.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.lblType)
        Me.UltraTabPageControl1.Controls.Add(Me.txtAddress)
        Me.UltraTabPageControl1.Controls.Add(Me.lblAmcAmount)
        Me.UltraTabPageControl1.Controls.Add(Me.txtCustomer)
        Me.UltraTabPageControl1.Controls.Add(Me.lblTelephone)
        Me.UltraTabPageControl1.Controls.Add(Me.txtName)
        Me.UltraTabPageControl1.Controls.Add(Me.lblAddress)
        Me.UltraTabPageControl1.Controls.Add(Me.txtPhone)
        Me.UltraTabPageControl1.Controls.Add(Me.lblInstallationName)
        Me.UltraTabPageControl1.Controls.Add(Me.cboRegion)
        Me.UltraTabPageControl1.Controls.Add(Me.lblBillingName)
        Me.UltraTabPageControl1.Controls.Add(Me.btnAddRegion)
        Me.UltraTabPageControl1.Controls.Add(Me.btnChangeCustomer)
        Me.UltraTabPageControl1.Controls.Add(Me.btnRefreshRegion)
        Me.UltraTabPageControl1.Controls.Add(Me.lblTonnage)
        Me.UltraTabPageControl1.Controls.Add(Me.lblRegion)
        Me.UltraTabPageControl1.Controls.Add(Me.lblModel)
        Me.UltraTabPageControl1.Controls.Add(Me.txtAMCAmount)
        Me.UltraTabPageControl1.Controls.Add(Me.lblBrand)
        Me.UltraTabPageControl1.Controls.Add(Me.cboType)
        Me.UltraTabPageControl1.Controls.Add(Me.lblRemarks)
        Me.UltraTabPageControl1.Controls.Add(Me.btnAddWarrType)
        Me.UltraTabPageControl1.Controls.Add(Me.txtNote)
        Me.UltraTabPageControl1.Controls.Add(Me.btnRefreshWarrType)
        Me.UltraTabPageControl1.Controls.Add(Me.lblInstalledAt)
        Me.UltraTabPageControl1.Controls.Add(Me.txtBrandName)
        Me.UltraTabPageControl1.Controls.Add(Me.txtInstalledAt)
        Me.UltraTabPageControl1.Controls.Add(Me.txtModelName)
        Me.UltraTabPageControl1.Controls.Add(Me.lblSrNo3)
        Me.UltraTabPageControl1.Controls.Add(Me.txtTonnage)
        Me.UltraTabPageControl1.Controls.Add(Me.lblSrNo2)
        Me.UltraTabPageControl1.Controls.Add(Me.txtSerialNo)
        Me.UltraTabPageControl1.Controls.Add(Me.txtFanMotorNo)
        Me.UltraTabPageControl1.Controls.Add(Me.lblSrNo1)
        Me.UltraTabPageControl1.Controls.Add(Me.txtCompressor)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(1, 20)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(801, 321)
        '
        'lblType
        '
        Me.lblType.AutoSize = True
        Me.lblType.BackColor = System.Drawing.Color.Transparent
        Me.lblType.Location = New System.Drawing.Point(9, 250)
        Me.lblType.Name = "lblType"
        Me.lblType.Size = New System.Drawing.Size(31, 13)
        Me.lblType.TabIndex = 307
        Me.lblType.Text = "Type"
        '
        'txtAddress
        '
        Me.txtAddress.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress.ForeColor = System.Drawing.Color.Black
        Me.txtAddress.Location = New System.Drawing.Point(105, 76)
        Me.txtAddress.MaxLength = 255
        Me.txtAddress.Multiline = True
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtAddress.Size = New System.Drawing.Size(228, 65)
        Me.txtAddress.TabIndex = 5
        Me.ttCardNo.SetToolTip(Me.txtAddress, "Address Details")
        '
        'lblAmcAmount
        '
        Me.lblAmcAmount.AutoSize = True
        Me.lblAmcAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblAmcAmount.Location = New System.Drawing.Point(9, 223)
        Me.lblAmcAmount.Name = "lblAmcAmount"
        Me.lblAmcAmount.Size = New System.Drawing.Size(69, 13)
        Me.lblAmcAmount.TabIndex = 306
        Me.lblAmcAmount.Text = "AMC Amount"
        '
        'txtCustomer
        '
        Me.txtCustomer.BackColor = System.Drawing.Color.White
        Me.txtCustomer.ForeColor = System.Drawing.Color.Black
        Me.txtCustomer.Location = New System.Drawing.Point(105, 22)
        Me.txtCustomer.MaxLength = 100
        Me.txtCustomer.Name = "txtCustomer"
        Me.txtCustomer.ReadOnly = True
        Me.txtCustomer.Size = New System.Drawing.Size(194, 21)
        Me.txtCustomer.TabIndex = 2
        Me.ttCardNo.SetToolTip(Me.txtCustomer, "Billing name")
        '
        'lblTelephone
        '
        Me.lblTelephone.AutoSize = True
        Me.lblTelephone.BackColor = System.Drawing.Color.Transparent
        Me.lblTelephone.Location = New System.Drawing.Point(9, 150)
        Me.lblTelephone.Name = "lblTelephone"
        Me.lblTelephone.Size = New System.Drawing.Size(77, 13)
        Me.lblTelephone.TabIndex = 305
        Me.lblTelephone.Text = "Telephone No."
        '
        'txtName
        '
        Me.txtName.BackColor = System.Drawing.Color.White
        Me.txtName.ForeColor = System.Drawing.Color.Black
        Me.txtName.Location = New System.Drawing.Point(105, 49)
        Me.txtName.MaxLength = 50
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(228, 21)
        Me.txtName.TabIndex = 4
        Me.ttCardNo.SetToolTip(Me.txtName, "Installation Name")
        '
        'lblAddress
        '
        Me.lblAddress.AutoSize = True
        Me.lblAddress.BackColor = System.Drawing.Color.Transparent
        Me.lblAddress.Location = New System.Drawing.Point(9, 79)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.Size = New System.Drawing.Size(46, 13)
        Me.lblAddress.TabIndex = 304
        Me.lblAddress.Text = "Address"
        '
        'txtPhone
        '
        Me.txtPhone.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPhone.ForeColor = System.Drawing.Color.Black
        Me.txtPhone.Location = New System.Drawing.Point(105, 147)
        Me.txtPhone.MaxLength = 50
        Me.txtPhone.Multiline = True
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtPhone.Size = New System.Drawing.Size(228, 40)
        Me.txtPhone.TabIndex = 6
        Me.ttCardNo.SetToolTip(Me.txtPhone, "Telephone No.")
        '
        'lblInstallationName
        '
        Me.lblInstallationName.AutoSize = True
        Me.lblInstallationName.BackColor = System.Drawing.Color.Transparent
        Me.lblInstallationName.Location = New System.Drawing.Point(9, 52)
        Me.lblInstallationName.Name = "lblInstallationName"
        Me.lblInstallationName.Size = New System.Drawing.Size(90, 13)
        Me.lblInstallationName.TabIndex = 303
        Me.lblInstallationName.Text = "Installation Name"
        '
        'cboRegion
        '
        Me.cboRegion.ForeColor = System.Drawing.Color.Black
        Me.cboRegion.FormattingEnabled = True
        Me.cboRegion.Location = New System.Drawing.Point(105, 193)
        Me.cboRegion.Name = "cboRegion"
        Me.cboRegion.Size = New System.Drawing.Size(171, 21)
        Me.cboRegion.TabIndex = 7
        Me.ttCardNo.SetToolTip(Me.cboRegion, "Region")
        '
        'lblBillingName
        '
        Me.lblBillingName.AutoSize = True
        Me.lblBillingName.BackColor = System.Drawing.Color.Transparent
        Me.lblBillingName.Location = New System.Drawing.Point(9, 25)
        Me.lblBillingName.Name = "lblBillingName"
        Me.lblBillingName.Size = New System.Drawing.Size(63, 13)
        Me.lblBillingName.TabIndex = 302
        Me.lblBillingName.Text = "Billing Name"
        '
        'btnAddRegion
        '
        Me.btnAddRegion.BackColor = System.Drawing.Color.Transparent
        Me.btnAddRegion.Location = New System.Drawing.Point(283, 191)
        Me.btnAddRegion.Name = "btnAddRegion"
        Me.btnAddRegion.Size = New System.Drawing.Size(22, 23)
        Me.btnAddRegion.TabIndex = 278
        Me.btnAddRegion.TabStop = False
        Me.btnAddRegion.Text = "+"
        Me.ttCardNo.SetToolTip(Me.btnAddRegion, "Go to Region Master")
        Me.btnAddRegion.UseVisualStyleBackColor = False
        '
        'btnChangeCustomer
        '
        Me.btnChangeCustomer.BackColor = System.Drawing.Color.Transparent
        Me.btnChangeCustomer.Location = New System.Drawing.Point(311, 20)
        Me.btnChangeCustomer.Name = "btnChangeCustomer"
        Me.btnChangeCustomer.Size = New System.Drawing.Size(22, 23)
        Me.btnChangeCustomer.TabIndex = 3
        Me.btnChangeCustomer.Text = "C"
        Me.ttCardNo.SetToolTip(Me.btnChangeCustomer, "Change Billing Name")
        Me.btnChangeCustomer.UseVisualStyleBackColor = False
        '
        'btnRefreshRegion
        '
        Me.btnRefreshRegion.BackColor = System.Drawing.Color.Transparent
        Me.btnRefreshRegion.Location = New System.Drawing.Point(311, 191)
        Me.btnRefreshRegion.Name = "btnRefreshRegion"
        Me.btnRefreshRegion.Size = New System.Drawing.Size(22, 23)
        Me.btnRefreshRegion.TabIndex = 279
        Me.btnRefreshRegion.TabStop = False
        Me.btnRefreshRegion.Text = "R"
        Me.ttCardNo.SetToolTip(Me.btnRefreshRegion, "Refresh Region List")
        Me.btnRefreshRegion.UseVisualStyleBackColor = False
        '
        'lblTonnage
        '
        Me.lblTonnage.AutoSize = True
        Me.lblTonnage.BackColor = System.Drawing.Color.Transparent
        Me.lblTonnage.Location = New System.Drawing.Point(438, 79)
        Me.lblTonnage.Name = "lblTonnage"
        Me.lblTonnage.Size = New System.Drawing.Size(49, 13)
        Me.lblTonnage.TabIndex = 300
        Me.lblTonnage.Text = "Capacity"
        '
        'lblRegion
        '
        Me.lblRegion.AutoSize = True
        Me.lblRegion.BackColor = System.Drawing.Color.Transparent
        Me.lblRegion.Location = New System.Drawing.Point(9, 196)
        Me.lblRegion.Name = "lblRegion"
        Me.lblRegion.Size = New System.Drawing.Size(40, 13)
        Me.lblRegion.TabIndex = 280
        Me.lblRegion.Text = "Region"
        '
        'lblModel
        '
        Me.lblModel.AutoSize = True
        Me.lblModel.BackColor = System.Drawing.Color.Transparent
        Me.lblModel.Location = New System.Drawing.Point(438, 52)
        Me.lblModel.Name = "lblModel"
        Me.lblModel.Size = New System.Drawing.Size(35, 13)
        Me.lblModel.TabIndex = 299
        Me.lblModel.Text = "Model"
        '
        'txtAMCAmount
        '
        Me.txtAMCAmount.ForeColor = System.Drawing.Color.Black
        Me.txtAMCAmount.Location = New System.Drawing.Point(105, 220)
        Me.txtAMCAmount.MaxLength = 6
        Me.txtAMCAmount.Name = "txtAMCAmount"
        Me.txtAMCAmount.Size = New System.Drawing.Size(228, 21)
        Me.txtAMCAmount.TabIndex = 8
        Me.ttCardNo.SetToolTip(Me.txtAMCAmount, "Amc Amount")
        '
        'lblBrand
        '
        Me.lblBrand.AutoSize = True
        Me.lblBrand.BackColor = System.Drawing.Color.Transparent
        Me.lblBrand.Location = New System.Drawing.Point(438, 25)
        Me.lblBrand.Name = "lblBrand"
        Me.lblBrand.Size = New System.Drawing.Size(65, 13)
        Me.lblBrand.TabIndex = 298
        Me.lblBrand.Text = "Brand Name"
        '
        'cboType
        '
        Me.cboType.ForeColor = System.Drawing.Color.Black
        Me.cboType.FormattingEnabled = True
        Me.cboType.Location = New System.Drawing.Point(105, 247)
        Me.cboType.Name = "cboType"
        Me.cboType.Size = New System.Drawing.Size(171, 21)
        Me.cboType.TabIndex = 9
        Me.ttCardNo.SetToolTip(Me.cboType, "Type")
        '
        'lblRemarks
        '
        Me.lblRemarks.AutoSize = True
        Me.lblRemarks.BackColor = System.Drawing.Color.Transparent
        Me.lblRemarks.Location = New System.Drawing.Point(438, 214)
        Me.lblRemarks.Name = "lblRemarks"
        Me.lblRemarks.Size = New System.Drawing.Size(48, 13)
        Me.lblRemarks.TabIndex = 297
        Me.lblRemarks.Text = "Remarks"
        '
        'btnAddWarrType
        '
        Me.btnAddWarrType.BackColor = System.Drawing.Color.Transparent
        Me.btnAddWarrType.Location = New System.Drawing.Point(283, 245)
        Me.btnAddWarrType.Name = "btnAddWarrType"
        Me.btnAddWarrType.Size = New System.Drawing.Size(22, 23)
        Me.btnAddWarrType.TabIndex = 283
        Me.btnAddWarrType.TabStop = False
        Me.btnAddWarrType.Text = "+"
        Me.ttCardNo.SetToolTip(Me.btnAddWarrType, "Go to Parameter Master")
        Me.btnAddWarrType.UseVisualStyleBackColor = False
        '
        'txtNote
        '
        Me.txtNote.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNote.ForeColor = System.Drawing.Color.Black
        Me.txtNote.Location = New System.Drawing.Point(528, 211)
        Me.txtNote.MaxLength = 255
        Me.txtNote.Multiline = True
        Me.txtNote.Name = "txtNote"
        Me.txtNote.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtNote.Size = New System.Drawing.Size(228, 83)
        Me.txtNote.TabIndex = 17
        Me.ttCardNo.SetToolTip(Me.txtNote, "Remark For Other details")
        '
        'btnRefreshWarrType
        '
        Me.btnRefreshWarrType.BackColor = System.Drawing.Color.Transparent
        Me.btnRefreshWarrType.Location = New System.Drawing.Point(311, 245)
        Me.btnRefreshWarrType.Name = "btnRefreshWarrType"
        Me.btnRefreshWarrType.Size = New System.Drawing.Size(22, 23)
        Me.btnRefreshWarrType.TabIndex = 284
        Me.btnRefreshWarrType.TabStop = False
        Me.btnRefreshWarrType.Text = "R"
        Me.ttCardNo.SetToolTip(Me.btnRefreshWarrType, "Refresh Type List")
        Me.btnRefreshWarrType.UseVisualStyleBackColor = False
        '
        'lblInstalledAt
        '
        Me.lblInstalledAt.AutoSize = True
        Me.lblInstalledAt.BackColor = System.Drawing.Color.Transparent
        Me.lblInstalledAt.Location = New System.Drawing.Point(438, 187)
        Me.lblInstalledAt.Name = "lblInstalledAt"
        Me.lblInstalledAt.Size = New System.Drawing.Size(62, 13)
        Me.lblInstalledAt.TabIndex = 295
        Me.lblInstalledAt.Text = "Installed At"
        '
        'txtBrandName
        '
        Me.txtBrandName.ForeColor = System.Drawing.Color.Black
        Me.txtBrandName.Location = New System.Drawing.Point(528, 22)
        Me.txtBrandName.MaxLength = 25
        Me.txtBrandName.Name = "txtBrandName"
        Me.txtBrandName.Size = New System.Drawing.Size(228, 21)
        Me.txtBrandName.TabIndex = 10
        Me.ttCardNo.SetToolTip(Me.txtBrandName, "Brand Name")
        '
        'txtInstalledAt
        '
        Me.txtInstalledAt.ForeColor = System.Drawing.Color.Black
        Me.txtInstalledAt.Location = New System.Drawing.Point(528, 184)
        Me.txtInstalledAt.MaxLength = 50
        Me.txtInstalledAt.Name = "txtInstalledAt"
        Me.txtInstalledAt.Size = New System.Drawing.Size(228, 21)
        Me.txtInstalledAt.TabIndex = 16
        Me.ttCardNo.SetToolTip(Me.txtInstalledAt, "Installed At")
        '
        'txtModelName
        '
        Me.txtModelName.ForeColor = System.Drawing.Color.Black
        Me.txtModelName.Location = New System.Drawing.Point(528, 49)
        Me.txtModelName.MaxLength = 50
        Me.txtModelName.Name = "txtModelName"
        Me.txtModelName.Size = New System.Drawing.Size(228, 21)
        Me.txtModelName.TabIndex = 11
        Me.ttCardNo.SetToolTip(Me.txtModelName, "Model Name")
        '
        'lblSrNo3
        '
        Me.lblSrNo3.AutoSize = True
        Me.lblSrNo3.BackColor = System.Drawing.Color.Transparent
        Me.lblSrNo3.ContextMenuStrip = Me.cmsChangeType3
        Me.lblSrNo3.Location = New System.Drawing.Point(438, 160)
        Me.lblSrNo3.Name = "lblSrNo3"
        Me.lblSrNo3.Size = New System.Drawing.Size(76, 13)
        Me.lblSrNo3.TabIndex = 293
        Me.lblSrNo3.Text = "Fan Motor No."
        '
        'cmsChangeType3
        '
        Me.cmsChangeType3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiCT3})
        Me.cmsChangeType3.Name = "cmsChangeType1"
        Me.cmsChangeType3.Size = New System.Drawing.Size(150, 26)
        '
        'tsmiCT3
        '
        Me.tsmiCT3.Name = "tsmiCT3"
        Me.tsmiCT3.Size = New System.Drawing.Size(149, 22)
        Me.tsmiCT3.Text = "Change Type"
        Me.tsmiCT3.Visible = False
        '
        'txtTonnage
        '
        Me.txtTonnage.ForeColor = System.Drawing.Color.Black
        Me.txtTonnage.Location = New System.Drawing.Point(528, 76)
        Me.txtTonnage.MaxLength = 25
        Me.txtTonnage.Name = "txtTonnage"
        Me.txtTonnage.Size = New System.Drawing.Size(228, 21)
        Me.txtTonnage.TabIndex = 12
        Me.ttCardNo.SetToolTip(Me.txtTonnage, "Model Capacity")
        '
        'lblSrNo2
        '
        Me.lblSrNo2.AutoSize = True
        Me.lblSrNo2.BackColor = System.Drawing.Color.Transparent
        Me.lblSrNo2.ContextMenuStrip = Me.cmsChangeType2
        Me.lblSrNo2.Location = New System.Drawing.Point(438, 133)
        Me.lblSrNo2.Name = "lblSrNo2"
        Me.lblSrNo2.Size = New System.Drawing.Size(84, 13)
        Me.lblSrNo2.TabIndex = 292
        Me.lblSrNo2.Text = "Compressor No."
        '
        'cmsChangeType2
        '
        Me.cmsChangeType2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiCT2})
        Me.cmsChangeType2.Name = "cmsChangeType1"
        Me.cmsChangeType2.Size = New System.Drawing.Size(150, 26)
        '
        'tsmiCT2
        '
        Me.tsmiCT2.Name = "tsmiCT2"
        Me.tsmiCT2.Size = New System.Drawing.Size(149, 22)
        Me.tsmiCT2.Text = "Change Type"
        Me.tsmiCT2.Visible = False
        '
        'txtSerialNo
        '
        Me.txtSerialNo.ForeColor = System.Drawing.Color.Black
        Me.txtSerialNo.Location = New System.Drawing.Point(528, 103)
        Me.txtSerialNo.MaxLength = 50
        Me.txtSerialNo.Name = "txtSerialNo"
        Me.txtSerialNo.Size = New System.Drawing.Size(228, 21)
        Me.txtSerialNo.TabIndex = 13
        Me.ttCardNo.SetToolTip(Me.txtSerialNo, "#Serial No")
        '
        'txtFanMotorNo
        '
        Me.txtFanMotorNo.ForeColor = System.Drawing.Color.Black
        Me.txtFanMotorNo.Location = New System.Drawing.Point(528, 157)
        Me.txtFanMotorNo.MaxLength = 50
        Me.txtFanMotorNo.Name = "txtFanMotorNo"
        Me.txtFanMotorNo.Size = New System.Drawing.Size(228, 21)
        Me.txtFanMotorNo.TabIndex = 15
        Me.ttCardNo.SetToolTip(Me.txtFanMotorNo, "Fan Motor No.")
        '
        'lblSrNo1
        '
        Me.lblSrNo1.AutoSize = True
        Me.lblSrNo1.BackColor = System.Drawing.Color.Transparent
        Me.lblSrNo1.ContextMenuStrip = Me.cmsChangeType1
        Me.lblSrNo1.Location = New System.Drawing.Point(438, 106)
        Me.lblSrNo1.Name = "lblSrNo1"
        Me.lblSrNo1.Size = New System.Drawing.Size(61, 13)
        Me.lblSrNo1.TabIndex = 289
        Me.lblSrNo1.Text = "#Serial No."
        '
        'cmsChangeType1
        '
        Me.cmsChangeType1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiCType1})
        Me.cmsChangeType1.Name = "cmsChangeType1"
        Me.cmsChangeType1.Size = New System.Drawing.Size(150, 26)
        '
        'tsmiCType1
        '
        Me.tsmiCType1.Name = "tsmiCType1"
        Me.tsmiCType1.Size = New System.Drawing.Size(149, 22)
        Me.tsmiCType1.Text = "Change Type"
        Me.tsmiCType1.Visible = False
        '
        'txtCompressor
        '
        Me.txtCompressor.ForeColor = System.Drawing.Color.Black
        Me.txtCompressor.Location = New System.Drawing.Point(528, 130)
        Me.txtCompressor.MaxLength = 50
        Me.txtCompressor.Name = "txtCompressor"
        Me.txtCompressor.Size = New System.Drawing.Size(228, 21)
        Me.txtCompressor.TabIndex = 14
        Me.ttCardNo.SetToolTip(Me.txtCompressor, "Compressor No.")
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.btnDelete)
        Me.UltraTabPageControl2.Controls.Add(Me.grdServicePending)
        Me.UltraTabPageControl2.Controls.Add(Me.btnEdit)
        Me.UltraTabPageControl2.Controls.Add(Me.lblLOfServicePending)
        Me.UltraTabPageControl2.Controls.Add(Me.btnAdd)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(801, 321)
        '
        'btnDelete
        '
        Me.btnDelete.BackColor = System.Drawing.Color.Transparent
        Me.btnDelete.Location = New System.Drawing.Point(612, 133)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(67, 22)
        Me.btnDelete.TabIndex = 15
        Me.btnDelete.Text = "Delete"
        Me.ttCardNo.SetToolTip(Me.btnDelete, "Delete Service")
        Me.btnDelete.UseVisualStyleBackColor = False
        '
        'grdServicePending
        '
        Me.grdServicePending.AllowUserToAddRows = False
        Me.grdServicePending.AllowUserToDeleteRows = False
        Me.grdServicePending.AllowUserToOrderColumns = True
        Me.grdServicePending.AllowUserToResizeRows = False
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.grdServicePending.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdServicePending.BackgroundColor = System.Drawing.Color.White
        Me.grdServicePending.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdServicePending.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdServicePending.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdServicePending.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grdServicePending.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdServicePending.EnableHeadersVisualStyles = False
        Me.grdServicePending.GridColor = System.Drawing.Color.Gray
        Me.grdServicePending.Location = New System.Drawing.Point(19, 26)
        Me.grdServicePending.MultiSelect = False
        Me.grdServicePending.Name = "grdServicePending"
        Me.grdServicePending.ReadOnly = True
        Me.grdServicePending.RowHeadersVisible = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        Me.grdServicePending.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.grdServicePending.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdServicePending.Size = New System.Drawing.Size(587, 220)
        Me.grdServicePending.TabIndex = 11
        Me.grdServicePending.TabStop = False
        '
        'btnEdit
        '
        Me.btnEdit.BackColor = System.Drawing.Color.Transparent
        Me.btnEdit.Location = New System.Drawing.Point(612, 105)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(67, 22)
        Me.btnEdit.TabIndex = 14
        Me.btnEdit.Text = "Edit"
        Me.ttCardNo.SetToolTip(Me.btnEdit, "Edit Service Detail")
        Me.btnEdit.UseVisualStyleBackColor = False
        '
        'lblLOfServicePending
        '
        Me.lblLOfServicePending.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLOfServicePending.Location = New System.Drawing.Point(19, 5)
        Me.lblLOfServicePending.Name = "lblLOfServicePending"
        Me.lblLOfServicePending.Size = New System.Drawing.Size(437, 18)
        Me.lblLOfServicePending.TabIndex = 12
        Me.lblLOfServicePending.Text = "List of Services Pending"
        '
        'btnAdd
        '
        Me.btnAdd.BackColor = System.Drawing.Color.Transparent
        Me.btnAdd.Location = New System.Drawing.Point(612, 77)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(67, 22)
        Me.btnAdd.TabIndex = 13
        Me.btnAdd.Text = "Add"
        Me.ttCardNo.SetToolTip(Me.btnAdd, "Add  Service")
        Me.btnAdd.UseVisualStyleBackColor = False
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.btnChangeDetails)
        Me.UltraTabPageControl3.Controls.Add(Me.grdServiceDone)
        Me.UltraTabPageControl3.Controls.Add(Me.lblServiceDone)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(801, 321)
        '
        'btnChangeDetails
        '
        Me.btnChangeDetails.BackColor = System.Drawing.Color.Transparent
        Me.btnChangeDetails.Location = New System.Drawing.Point(612, 55)
        Me.btnChangeDetails.Name = "btnChangeDetails"
        Me.btnChangeDetails.Size = New System.Drawing.Size(95, 22)
        Me.btnChangeDetails.TabIndex = 15
        Me.btnChangeDetails.Text = "Change Details"
        Me.ttCardNo.SetToolTip(Me.btnChangeDetails, "Change Service Detail")
        Me.btnChangeDetails.UseVisualStyleBackColor = False
        '
        'grdServiceDone
        '
        Me.grdServiceDone.AllowUserToAddRows = False
        Me.grdServiceDone.AllowUserToDeleteRows = False
        Me.grdServiceDone.AllowUserToOrderColumns = True
        Me.grdServiceDone.AllowUserToResizeRows = False
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        Me.grdServiceDone.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.grdServiceDone.BackgroundColor = System.Drawing.Color.White
        Me.grdServiceDone.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdServiceDone.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdServiceDone.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdServiceDone.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.grdServiceDone.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdServiceDone.EnableHeadersVisualStyles = False
        Me.grdServiceDone.GridColor = System.Drawing.Color.Gray
        Me.grdServiceDone.Location = New System.Drawing.Point(19, 26)
        Me.grdServiceDone.MultiSelect = False
        Me.grdServiceDone.Name = "grdServiceDone"
        Me.grdServiceDone.ReadOnly = True
        Me.grdServiceDone.RowHeadersVisible = False
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.Black
        Me.grdServiceDone.RowsDefaultCellStyle = DataGridViewCellStyle6
        Me.grdServiceDone.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdServiceDone.Size = New System.Drawing.Size(587, 228)
        Me.grdServiceDone.TabIndex = 13
        Me.grdServiceDone.TabStop = False
        '
        'lblServiceDone
        '
        Me.lblServiceDone.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblServiceDone.Location = New System.Drawing.Point(19, 5)
        Me.lblServiceDone.Name = "lblServiceDone"
        Me.lblServiceDone.Size = New System.Drawing.Size(437, 18)
        Me.lblServiceDone.TabIndex = 14
        Me.lblServiceDone.Text = "List of Service Done"
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Controls.Add(Me.dtpInvoiceDate)
        Me.UltraTabPageControl4.Controls.Add(Me.lblBillType)
        Me.UltraTabPageControl4.Controls.Add(Me.txtDCNo)
        Me.UltraTabPageControl4.Controls.Add(Me.lblBillNo)
        Me.UltraTabPageControl4.Controls.Add(Me.lblParentCompany)
        Me.UltraTabPageControl4.Controls.Add(Me.txtDCDate)
        Me.UltraTabPageControl4.Controls.Add(Me.txtInvoice)
        Me.UltraTabPageControl4.Controls.Add(Me.lblInvoice)
        Me.UltraTabPageControl4.Controls.Add(Me.txtBillDate)
        Me.UltraTabPageControl4.Controls.Add(Me.txtBillNo)
        Me.UltraTabPageControl4.Controls.Add(Me.lblDCNo)
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(801, 321)
        '
        'dtpInvoiceDate
        '
        Me.dtpInvoiceDate.CustomFormat = ""
        Me.dtpInvoiceDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpInvoiceDate.Location = New System.Drawing.Point(175, 168)
        Me.dtpInvoiceDate.Name = "dtpInvoiceDate"
        Me.dtpInvoiceDate.Size = New System.Drawing.Size(100, 21)
        Me.dtpInvoiceDate.TabIndex = 318
        '
        'lblBillType
        '
        Me.lblBillType.BackColor = System.Drawing.Color.Transparent
        Me.lblBillType.Font = New System.Drawing.Font("Tahoma", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBillType.Location = New System.Drawing.Point(48, 20)
        Me.lblBillType.Name = "lblBillType"
        Me.lblBillType.Size = New System.Drawing.Size(121, 21)
        Me.lblBillType.TabIndex = 15
        Me.lblBillType.Text = "Local Billing"
        '
        'txtDCNo
        '
        Me.txtDCNo.BackColor = System.Drawing.Color.Gainsboro
        Me.txtDCNo.Location = New System.Drawing.Point(69, 69)
        Me.txtDCNo.MaxLength = 100
        Me.txtDCNo.Name = "txtDCNo"
        Me.txtDCNo.ReadOnly = True
        Me.txtDCNo.Size = New System.Drawing.Size(100, 21)
        Me.txtDCNo.TabIndex = 310
        Me.ttCardNo.SetToolTip(Me.txtDCNo, "DC No")
        '
        'lblBillNo
        '
        Me.lblBillNo.AutoSize = True
        Me.lblBillNo.BackColor = System.Drawing.Color.Transparent
        Me.lblBillNo.Location = New System.Drawing.Point(22, 98)
        Me.lblBillNo.Name = "lblBillNo"
        Me.lblBillNo.Size = New System.Drawing.Size(39, 13)
        Me.lblBillNo.TabIndex = 309
        Me.lblBillNo.Text = "Bill No."
        '
        'lblParentCompany
        '
        Me.lblParentCompany.BackColor = System.Drawing.Color.Transparent
        Me.lblParentCompany.Font = New System.Drawing.Font("Tahoma", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblParentCompany.Location = New System.Drawing.Point(48, 141)
        Me.lblParentCompany.Name = "lblParentCompany"
        Me.lblParentCompany.Size = New System.Drawing.Size(156, 24)
        Me.lblParentCompany.TabIndex = 314
        Me.lblParentCompany.Text = "Parent Company"
        '
        'txtDCDate
        '
        Me.txtDCDate.BackColor = System.Drawing.Color.Gainsboro
        Me.txtDCDate.Location = New System.Drawing.Point(175, 69)
        Me.txtDCDate.MaxLength = 100
        Me.txtDCDate.Name = "txtDCDate"
        Me.txtDCDate.ReadOnly = True
        Me.txtDCDate.Size = New System.Drawing.Size(100, 21)
        Me.txtDCDate.TabIndex = 312
        Me.ttCardNo.SetToolTip(Me.txtDCDate, "DC Date")
        '
        'txtInvoice
        '
        Me.txtInvoice.BackColor = System.Drawing.Color.White
        Me.txtInvoice.Location = New System.Drawing.Point(69, 168)
        Me.txtInvoice.MaxLength = 50
        Me.txtInvoice.Name = "txtInvoice"
        Me.txtInvoice.Size = New System.Drawing.Size(100, 21)
        Me.txtInvoice.TabIndex = 315
        Me.ttCardNo.SetToolTip(Me.txtInvoice, "Invoice No")
        '
        'lblInvoice
        '
        Me.lblInvoice.AutoSize = True
        Me.lblInvoice.BackColor = System.Drawing.Color.Transparent
        Me.lblInvoice.Location = New System.Drawing.Point(22, 176)
        Me.lblInvoice.Name = "lblInvoice"
        Me.lblInvoice.Size = New System.Drawing.Size(42, 13)
        Me.lblInvoice.TabIndex = 317
        Me.lblInvoice.Text = "Invoice"
        '
        'txtBillDate
        '
        Me.txtBillDate.BackColor = System.Drawing.Color.Gainsboro
        Me.txtBillDate.Location = New System.Drawing.Point(175, 95)
        Me.txtBillDate.MaxLength = 100
        Me.txtBillDate.Name = "txtBillDate"
        Me.txtBillDate.ReadOnly = True
        Me.txtBillDate.Size = New System.Drawing.Size(100, 21)
        Me.txtBillDate.TabIndex = 313
        Me.ttCardNo.SetToolTip(Me.txtBillDate, "Bill Date")
        '
        'txtBillNo
        '
        Me.txtBillNo.BackColor = System.Drawing.Color.Gainsboro
        Me.txtBillNo.Location = New System.Drawing.Point(69, 95)
        Me.txtBillNo.MaxLength = 100
        Me.txtBillNo.Name = "txtBillNo"
        Me.txtBillNo.ReadOnly = True
        Me.txtBillNo.Size = New System.Drawing.Size(100, 21)
        Me.txtBillNo.TabIndex = 311
        Me.ttCardNo.SetToolTip(Me.txtBillNo, "Bill No")
        '
        'lblDCNo
        '
        Me.lblDCNo.AutoSize = True
        Me.lblDCNo.BackColor = System.Drawing.Color.Transparent
        Me.lblDCNo.Location = New System.Drawing.Point(22, 72)
        Me.lblDCNo.Name = "lblDCNo"
        Me.lblDCNo.Size = New System.Drawing.Size(41, 13)
        Me.lblDCNo.TabIndex = 308
        Me.lblDCNo.Text = "DC No."
        '
        'grdCardNo
        '
        Me.grdCardNo.AllowUserToAddRows = False
        Me.grdCardNo.AllowUserToDeleteRows = False
        Me.grdCardNo.AllowUserToOrderColumns = True
        Me.grdCardNo.AllowUserToResizeRows = False
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.Black
        Me.grdCardNo.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle7
        Me.grdCardNo.BackgroundColor = System.Drawing.Color.White
        Me.grdCardNo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdCardNo.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdCardNo.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdCardNo.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.grdCardNo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdCardNo.EnableHeadersVisualStyles = False
        Me.grdCardNo.GridColor = System.Drawing.Color.Gray
        Me.grdCardNo.Location = New System.Drawing.Point(12, 120)
        Me.grdCardNo.MultiSelect = False
        Me.grdCardNo.Name = "grdCardNo"
        Me.grdCardNo.ReadOnly = True
        Me.grdCardNo.RowHeadersVisible = False
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.Black
        Me.grdCardNo.RowsDefaultCellStyle = DataGridViewCellStyle9
        Me.grdCardNo.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdCardNo.Size = New System.Drawing.Size(469, 146)
        Me.grdCardNo.StandardTab = True
        Me.grdCardNo.TabIndex = 0
        Me.grdCardNo.TabStop = False
        '
        'tsCardNo
        '
        Me.tsCardNo.BackColor = System.Drawing.Color.White
        Me.tsCardNo.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsCardNo.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbNew, Me.tssNew, Me.tsbSave, Me.tssSave, Me.tsbDelete, Me.tssDelete, Me.tsbClose, Me.tsbnewcard, Me.ToolStripSeparator1, Me.tsbcancelcard, Me.ToolStripSeparator2, Me.tsbgenratecardno})
        Me.tsCardNo.Location = New System.Drawing.Point(0, 0)
        Me.tsCardNo.Name = "tsCardNo"
        Me.tsCardNo.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.tsCardNo.Size = New System.Drawing.Size(1028, 36)
        Me.tsCardNo.TabIndex = 11
        Me.tsCardNo.Text = "Parameter"
        '
        'tsbNew
        '
        Me.tsbNew.Image = My.Resources.Resources._New
        Me.tsbNew.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNew.Name = "tsbNew"
        Me.tsbNew.Size = New System.Drawing.Size(36, 33)
        Me.tsbNew.Text = "Clear"
        Me.tsbNew.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsbNew.Visible = False
        '
        'tssNew
        '
        Me.tssNew.Name = "tssNew"
        Me.tssNew.Size = New System.Drawing.Size(6, 36)
        Me.tssNew.Visible = False
        '
        'tsbSave
        '
        Me.tsbSave.Enabled = False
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
        'tsbDelete
        '
        Me.tsbDelete.Image = My.Resources.Resources.Delete
        Me.tsbDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDelete.Name = "tsbDelete"
        Me.tsbDelete.Size = New System.Drawing.Size(42, 33)
        Me.tsbDelete.Text = "Delete"
        Me.tsbDelete.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tssDelete
        '
        Me.tssDelete.Name = "tssDelete"
        Me.tssDelete.Size = New System.Drawing.Size(6, 36)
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
        'tsbnewcard
        '
        Me.tsbnewcard.Image = My.Resources.Resources._New
        Me.tsbnewcard.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbnewcard.Name = "tsbnewcard"
        Me.tsbnewcard.Size = New System.Drawing.Size(58, 33)
        Me.tsbnewcard.Text = "New Card"
        Me.tsbnewcard.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 36)
        '
        'tsbcancelcard
        '
        Me.tsbcancelcard.Image = My.Resources.Resources.cancel
        Me.tsbcancelcard.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbcancelcard.Name = "tsbcancelcard"
        Me.tsbcancelcard.Size = New System.Drawing.Size(69, 33)
        Me.tsbcancelcard.Text = "Cancel Card"
        Me.tsbcancelcard.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 36)
        Me.ToolStripSeparator2.Visible = False
        '
        'tsbgenratecardno
        '
        Me.tsbgenratecardno.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsbgenratecardno.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbgenratecardno.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GenrateNewCardNoToolStripMenuItem})
        Me.tsbgenratecardno.Image = CType(resources.GetObject("tsbgenratecardno.Image"), System.Drawing.Image)
        Me.tsbgenratecardno.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbgenratecardno.Name = "tsbgenratecardno"
        Me.tsbgenratecardno.Size = New System.Drawing.Size(65, 33)
        Me.tsbgenratecardno.Text = "Sysadmin"
        Me.tsbgenratecardno.Visible = False
        '
        'GenrateNewCardNoToolStripMenuItem
        '
        Me.GenrateNewCardNoToolStripMenuItem.Name = "GenrateNewCardNoToolStripMenuItem"
        Me.GenrateNewCardNoToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.GenrateNewCardNoToolStripMenuItem.Text = "Genrate new card no"
        '
        'epCardNo
        '
        Me.epCardNo.ContainerControl = Me
        '
        'txtCardNo
        '
        Me.txtCardNo.BackColor = System.Drawing.Color.White
        Me.txtCardNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCardNo.Location = New System.Drawing.Point(69, 272)
        Me.txtCardNo.MaxLength = 19
        Me.txtCardNo.Name = "txtCardNo"
        Me.txtCardNo.Size = New System.Drawing.Size(81, 21)
        Me.txtCardNo.TabIndex = 1
        Me.ttCardNo.SetToolTip(Me.txtCardNo, "Card No")
        '
        'txtAMCDate
        '
        Me.txtAMCDate.BackColor = System.Drawing.Color.Gainsboro
        Me.txtAMCDate.Location = New System.Drawing.Point(212, 272)
        Me.txtAMCDate.MaxLength = 100
        Me.txtAMCDate.Name = "txtAMCDate"
        Me.txtAMCDate.ReadOnly = True
        Me.txtAMCDate.Size = New System.Drawing.Size(100, 21)
        Me.txtAMCDate.TabIndex = 312
        Me.txtAMCDate.TabStop = False
        Me.ttCardNo.SetToolTip(Me.txtAMCDate, "Start Date")
        '
        'txtAMCExpiryDate
        '
        Me.txtAMCExpiryDate.BackColor = System.Drawing.Color.Gainsboro
        Me.txtAMCExpiryDate.Location = New System.Drawing.Point(341, 272)
        Me.txtAMCExpiryDate.MaxLength = 100
        Me.txtAMCExpiryDate.Name = "txtAMCExpiryDate"
        Me.txtAMCExpiryDate.ReadOnly = True
        Me.txtAMCExpiryDate.Size = New System.Drawing.Size(100, 21)
        Me.txtAMCExpiryDate.TabIndex = 313
        Me.txtAMCExpiryDate.TabStop = False
        Me.ttCardNo.SetToolTip(Me.txtAMCExpiryDate, "End Date")
        '
        'btnDate
        '
        Me.btnDate.BackColor = System.Drawing.Color.Transparent
        Me.btnDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDate.Location = New System.Drawing.Point(447, 270)
        Me.btnDate.Name = "btnDate"
        Me.btnDate.Size = New System.Drawing.Size(34, 23)
        Me.btnDate.TabIndex = 2
        Me.btnDate.Text = ". . ."
        Me.ttCardNo.SetToolTip(Me.btnDate, "Change Amc Period")
        Me.btnDate.UseVisualStyleBackColor = False
        '
        'btnCardForward
        '
        Me.btnCardForward.BackColor = System.Drawing.Color.Transparent
        Me.btnCardForward.BackgroundImage = My.Resources.Resources.right_arrow
        Me.btnCardForward.FlatAppearance.BorderSize = 0
        Me.btnCardForward.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnCardForward.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnCardForward.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCardForward.Location = New System.Drawing.Point(186, 270)
        Me.btnCardForward.Name = "btnCardForward"
        Me.btnCardForward.Size = New System.Drawing.Size(15, 23)
        Me.btnCardForward.TabIndex = 317
        Me.btnCardForward.TabStop = False
        Me.ttCardNo.SetToolTip(Me.btnCardForward, "New Card Details")
        Me.btnCardForward.UseVisualStyleBackColor = False
        '
        'btnCardBcward
        '
        Me.btnCardBcward.BackColor = System.Drawing.Color.Transparent
        Me.btnCardBcward.BackgroundImage = My.Resources.Resources.left_arrow
        Me.btnCardBcward.FlatAppearance.BorderSize = 0
        Me.btnCardBcward.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnCardBcward.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnCardBcward.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCardBcward.Location = New System.Drawing.Point(162, 270)
        Me.btnCardBcward.Name = "btnCardBcward"
        Me.btnCardBcward.Size = New System.Drawing.Size(15, 23)
        Me.btnCardBcward.TabIndex = 316
        Me.btnCardBcward.TabStop = False
        Me.ttCardNo.SetToolTip(Me.btnCardBcward, "Old Card Details")
        Me.btnCardBcward.UseVisualStyleBackColor = False
        '
        'lblCardNo
        '
        Me.lblCardNo.AutoSize = True
        Me.lblCardNo.BackColor = System.Drawing.Color.Transparent
        Me.lblCardNo.Location = New System.Drawing.Point(12, 275)
        Me.lblCardNo.Name = "lblCardNo"
        Me.lblCardNo.Size = New System.Drawing.Size(50, 13)
        Me.lblCardNo.TabIndex = 314
        Me.lblCardNo.Text = "Card No."
        '
        'lblTo
        '
        Me.lblTo.AutoSize = True
        Me.lblTo.BackColor = System.Drawing.Color.Transparent
        Me.lblTo.Location = New System.Drawing.Point(318, 275)
        Me.lblTo.Name = "lblTo"
        Me.lblTo.Size = New System.Drawing.Size(17, 13)
        Me.lblTo.TabIndex = 315
        Me.lblTo.Text = "to"
        '
        'lblCancelRemarks
        '
        Me.lblCancelRemarks.BackColor = System.Drawing.Color.Transparent
        Me.lblCancelRemarks.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCancelRemarks.ForeColor = System.Drawing.Color.Maroon
        Me.lblCancelRemarks.Location = New System.Drawing.Point(487, 142)
        Me.lblCancelRemarks.Name = "lblCancelRemarks"
        Me.lblCancelRemarks.Size = New System.Drawing.Size(220, 71)
        Me.lblCancelRemarks.TabIndex = 320
        Me.lblCancelRemarks.Text = "Cancel Remarks"
        Me.lblCancelRemarks.Visible = False
        '
        'lblCancelTitle
        '
        Me.lblCancelTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblCancelTitle.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCancelTitle.ForeColor = System.Drawing.Color.Maroon
        Me.lblCancelTitle.Location = New System.Drawing.Point(487, 120)
        Me.lblCancelTitle.Name = "lblCancelTitle"
        Me.lblCancelTitle.Size = New System.Drawing.Size(210, 19)
        Me.lblCancelTitle.TabIndex = 319
        Me.lblCancelTitle.Text = "Card is Cancelled"
        Me.lblCancelTitle.Visible = False
        '
        'btnCancelCard
        '
        Me.btnCancelCard.BackColor = System.Drawing.Color.Transparent
        Me.btnCancelCard.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancelCard.Location = New System.Drawing.Point(496, 7)
        Me.btnCancelCard.Name = "btnCancelCard"
        Me.btnCancelCard.Size = New System.Drawing.Size(91, 23)
        Me.btnCancelCard.TabIndex = 18
        Me.btnCancelCard.Text = "Cancel Card"
        Me.btnCancelCard.UseVisualStyleBackColor = False
        Me.btnCancelCard.Visible = False
        '
        'lblCardNtInstalled
        '
        Me.lblCardNtInstalled.BackColor = System.Drawing.Color.Transparent
        Me.lblCardNtInstalled.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCardNtInstalled.ForeColor = System.Drawing.Color.DimGray
        Me.lblCardNtInstalled.Location = New System.Drawing.Point(519, 270)
        Me.lblCardNtInstalled.Name = "lblCardNtInstalled"
        Me.lblCardNtInstalled.Size = New System.Drawing.Size(197, 21)
        Me.lblCardNtInstalled.TabIndex = 322
        Me.lblCardNtInstalled.Text = "Card is not Installed !"
        Me.lblCardNtInstalled.Visible = False
        '
        'btnCreateNewCard
        '
        Me.btnCreateNewCard.BackColor = System.Drawing.Color.Transparent
        Me.btnCreateNewCard.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCreateNewCard.Location = New System.Drawing.Point(357, 96)
        Me.btnCreateNewCard.Name = "btnCreateNewCard"
        Me.btnCreateNewCard.Size = New System.Drawing.Size(115, 23)
        Me.btnCreateNewCard.TabIndex = 323
        Me.btnCreateNewCard.Text = "Create New Card"
        Me.btnCreateNewCard.UseVisualStyleBackColor = False
        Me.btnCreateNewCard.Visible = False
        '
        'utccardno
        '
        Appearance1.BackColor = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(117, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance1.BackGradientStyle = CType(13, Infragistics.Win.GradientStyle)
        Appearance1.BorderColor = System.Drawing.Color.White
        Appearance1.FontData.BoldAsString = "False"
        Appearance1.ForeColor = System.Drawing.Color.White
        Me.utccardno.ActiveTabAppearance = Appearance1
        Appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(113, Byte), Integer), CType(CType(113, Byte), Integer))
        Appearance2.FontData.BoldAsString = "False"
        Appearance2.FontData.SizeInPoints = 8.0!
        Appearance2.ForeColor = System.Drawing.Color.White
        Me.utccardno.Appearance = Appearance2
        Appearance3.BackColor = System.Drawing.Color.White
        Me.utccardno.ClientAreaAppearance = Appearance3
        Me.utccardno.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.utccardno.Controls.Add(Me.UltraTabPageControl1)
        Me.utccardno.Controls.Add(Me.UltraTabPageControl2)
        Me.utccardno.Controls.Add(Me.UltraTabPageControl3)
        Me.utccardno.Controls.Add(Me.UltraTabPageControl4)
        Appearance4.ForeColor = System.Drawing.Color.Gainsboro
        Me.utccardno.HotTrackAppearance = Appearance4
        Me.utccardno.Location = New System.Drawing.Point(12, 306)
        Me.utccardno.Name = "utccardno"
        Appearance5.FontData.BoldAsString = "False"
        Appearance5.ForeColor = System.Drawing.Color.Black
        Me.utccardno.SelectedTabAppearance = Appearance5
        Me.utccardno.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.utccardno.Size = New System.Drawing.Size(803, 342)
        Me.utccardno.Style = CType(12, Infragistics.Win.UltraWinTabControl.UltraTabControlStyle)
        Appearance6.BackColor = System.Drawing.Color.White
        Me.utccardno.TabHeaderAreaAppearance = Appearance6
        Me.utccardno.TabIndex = 324
        UltraTab1.Key = "General"
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "General"
        UltraTab2.Key = "Service Pending"
        UltraTab2.TabPage = Me.UltraTabPageControl2
        UltraTab2.Text = "Service / Complaint Pending"
        UltraTab3.Key = "Service Done"
        UltraTab3.TabPage = Me.UltraTabPageControl3
        UltraTab3.Text = "Service / Complaint Done"
        UltraTab4.Key = "Others"
        UltraTab4.TabPage = Me.UltraTabPageControl4
        UltraTab4.Text = "Bill / Others Details"
        Me.utccardno.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2, UltraTab3, UltraTab4})
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(801, 321)
        '
        'ugbDetails
        '
        Appearance7.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(177, Byte), Integer))
        Appearance7.BackColor2 = System.Drawing.Color.White
        Appearance7.BackGradientStyle = CType(14, Infragistics.Win.GradientStyle)
        Me.ugbDetails.Appearance = Appearance7
        Me.ugbDetails.BorderStyle = CType(4, Infragistics.Win.Misc.GroupBoxBorderStyle)
        Me.ugbDetails.Controls.Add(Me.lblDisplay)
        Me.ugbDetails.Controls.Add(Me.lblProDet)
        Me.ugbDetails.Controls.Add(Me.lblEmo)
        Me.ugbDetails.Dock = System.Windows.Forms.DockStyle.Top
        Appearance8.BackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ugbDetails.HeaderAppearance = Appearance8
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
        Me.lblProDet.Location = New System.Drawing.Point(80, 11)
        Me.lblProDet.Name = "lblProDet"
        Me.lblProDet.Size = New System.Drawing.Size(51, 32)
        Me.lblProDet.TabIndex = 670
        Me.lblProDet.Text = "No"
        '
        'lblEmo
        '
        Me.lblEmo.AutoSize = True
        Me.lblEmo.BackColor = System.Drawing.Color.Transparent
        Me.lblEmo.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmo.ForeColor = System.Drawing.Color.Black
        Me.lblEmo.Location = New System.Drawing.Point(9, 11)
        Me.lblEmo.Name = "lblEmo"
        Me.lblEmo.Size = New System.Drawing.Size(79, 32)
        Me.lblEmo.TabIndex = 664
        Me.lblEmo.Text = "Card"
        '
        'uegbCardSearch
        '
        Appearance9.BackColor = System.Drawing.Color.White
        Appearance9.BackColor2 = System.Drawing.Color.White
        Appearance9.BackGradientStyle = CType(2, Infragistics.Win.GradientStyle)
        Appearance9.BorderColor = System.Drawing.Color.Silver
        Me.uegbCardSearch.Appearance = Appearance9
        Appearance10.BackColor = System.Drawing.Color.White
        Appearance10.BackColor2 = System.Drawing.Color.White
        Appearance10.BorderColor = System.Drawing.Color.Silver
        Me.uegbCardSearch.ContentAreaAppearance = Appearance10
        Me.uegbCardSearch.Controls.Add(Me.uegbpCardNo)
        Me.uegbCardSearch.Expanded = False
        Me.uegbCardSearch.ExpandedSize = New System.Drawing.Size(307, 482)
        Me.uegbCardSearch.ExpansionIndicatorCollapsed = My.Resources.Resources.search
        Me.uegbCardSearch.ExpansionIndicatorExpanded = My.Resources.Resources.search
        Appearance11.BackGradientStyle = CType(8, Infragistics.Win.GradientStyle)
        Appearance11.BorderColor = System.Drawing.Color.DarkGray
        Appearance11.ForeColor = System.Drawing.Color.Black
        Me.uegbCardSearch.HeaderAppearance = Appearance11
        Me.uegbCardSearch.HeaderBorderStyle = CType(15, Infragistics.Win.UIElementBorderStyle)
        Me.uegbCardSearch.HeaderClickAction = CType(2, Infragistics.Win.Misc.GroupBoxHeaderClickAction)
        Appearance12.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        Appearance12.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        Appearance12.BackGradientStyle = CType(2, Infragistics.Win.GradientStyle)
        Appearance12.BorderColor = System.Drawing.Color.DarkGray
        Appearance12.FontData.BoldAsString = "False"
        Appearance12.ForeColor = System.Drawing.Color.White
        Me.uegbCardSearch.HeaderCollapsedAppearance = Appearance12
        Appearance13.BackColor = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance13.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(117, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance13.BackGradientStyle = CType(13, Infragistics.Win.GradientStyle)
        Appearance13.BorderColor = System.Drawing.Color.DarkGray
        Appearance13.FontData.BoldAsString = "False"
        Appearance13.ForeColor = System.Drawing.Color.White
        Me.uegbCardSearch.HeaderExpandedAppearance = Appearance13
        Appearance14.ForeColor = System.Drawing.Color.Gainsboro
        Me.uegbCardSearch.HeaderHotTrackingAppearance = Appearance14
        Me.uegbCardSearch.Location = New System.Drawing.Point(709, 122)
        Me.uegbCardSearch.Name = "uegbCardSearch"
        Me.uegbCardSearch.Size = New System.Drawing.Size(307, 28)
        Me.uegbCardSearch.TabIndex = 19
        Me.uegbCardSearch.Text = "Search"
        Me.uegbCardSearch.ViewStyle = CType(3, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'uegbpCardNo
        '
        Me.uegbpCardNo.Controls.Add(Me.chkbxCancelCard_Search)
        Me.uegbpCardNo.Controls.Add(Me.txtRemarks_Search)
        Me.uegbpCardNo.Controls.Add(Me.lblRemarks_Search)
        Me.uegbpCardNo.Controls.Add(Me.txtInstalledAt_Search)
        Me.uegbpCardNo.Controls.Add(Me.lblInstalledAt_Search)
        Me.uegbpCardNo.Controls.Add(Me.lblSerialNo_Search)
        Me.uegbpCardNo.Controls.Add(Me.txtSerialNo_Search)
        Me.uegbpCardNo.Controls.Add(Me.txtTon_Search)
        Me.uegbpCardNo.Controls.Add(Me.lblTon_Search)
        Me.uegbpCardNo.Controls.Add(Me.lblSBillingName)
        Me.uegbpCardNo.Controls.Add(Me.lblBrand_Search)
        Me.uegbpCardNo.Controls.Add(Me.cboBillingName_Search)
        Me.uegbpCardNo.Controls.Add(Me.txtBrand_Search)
        Me.uegbpCardNo.Controls.Add(Me.txtModel_Search)
        Me.uegbpCardNo.Controls.Add(Me.txtTelephone_Search)
        Me.uegbpCardNo.Controls.Add(Me.txtAdd_Search)
        Me.uegbpCardNo.Controls.Add(Me.lblModel_Search)
        Me.uegbpCardNo.Controls.Add(Me.lblTele_Search)
        Me.uegbpCardNo.Controls.Add(Me.lblSAddress)
        Me.uegbpCardNo.Controls.Add(Me.btnExit)
        Me.uegbpCardNo.Controls.Add(Me.btnSearch)
        Me.uegbpCardNo.Controls.Add(Me.lblSInstallationName)
        Me.uegbpCardNo.Controls.Add(Me.txtInstallationName_Search)
        Me.uegbpCardNo.Location = New System.Drawing.Point(-10000, -10000)
        Me.uegbpCardNo.Name = "uegbpCardNo"
        Me.uegbpCardNo.Size = New System.Drawing.Size(301, 457)
        Me.uegbpCardNo.TabIndex = 0
        Me.uegbpCardNo.Visible = False
        '
        'chkbxCancelCard_Search
        '
        Me.chkbxCancelCard_Search.AutoSize = True
        Me.chkbxCancelCard_Search.BackColor = System.Drawing.Color.Transparent
        Me.chkbxCancelCard_Search.Location = New System.Drawing.Point(100, 370)
        Me.chkbxCancelCard_Search.Name = "chkbxCancelCard_Search"
        Me.chkbxCancelCard_Search.Size = New System.Drawing.Size(136, 17)
        Me.chkbxCancelCard_Search.TabIndex = 30
        Me.chkbxCancelCard_Search.Text = "Include Cancelled Card"
        Me.chkbxCancelCard_Search.UseVisualStyleBackColor = False
        '
        'txtRemarks_Search
        '
        Me.txtRemarks_Search.ForeColor = System.Drawing.Color.Black
        Me.txtRemarks_Search.Location = New System.Drawing.Point(100, 330)
        Me.txtRemarks_Search.MaxLength = 255
        Me.txtRemarks_Search.Name = "txtRemarks_Search"
        Me.txtRemarks_Search.Size = New System.Drawing.Size(175, 21)
        Me.txtRemarks_Search.TabIndex = 29
        '
        'lblRemarks_Search
        '
        Me.lblRemarks_Search.AutoSize = True
        Me.lblRemarks_Search.BackColor = System.Drawing.Color.Transparent
        Me.lblRemarks_Search.Location = New System.Drawing.Point(1, 333)
        Me.lblRemarks_Search.Name = "lblRemarks_Search"
        Me.lblRemarks_Search.Size = New System.Drawing.Size(48, 13)
        Me.lblRemarks_Search.TabIndex = 46
        Me.lblRemarks_Search.Text = "Remarks"
        '
        'txtInstalledAt_Search
        '
        Me.txtInstalledAt_Search.ForeColor = System.Drawing.Color.Black
        Me.txtInstalledAt_Search.Location = New System.Drawing.Point(100, 295)
        Me.txtInstalledAt_Search.MaxLength = 50
        Me.txtInstalledAt_Search.Name = "txtInstalledAt_Search"
        Me.txtInstalledAt_Search.Size = New System.Drawing.Size(175, 21)
        Me.txtInstalledAt_Search.TabIndex = 28
        '
        'lblInstalledAt_Search
        '
        Me.lblInstalledAt_Search.AutoSize = True
        Me.lblInstalledAt_Search.BackColor = System.Drawing.Color.Transparent
        Me.lblInstalledAt_Search.Location = New System.Drawing.Point(2, 298)
        Me.lblInstalledAt_Search.Name = "lblInstalledAt_Search"
        Me.lblInstalledAt_Search.Size = New System.Drawing.Size(62, 13)
        Me.lblInstalledAt_Search.TabIndex = 44
        Me.lblInstalledAt_Search.Text = "Installed At"
        '
        'lblSerialNo_Search
        '
        Me.lblSerialNo_Search.AutoSize = True
        Me.lblSerialNo_Search.BackColor = System.Drawing.Color.Transparent
        Me.lblSerialNo_Search.Location = New System.Drawing.Point(1, 263)
        Me.lblSerialNo_Search.Name = "lblSerialNo_Search"
        Me.lblSerialNo_Search.Size = New System.Drawing.Size(53, 13)
        Me.lblSerialNo_Search.TabIndex = 43
        Me.lblSerialNo_Search.Text = "Serial No."
        '
        'txtSerialNo_Search
        '
        Me.txtSerialNo_Search.ForeColor = System.Drawing.Color.Black
        Me.txtSerialNo_Search.Location = New System.Drawing.Point(100, 260)
        Me.txtSerialNo_Search.MaxLength = 100
        Me.txtSerialNo_Search.Name = "txtSerialNo_Search"
        Me.txtSerialNo_Search.Size = New System.Drawing.Size(175, 21)
        Me.txtSerialNo_Search.TabIndex = 27
        '
        'txtTon_Search
        '
        Me.txtTon_Search.ForeColor = System.Drawing.Color.Black
        Me.txtTon_Search.Location = New System.Drawing.Point(100, 225)
        Me.txtTon_Search.MaxLength = 100
        Me.txtTon_Search.Name = "txtTon_Search"
        Me.txtTon_Search.Size = New System.Drawing.Size(175, 21)
        Me.txtTon_Search.TabIndex = 26
        '
        'lblTon_Search
        '
        Me.lblTon_Search.AutoSize = True
        Me.lblTon_Search.BackColor = System.Drawing.Color.Transparent
        Me.lblTon_Search.Location = New System.Drawing.Point(2, 228)
        Me.lblTon_Search.Name = "lblTon_Search"
        Me.lblTon_Search.Size = New System.Drawing.Size(25, 13)
        Me.lblTon_Search.TabIndex = 40
        Me.lblTon_Search.Text = "Ton"
        '
        'lblSBillingName
        '
        Me.lblSBillingName.AutoSize = True
        Me.lblSBillingName.BackColor = System.Drawing.Color.Transparent
        Me.lblSBillingName.Location = New System.Drawing.Point(1, 18)
        Me.lblSBillingName.Name = "lblSBillingName"
        Me.lblSBillingName.Size = New System.Drawing.Size(63, 13)
        Me.lblSBillingName.TabIndex = 39
        Me.lblSBillingName.Text = "Billing Name"
        '
        'lblBrand_Search
        '
        Me.lblBrand_Search.AutoSize = True
        Me.lblBrand_Search.BackColor = System.Drawing.Color.Transparent
        Me.lblBrand_Search.Location = New System.Drawing.Point(1, 158)
        Me.lblBrand_Search.Name = "lblBrand_Search"
        Me.lblBrand_Search.Size = New System.Drawing.Size(65, 13)
        Me.lblBrand_Search.TabIndex = 38
        Me.lblBrand_Search.Text = "Brand Name"
        '
        'cboBillingName_Search
        '
        Me.cboBillingName_Search.FormattingEnabled = True
        Me.cboBillingName_Search.Location = New System.Drawing.Point(100, 15)
        Me.cboBillingName_Search.Name = "cboBillingName_Search"
        Me.cboBillingName_Search.Size = New System.Drawing.Size(175, 21)
        Me.cboBillingName_Search.TabIndex = 20
        '
        'txtBrand_Search
        '
        Me.txtBrand_Search.ForeColor = System.Drawing.Color.Black
        Me.txtBrand_Search.Location = New System.Drawing.Point(100, 155)
        Me.txtBrand_Search.MaxLength = 255
        Me.txtBrand_Search.Name = "txtBrand_Search"
        Me.txtBrand_Search.Size = New System.Drawing.Size(175, 21)
        Me.txtBrand_Search.TabIndex = 25
        '
        'txtModel_Search
        '
        Me.txtModel_Search.ForeColor = System.Drawing.Color.Black
        Me.txtModel_Search.Location = New System.Drawing.Point(100, 190)
        Me.txtModel_Search.MaxLength = 50
        Me.txtModel_Search.Name = "txtModel_Search"
        Me.txtModel_Search.Size = New System.Drawing.Size(175, 21)
        Me.txtModel_Search.TabIndex = 24
        '
        'txtTelephone_Search
        '
        Me.txtTelephone_Search.ForeColor = System.Drawing.Color.Black
        Me.txtTelephone_Search.Location = New System.Drawing.Point(100, 120)
        Me.txtTelephone_Search.MaxLength = 50
        Me.txtTelephone_Search.Name = "txtTelephone_Search"
        Me.txtTelephone_Search.Size = New System.Drawing.Size(175, 21)
        Me.txtTelephone_Search.TabIndex = 23
        '
        'txtAdd_Search
        '
        Me.txtAdd_Search.ForeColor = System.Drawing.Color.Black
        Me.txtAdd_Search.Location = New System.Drawing.Point(100, 85)
        Me.txtAdd_Search.MaxLength = 255
        Me.txtAdd_Search.Name = "txtAdd_Search"
        Me.txtAdd_Search.Size = New System.Drawing.Size(175, 21)
        Me.txtAdd_Search.TabIndex = 22
        '
        'lblModel_Search
        '
        Me.lblModel_Search.AutoSize = True
        Me.lblModel_Search.BackColor = System.Drawing.Color.Transparent
        Me.lblModel_Search.Location = New System.Drawing.Point(1, 193)
        Me.lblModel_Search.Name = "lblModel_Search"
        Me.lblModel_Search.Size = New System.Drawing.Size(35, 13)
        Me.lblModel_Search.TabIndex = 32
        Me.lblModel_Search.Text = "Model"
        '
        'lblTele_Search
        '
        Me.lblTele_Search.AutoSize = True
        Me.lblTele_Search.BackColor = System.Drawing.Color.Transparent
        Me.lblTele_Search.Location = New System.Drawing.Point(1, 123)
        Me.lblTele_Search.Name = "lblTele_Search"
        Me.lblTele_Search.Size = New System.Drawing.Size(77, 13)
        Me.lblTele_Search.TabIndex = 31
        Me.lblTele_Search.Text = "Telephone No."
        '
        'lblSAddress
        '
        Me.lblSAddress.AutoSize = True
        Me.lblSAddress.BackColor = System.Drawing.Color.Transparent
        Me.lblSAddress.Location = New System.Drawing.Point(1, 88)
        Me.lblSAddress.Name = "lblSAddress"
        Me.lblSAddress.Size = New System.Drawing.Size(46, 13)
        Me.lblSAddress.TabIndex = 30
        Me.lblSAddress.Text = "Address"
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(200, 412)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(75, 23)
        Me.btnExit.TabIndex = 32
        Me.btnExit.Text = "Exit"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(100, 412)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(75, 23)
        Me.btnSearch.TabIndex = 31
        Me.btnSearch.Text = "Search"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'lblSInstallationName
        '
        Me.lblSInstallationName.AutoSize = True
        Me.lblSInstallationName.BackColor = System.Drawing.Color.Transparent
        Me.lblSInstallationName.Location = New System.Drawing.Point(1, 53)
        Me.lblSInstallationName.Name = "lblSInstallationName"
        Me.lblSInstallationName.Size = New System.Drawing.Size(90, 13)
        Me.lblSInstallationName.TabIndex = 22
        Me.lblSInstallationName.Text = "Installation Name"
        '
        'txtInstallationName_Search
        '
        Me.txtInstallationName_Search.ForeColor = System.Drawing.Color.Black
        Me.txtInstallationName_Search.Location = New System.Drawing.Point(100, 50)
        Me.txtInstallationName_Search.MaxLength = 100
        Me.txtInstallationName_Search.Name = "txtInstallationName_Search"
        Me.txtInstallationName_Search.Size = New System.Drawing.Size(175, 21)
        Me.txtInstallationName_Search.TabIndex = 21
        '
        'frmCardNo
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1028, 746)
        Me.Controls.Add(Me.uegbCardSearch)
        Me.Controls.Add(Me.ugbDetails)
        Me.Controls.Add(Me.utccardno)
        Me.Controls.Add(Me.btnCreateNewCard)
        Me.Controls.Add(Me.lblCardNtInstalled)
        Me.Controls.Add(Me.btnDate)
        Me.Controls.Add(Me.lblCardNo)
        Me.Controls.Add(Me.txtCardNo)
        Me.Controls.Add(Me.lblCancelRemarks)
        Me.Controls.Add(Me.lblCancelTitle)
        Me.Controls.Add(Me.btnCancelCard)
        Me.Controls.Add(Me.tsCardNo)
        Me.Controls.Add(Me.btnCardForward)
        Me.Controls.Add(Me.btnCardBcward)
        Me.Controls.Add(Me.lblTo)
        Me.Controls.Add(Me.txtAMCExpiryDate)
        Me.Controls.Add(Me.grdCardNo)
        Me.Controls.Add(Me.txtAMCDate)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Name = "frmCardNo"
        Me.ShowInTaskbar = False
        Me.Text = "Card No"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.UltraTabPageControl1.ResumeLayout(False)
        Me.UltraTabPageControl1.PerformLayout()
        Me.cmsChangeType3.ResumeLayout(False)
        Me.cmsChangeType2.ResumeLayout(False)
        Me.cmsChangeType1.ResumeLayout(False)
        Me.UltraTabPageControl2.ResumeLayout(False)
        CType(Me.grdServicePending, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl3.ResumeLayout(False)
        CType(Me.grdServiceDone, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl4.ResumeLayout(False)
        Me.UltraTabPageControl4.PerformLayout()
        CType(Me.grdCardNo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tsCardNo.ResumeLayout(False)
        Me.tsCardNo.PerformLayout()
        CType(Me.epCardNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.utccardno, System.ComponentModel.ISupportInitialize).EndInit()
        Me.utccardno.ResumeLayout(False)
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbDetails.ResumeLayout(False)
        Me.ugbDetails.PerformLayout()
        CType(Me.uegbCardSearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uegbCardSearch.ResumeLayout(False)
        Me.uegbpCardNo.ResumeLayout(False)
        Me.uegbpCardNo.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
