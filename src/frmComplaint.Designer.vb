Namespace Organizer
Partial Class frmComplaint
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.ttComplaint = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnCusSearch = New System.Windows.Forms.Button
        Me.btnRefCus = New System.Windows.Forms.Button
        Me.btnAddCus = New System.Windows.Forms.Button
        Me.btnRefreshCompType = New System.Windows.Forms.Button
        Me.btnAddCompType = New System.Windows.Forms.Button
        Me.txtComplaintNo = New System.Windows.Forms.TextBox
        Me.txtCardNo = New System.Windows.Forms.TextBox
        Me.cboCustomer = New System.Windows.Forms.ComboBox
        Me.txtAddress = New System.Windows.Forms.TextBox
        Me.txtPersonCalled = New System.Windows.Forms.TextBox
        Me.cboWarrentyType = New System.Windows.Forms.ComboBox
        Me.txtCompDetails = New System.Windows.Forms.TextBox
        Me.txtBalance = New System.Windows.Forms.TextBox
        Me.txtPreCompNo = New System.Windows.Forms.TextBox
        Me.txtExpiryDate = New System.Windows.Forms.TextBox
        Me.txtType = New System.Windows.Forms.TextBox
        Me.txtBrandName = New System.Windows.Forms.TextBox
        Me.txtSerialNo = New System.Windows.Forms.TextBox
        Me.txtModelNo = New System.Windows.Forms.TextBox
        Me.txtTelNo = New System.Windows.Forms.TextBox
        Me.txtFax = New System.Windows.Forms.TextBox
        Me.txtEmail = New System.Windows.Forms.TextBox
        Me.cboComplaintType = New System.Windows.Forms.ComboBox
        Me.txtCustomerNote = New System.Windows.Forms.TextBox
        Me.txtCardNote = New System.Windows.Forms.TextBox
        Me.txtPendingRemarks = New System.Windows.Forms.TextBox
        Me.btnRecordNo = New System.Windows.Forms.Button
        Me.txtSolvedName = New System.Windows.Forms.TextBox
        Me.txtSolvedDate = New System.Windows.Forms.TextBox
        Me.txtAssignName = New System.Windows.Forms.TextBox
        Me.txtAssignedDate = New System.Windows.Forms.TextBox
        Me.txtSolvedRemarks = New System.Windows.Forms.TextBox
        Me.txtCapacity = New System.Windows.Forms.TextBox
        Me.tsComplaint = New System.Windows.Forms.ToolStrip
        Me.tsbNew = New System.Windows.Forms.ToolStripButton
        Me.tssNew = New System.Windows.Forms.ToolStripSeparator
        Me.tsbSave = New System.Windows.Forms.ToolStripButton
        Me.tssSave = New System.Windows.Forms.ToolStripSeparator
        Me.tsbDelete = New System.Windows.Forms.ToolStripButton
        Me.tssDelete = New System.Windows.Forms.ToolStripSeparator
        Me.tsbClose = New System.Windows.Forms.ToolStripButton
        Me.epComplaint = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.grdComplaint = New System.Windows.Forms.DataGridView
        Me.dtpComplaintDate = New System.Windows.Forms.DateTimePicker
        Me.lblSolvedDetails = New System.Windows.Forms.Label
        Me.lblAssignedDetails = New System.Windows.Forms.Label
        Me.lblWorkDone = New System.Windows.Forms.Label
        Me.lblComplaintNo = New System.Windows.Forms.Label
        Me.lblCardNo = New System.Windows.Forms.Label
        Me.lblName = New System.Windows.Forms.Label
        Me.lblCusAddress = New System.Windows.Forms.Label
        Me.lblPersonCalled = New System.Windows.Forms.Label
        Me.lblWarrentyType = New System.Windows.Forms.Label
        Me.lblComplaintDetails = New System.Windows.Forms.Label
        Me.lblBalanceDetails = New System.Windows.Forms.Label
        Me.lblCompDate = New System.Windows.Forms.Label
        Me.lblCustomerNote = New System.Windows.Forms.Label
        Me.lblCardNote = New System.Windows.Forms.Label
        Me.lblPendingRemarks = New System.Windows.Forms.Label
        Me.lblpreviousComplaintDate = New System.Windows.Forms.Label
        Me.lblExpiryDate = New System.Windows.Forms.Label
        Me.lblType = New System.Windows.Forms.Label
        Me.lblBrandName = New System.Windows.Forms.Label
        Me.lblSerialNo = New System.Windows.Forms.Label
        Me.lblModel = New System.Windows.Forms.Label
        Me.lblTelephoneNo = New System.Windows.Forms.Label
        Me.lblFax = New System.Windows.Forms.Label
        Me.lblEmail = New System.Windows.Forms.Label
        Me.lblComplaintType = New System.Windows.Forms.Label
        Me.lblGO = New System.Windows.Forms.Label
        Me.cmsComplaint = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiThisCard = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiAllCard = New System.Windows.Forms.ToolStripMenuItem
        Me.btnChange = New System.Windows.Forms.Button
        Me.uegbComplaintSearch = New Infragistics.Win.Misc.UltraExpandableGroupBox
        Me.uegbpComplaintSearch = New Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
        Me.lblSTelephone = New System.Windows.Forms.Label
        Me.txtSearchTelephone = New System.Windows.Forms.TextBox
        Me.lblSPersonCalled = New System.Windows.Forms.Label
        Me.txtSearchPersonCalled = New System.Windows.Forms.TextBox
        Me.lblSearchAddress = New System.Windows.Forms.Label
        Me.txtSearchAddress = New System.Windows.Forms.TextBox
        Me.lblNameSearch = New System.Windows.Forms.Label
        Me.txtSearchName = New System.Windows.Forms.TextBox
        Me.btnShowAll = New System.Windows.Forms.Button
        Me.btnSearch = New System.Windows.Forms.Button
        Me.lblEnqTotal = New System.Windows.Forms.Label
        Me.lblCapacity = New System.Windows.Forms.Label
        Me.lblStatus = New System.Windows.Forms.Label
        Me.ugbDetails = New Infragistics.Win.Misc.UltraGroupBox
        Me.lblDisplay = New System.Windows.Forms.Label
        Me.lblProDet = New System.Windows.Forms.Label
        Me.lblEmo = New System.Windows.Forms.Label
        Me.tsComplaint.SuspendLayout()
        CType(Me.epComplaint, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdComplaint, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsComplaint.SuspendLayout()
        CType(Me.uegbComplaintSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uegbComplaintSearch.SuspendLayout()
        Me.uegbpComplaintSearch.SuspendLayout()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbDetails.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCusSearch
        '
        Me.btnCusSearch.BackColor = System.Drawing.Color.Transparent
        Me.btnCusSearch.Location = New System.Drawing.Point(253, 345)
        Me.btnCusSearch.Name = "btnCusSearch"
        Me.btnCusSearch.Size = New System.Drawing.Size(22, 23)
        Me.btnCusSearch.TabIndex = 7
        Me.btnCusSearch.TabStop = False
        Me.btnCusSearch.Text = "S"
        Me.ttComplaint.SetToolTip(Me.btnCusSearch, "Search By Customer Name")
        Me.btnCusSearch.UseVisualStyleBackColor = False
        '
        'btnRefCus
        '
        Me.btnRefCus.BackColor = System.Drawing.Color.Transparent
        Me.btnRefCus.Location = New System.Drawing.Point(299, 345)
        Me.btnRefCus.Name = "btnRefCus"
        Me.btnRefCus.Size = New System.Drawing.Size(22, 23)
        Me.btnRefCus.TabIndex = 9
        Me.btnRefCus.TabStop = False
        Me.btnRefCus.Text = "R"
        Me.ttComplaint.SetToolTip(Me.btnRefCus, "Refresh Customer List")
        Me.btnRefCus.UseVisualStyleBackColor = False
        '
        'btnAddCus
        '
        Me.btnAddCus.BackColor = System.Drawing.Color.Transparent
        Me.btnAddCus.Location = New System.Drawing.Point(276, 345)
        Me.btnAddCus.Name = "btnAddCus"
        Me.btnAddCus.Size = New System.Drawing.Size(22, 23)
        Me.btnAddCus.TabIndex = 8
        Me.btnAddCus.TabStop = False
        Me.btnAddCus.Text = "+"
        Me.ttComplaint.SetToolTip(Me.btnAddCus, "Go to Customer Master")
        Me.btnAddCus.UseVisualStyleBackColor = False
        '
        'btnRefreshCompType
        '
        Me.btnRefreshCompType.BackColor = System.Drawing.Color.Transparent
        Me.btnRefreshCompType.Location = New System.Drawing.Point(721, 542)
        Me.btnRefreshCompType.Name = "btnRefreshCompType"
        Me.btnRefreshCompType.Size = New System.Drawing.Size(22, 23)
        Me.btnRefreshCompType.TabIndex = 27
        Me.btnRefreshCompType.TabStop = False
        Me.btnRefreshCompType.Text = "R"
        Me.ttComplaint.SetToolTip(Me.btnRefreshCompType, "Refresh Complaint Type List")
        Me.btnRefreshCompType.UseVisualStyleBackColor = False
        '
        'btnAddCompType
        '
        Me.btnAddCompType.BackColor = System.Drawing.Color.Transparent
        Me.btnAddCompType.Location = New System.Drawing.Point(693, 542)
        Me.btnAddCompType.Name = "btnAddCompType"
        Me.btnAddCompType.Size = New System.Drawing.Size(22, 23)
        Me.btnAddCompType.TabIndex = 26
        Me.btnAddCompType.TabStop = False
        Me.btnAddCompType.Text = "+"
        Me.ttComplaint.SetToolTip(Me.btnAddCompType, "Go to Parameter Master")
        Me.btnAddCompType.UseVisualStyleBackColor = False
        '
        'txtComplaintNo
        '
        Me.txtComplaintNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComplaintNo.Location = New System.Drawing.Point(111, 295)
        Me.txtComplaintNo.MaxLength = 15
        Me.txtComplaintNo.Name = "txtComplaintNo"
        Me.txtComplaintNo.Size = New System.Drawing.Size(72, 21)
        Me.txtComplaintNo.TabIndex = 1
        Me.txtComplaintNo.TabStop = False
        Me.txtComplaintNo.Text = "<<NEW>>"
        Me.ttComplaint.SetToolTip(Me.txtComplaintNo, "Complaint No")
        '
        'txtCardNo
        '
        Me.txtCardNo.BackColor = System.Drawing.Color.White
        Me.txtCardNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCardNo.Location = New System.Drawing.Point(111, 321)
        Me.txtCardNo.MaxLength = 50
        Me.txtCardNo.Name = "txtCardNo"
        Me.txtCardNo.Size = New System.Drawing.Size(72, 21)
        Me.txtCardNo.TabIndex = 3
        Me.ttComplaint.SetToolTip(Me.txtCardNo, "Card No")
        '
        'cboCustomer
        '
        Me.cboCustomer.FormattingEnabled = True
        Me.cboCustomer.Location = New System.Drawing.Point(111, 347)
        Me.cboCustomer.Name = "cboCustomer"
        Me.cboCustomer.Size = New System.Drawing.Size(128, 21)
        Me.cboCustomer.TabIndex = 6
        Me.ttComplaint.SetToolTip(Me.cboCustomer, "Name")
        '
        'txtAddress
        '
        Me.txtAddress.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress.Location = New System.Drawing.Point(111, 373)
        Me.txtAddress.MaxLength = 255
        Me.txtAddress.Multiline = True
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtAddress.Size = New System.Drawing.Size(209, 44)
        Me.txtAddress.TabIndex = 10
        Me.ttComplaint.SetToolTip(Me.txtAddress, "Address Details")
        '
        'txtPersonCalled
        '
        Me.txtPersonCalled.Location = New System.Drawing.Point(111, 499)
        Me.txtPersonCalled.MaxLength = 50
        Me.txtPersonCalled.Name = "txtPersonCalled"
        Me.txtPersonCalled.Size = New System.Drawing.Size(209, 21)
        Me.txtPersonCalled.TabIndex = 14
        Me.ttComplaint.SetToolTip(Me.txtPersonCalled, "Person Called")
        '
        'cboWarrentyType
        '
        Me.cboWarrentyType.FormattingEnabled = True
        Me.cboWarrentyType.Items.AddRange(New Object() {"One Time Call"})
        Me.cboWarrentyType.Location = New System.Drawing.Point(111, 525)
        Me.cboWarrentyType.Name = "cboWarrentyType"
        Me.cboWarrentyType.Size = New System.Drawing.Size(209, 21)
        Me.cboWarrentyType.TabIndex = 15
        Me.ttComplaint.SetToolTip(Me.cboWarrentyType, "Warrenty type")
        '
        'txtCompDetails
        '
        Me.txtCompDetails.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompDetails.Location = New System.Drawing.Point(534, 474)
        Me.txtCompDetails.MaxLength = 255
        Me.txtCompDetails.Multiline = True
        Me.txtCompDetails.Name = "txtCompDetails"
        Me.txtCompDetails.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtCompDetails.Size = New System.Drawing.Size(209, 65)
        Me.txtCompDetails.TabIndex = 24
        Me.ttComplaint.SetToolTip(Me.txtCompDetails, "Compalint Details")
        '
        'txtBalance
        '
        Me.txtBalance.BackColor = System.Drawing.Color.Gainsboro
        Me.txtBalance.Location = New System.Drawing.Point(111, 551)
        Me.txtBalance.MaxLength = 50
        Me.txtBalance.Name = "txtBalance"
        Me.txtBalance.ReadOnly = True
        Me.txtBalance.Size = New System.Drawing.Size(209, 21)
        Me.txtBalance.TabIndex = 16
        Me.ttComplaint.SetToolTip(Me.txtBalance, "Balance Details")
        '
        'txtPreCompNo
        '
        Me.txtPreCompNo.BackColor = System.Drawing.Color.Gainsboro
        Me.txtPreCompNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPreCompNo.Location = New System.Drawing.Point(534, 292)
        Me.txtPreCompNo.MaxLength = 50
        Me.txtPreCompNo.Name = "txtPreCompNo"
        Me.txtPreCompNo.ReadOnly = True
        Me.txtPreCompNo.Size = New System.Drawing.Size(132, 21)
        Me.txtPreCompNo.TabIndex = 17
        Me.ttComplaint.SetToolTip(Me.txtPreCompNo, "Previous Complaint no")
        '
        'txtExpiryDate
        '
        Me.txtExpiryDate.BackColor = System.Drawing.Color.Gainsboro
        Me.txtExpiryDate.Location = New System.Drawing.Point(534, 318)
        Me.txtExpiryDate.MaxLength = 50
        Me.txtExpiryDate.Name = "txtExpiryDate"
        Me.txtExpiryDate.ReadOnly = True
        Me.txtExpiryDate.Size = New System.Drawing.Size(132, 21)
        Me.txtExpiryDate.TabIndex = 18
        Me.ttComplaint.SetToolTip(Me.txtExpiryDate, "Expiry date")
        '
        'txtType
        '
        Me.txtType.BackColor = System.Drawing.Color.Gainsboro
        Me.txtType.Location = New System.Drawing.Point(534, 344)
        Me.txtType.MaxLength = 50
        Me.txtType.Name = "txtType"
        Me.txtType.ReadOnly = True
        Me.txtType.Size = New System.Drawing.Size(209, 21)
        Me.txtType.TabIndex = 19
        Me.ttComplaint.SetToolTip(Me.txtType, "Type")
        '
        'txtBrandName
        '
        Me.txtBrandName.BackColor = System.Drawing.Color.Gainsboro
        Me.txtBrandName.Location = New System.Drawing.Point(534, 370)
        Me.txtBrandName.MaxLength = 50
        Me.txtBrandName.Name = "txtBrandName"
        Me.txtBrandName.ReadOnly = True
        Me.txtBrandName.Size = New System.Drawing.Size(209, 21)
        Me.txtBrandName.TabIndex = 20
        Me.ttComplaint.SetToolTip(Me.txtBrandName, "Brand Name")
        '
        'txtSerialNo
        '
        Me.txtSerialNo.BackColor = System.Drawing.Color.Gainsboro
        Me.txtSerialNo.Location = New System.Drawing.Point(534, 396)
        Me.txtSerialNo.MaxLength = 50
        Me.txtSerialNo.Name = "txtSerialNo"
        Me.txtSerialNo.ReadOnly = True
        Me.txtSerialNo.Size = New System.Drawing.Size(209, 21)
        Me.txtSerialNo.TabIndex = 21
        Me.ttComplaint.SetToolTip(Me.txtSerialNo, "Serial No")
        '
        'txtModelNo
        '
        Me.txtModelNo.BackColor = System.Drawing.Color.Gainsboro
        Me.txtModelNo.Location = New System.Drawing.Point(534, 422)
        Me.txtModelNo.MaxLength = 50
        Me.txtModelNo.Name = "txtModelNo"
        Me.txtModelNo.ReadOnly = True
        Me.txtModelNo.Size = New System.Drawing.Size(209, 21)
        Me.txtModelNo.TabIndex = 22
        Me.ttComplaint.SetToolTip(Me.txtModelNo, "Model Name")
        '
        'txtTelNo
        '
        Me.txtTelNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTelNo.Location = New System.Drawing.Point(111, 423)
        Me.txtTelNo.MaxLength = 50
        Me.txtTelNo.Multiline = True
        Me.txtTelNo.Name = "txtTelNo"
        Me.txtTelNo.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtTelNo.Size = New System.Drawing.Size(209, 19)
        Me.txtTelNo.TabIndex = 11
        Me.ttComplaint.SetToolTip(Me.txtTelNo, "Telephone No")
        '
        'txtFax
        '
        Me.txtFax.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFax.Location = New System.Drawing.Point(111, 447)
        Me.txtFax.MaxLength = 50
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Size = New System.Drawing.Size(209, 21)
        Me.txtFax.TabIndex = 12
        Me.ttComplaint.SetToolTip(Me.txtFax, "Fax")
        '
        'txtEmail
        '
        Me.txtEmail.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmail.Location = New System.Drawing.Point(111, 473)
        Me.txtEmail.MaxLength = 50
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(209, 21)
        Me.txtEmail.TabIndex = 13
        Me.ttComplaint.SetToolTip(Me.txtEmail, "Emai-ID")
        '
        'cboComplaintType
        '
        Me.cboComplaintType.FormattingEnabled = True
        Me.cboComplaintType.Location = New System.Drawing.Point(534, 544)
        Me.cboComplaintType.Name = "cboComplaintType"
        Me.cboComplaintType.Size = New System.Drawing.Size(153, 21)
        Me.cboComplaintType.TabIndex = 25
        Me.ttComplaint.SetToolTip(Me.cboComplaintType, "Complaint type")
        '
        'txtCustomerNote
        '
        Me.txtCustomerNote.BackColor = System.Drawing.Color.Gainsboro
        Me.txtCustomerNote.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustomerNote.Location = New System.Drawing.Point(805, 353)
        Me.txtCustomerNote.MaxLength = 255
        Me.txtCustomerNote.Multiline = True
        Me.txtCustomerNote.Name = "txtCustomerNote"
        Me.txtCustomerNote.ReadOnly = True
        Me.txtCustomerNote.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtCustomerNote.Size = New System.Drawing.Size(171, 80)
        Me.txtCustomerNote.TabIndex = 30
        Me.ttComplaint.SetToolTip(Me.txtCustomerNote, "Customer note")
        '
        'txtCardNote
        '
        Me.txtCardNote.BackColor = System.Drawing.Color.Gainsboro
        Me.txtCardNote.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCardNote.Location = New System.Drawing.Point(805, 454)
        Me.txtCardNote.MaxLength = 255
        Me.txtCardNote.Multiline = True
        Me.txtCardNote.Name = "txtCardNote"
        Me.txtCardNote.ReadOnly = True
        Me.txtCardNote.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtCardNote.Size = New System.Drawing.Size(171, 80)
        Me.txtCardNote.TabIndex = 31
        Me.ttComplaint.SetToolTip(Me.txtCardNote, "Card Note")
        '
        'txtPendingRemarks
        '
        Me.txtPendingRemarks.BackColor = System.Drawing.Color.Gainsboro
        Me.txtPendingRemarks.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPendingRemarks.Location = New System.Drawing.Point(534, 570)
        Me.txtPendingRemarks.MaxLength = 255
        Me.txtPendingRemarks.Multiline = True
        Me.txtPendingRemarks.Name = "txtPendingRemarks"
        Me.txtPendingRemarks.ReadOnly = True
        Me.txtPendingRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtPendingRemarks.Size = New System.Drawing.Size(209, 40)
        Me.txtPendingRemarks.TabIndex = 28
        Me.ttComplaint.SetToolTip(Me.txtPendingRemarks, "Complaint pending reason")
        '
        'btnRecordNo
        '
        Me.btnRecordNo.BackColor = System.Drawing.Color.Transparent
        Me.btnRecordNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRecordNo.Location = New System.Drawing.Point(197, 626)
        Me.btnRecordNo.Name = "btnRecordNo"
        Me.btnRecordNo.Size = New System.Drawing.Size(30, 24)
        Me.btnRecordNo.TabIndex = 35
        Me.btnRecordNo.Text = ".."
        Me.ttComplaint.SetToolTip(Me.btnRecordNo, "Change The Record No Details")
        Me.btnRecordNo.UseVisualStyleBackColor = False
        '
        'txtSolvedName
        '
        Me.txtSolvedName.BackColor = System.Drawing.Color.Gainsboro
        Me.txtSolvedName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSolvedName.Location = New System.Drawing.Point(197, 652)
        Me.txtSolvedName.MaxLength = 50
        Me.txtSolvedName.Name = "txtSolvedName"
        Me.txtSolvedName.ReadOnly = True
        Me.txtSolvedName.Size = New System.Drawing.Size(135, 21)
        Me.txtSolvedName.TabIndex = 36
        Me.ttComplaint.SetToolTip(Me.txtSolvedName, "Technication name")
        '
        'txtSolvedDate
        '
        Me.txtSolvedDate.BackColor = System.Drawing.Color.Gainsboro
        Me.txtSolvedDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSolvedDate.Location = New System.Drawing.Point(108, 652)
        Me.txtSolvedDate.MaxLength = 50
        Me.txtSolvedDate.Name = "txtSolvedDate"
        Me.txtSolvedDate.ReadOnly = True
        Me.txtSolvedDate.Size = New System.Drawing.Size(78, 21)
        Me.txtSolvedDate.TabIndex = 34
        Me.ttComplaint.SetToolTip(Me.txtSolvedDate, "Solved Date")
        '
        'txtAssignName
        '
        Me.txtAssignName.BackColor = System.Drawing.Color.Gainsboro
        Me.txtAssignName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAssignName.Location = New System.Drawing.Point(197, 599)
        Me.txtAssignName.MaxLength = 50
        Me.txtAssignName.Name = "txtAssignName"
        Me.txtAssignName.ReadOnly = True
        Me.txtAssignName.Size = New System.Drawing.Size(135, 21)
        Me.txtAssignName.TabIndex = 33
        Me.ttComplaint.SetToolTip(Me.txtAssignName, "Technication name")
        '
        'txtAssignedDate
        '
        Me.txtAssignedDate.BackColor = System.Drawing.Color.Gainsboro
        Me.txtAssignedDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAssignedDate.Location = New System.Drawing.Point(108, 599)
        Me.txtAssignedDate.MaxLength = 50
        Me.txtAssignedDate.Name = "txtAssignedDate"
        Me.txtAssignedDate.ReadOnly = True
        Me.txtAssignedDate.Size = New System.Drawing.Size(78, 21)
        Me.txtAssignedDate.TabIndex = 32
        Me.ttComplaint.SetToolTip(Me.txtAssignedDate, "Assign date")
        '
        'txtSolvedRemarks
        '
        Me.txtSolvedRemarks.BackColor = System.Drawing.Color.Gainsboro
        Me.txtSolvedRemarks.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSolvedRemarks.Location = New System.Drawing.Point(534, 616)
        Me.txtSolvedRemarks.MaxLength = 255
        Me.txtSolvedRemarks.Multiline = True
        Me.txtSolvedRemarks.Name = "txtSolvedRemarks"
        Me.txtSolvedRemarks.ReadOnly = True
        Me.txtSolvedRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtSolvedRemarks.Size = New System.Drawing.Size(209, 45)
        Me.txtSolvedRemarks.TabIndex = 29
        Me.ttComplaint.SetToolTip(Me.txtSolvedRemarks, "Work Done Details")
        '
        'txtCapacity
        '
        Me.txtCapacity.BackColor = System.Drawing.Color.Gainsboro
        Me.txtCapacity.Location = New System.Drawing.Point(534, 448)
        Me.txtCapacity.MaxLength = 25
        Me.txtCapacity.Name = "txtCapacity"
        Me.txtCapacity.ReadOnly = True
        Me.txtCapacity.Size = New System.Drawing.Size(209, 21)
        Me.txtCapacity.TabIndex = 23
        Me.ttComplaint.SetToolTip(Me.txtCapacity, "Model Capacity")
        '
        'tsComplaint
        '
        Me.tsComplaint.BackColor = System.Drawing.Color.White
        Me.tsComplaint.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsComplaint.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbNew, Me.tssNew, Me.tsbSave, Me.tssSave, Me.tsbDelete, Me.tssDelete, Me.tsbClose})
        Me.tsComplaint.Location = New System.Drawing.Point(0, 0)
        Me.tsComplaint.Name = "tsComplaint"
        Me.tsComplaint.Size = New System.Drawing.Size(1028, 36)
        Me.tsComplaint.TabIndex = 6
        Me.tsComplaint.Text = "Parameter"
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
        Me.tssDelete.Visible = False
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
        'epComplaint
        '
        Me.epComplaint.ContainerControl = Me
        '
        'grdComplaint
        '
        Me.grdComplaint.AllowUserToAddRows = False
        Me.grdComplaint.AllowUserToDeleteRows = False
        Me.grdComplaint.AllowUserToOrderColumns = True
        Me.grdComplaint.AllowUserToResizeRows = False
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.Color.Black
        Me.grdComplaint.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle8
        Me.grdComplaint.BackgroundColor = System.Drawing.Color.White
        Me.grdComplaint.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdComplaint.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdComplaint.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdComplaint.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.grdComplaint.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdComplaint.EnableHeadersVisualStyles = False
        Me.grdComplaint.GridColor = System.Drawing.Color.Gray
        Me.grdComplaint.Location = New System.Drawing.Point(12, 120)
        Me.grdComplaint.MultiSelect = False
        Me.grdComplaint.Name = "grdComplaint"
        Me.grdComplaint.ReadOnly = True
        Me.grdComplaint.RowHeadersVisible = False
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.Color.Black
        Me.grdComplaint.RowsDefaultCellStyle = DataGridViewCellStyle10
        Me.grdComplaint.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdComplaint.Size = New System.Drawing.Size(721, 155)
        Me.grdComplaint.StandardTab = True
        Me.grdComplaint.TabIndex = 0
        Me.grdComplaint.TabStop = False
        '
        'dtpComplaintDate
        '
        Me.dtpComplaintDate.Checked = False
        Me.dtpComplaintDate.CustomFormat = ""
        Me.dtpComplaintDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpComplaintDate.Location = New System.Drawing.Point(226, 291)
        Me.dtpComplaintDate.Name = "dtpComplaintDate"
        Me.dtpComplaintDate.Size = New System.Drawing.Size(94, 21)
        Me.dtpComplaintDate.TabIndex = 2
        '
        'lblSolvedDetails
        '
        Me.lblSolvedDetails.AutoSize = True
        Me.lblSolvedDetails.BackColor = System.Drawing.Color.Transparent
        Me.lblSolvedDetails.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSolvedDetails.Location = New System.Drawing.Point(108, 636)
        Me.lblSolvedDetails.Name = "lblSolvedDetails"
        Me.lblSolvedDetails.Size = New System.Drawing.Size(74, 13)
        Me.lblSolvedDetails.TabIndex = 209
        Me.lblSolvedDetails.Text = "Solved Details"
        '
        'lblAssignedDetails
        '
        Me.lblAssignedDetails.AutoSize = True
        Me.lblAssignedDetails.BackColor = System.Drawing.Color.Transparent
        Me.lblAssignedDetails.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAssignedDetails.Location = New System.Drawing.Point(108, 583)
        Me.lblAssignedDetails.Name = "lblAssignedDetails"
        Me.lblAssignedDetails.Size = New System.Drawing.Size(85, 13)
        Me.lblAssignedDetails.TabIndex = 209
        Me.lblAssignedDetails.Text = "Assigned Details"
        '
        'lblWorkDone
        '
        Me.lblWorkDone.AutoSize = True
        Me.lblWorkDone.BackColor = System.Drawing.Color.Transparent
        Me.lblWorkDone.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWorkDone.Location = New System.Drawing.Point(414, 619)
        Me.lblWorkDone.Name = "lblWorkDone"
        Me.lblWorkDone.Size = New System.Drawing.Size(60, 13)
        Me.lblWorkDone.TabIndex = 210
        Me.lblWorkDone.Text = "Work Done"
        '
        'lblComplaintNo
        '
        Me.lblComplaintNo.AutoSize = True
        Me.lblComplaintNo.BackColor = System.Drawing.Color.Transparent
        Me.lblComplaintNo.Location = New System.Drawing.Point(12, 298)
        Me.lblComplaintNo.Name = "lblComplaintNo"
        Me.lblComplaintNo.Size = New System.Drawing.Size(74, 13)
        Me.lblComplaintNo.TabIndex = 197
        Me.lblComplaintNo.Text = "Complaint No."
        '
        'lblCardNo
        '
        Me.lblCardNo.AutoSize = True
        Me.lblCardNo.BackColor = System.Drawing.Color.Transparent
        Me.lblCardNo.Location = New System.Drawing.Point(12, 324)
        Me.lblCardNo.Name = "lblCardNo"
        Me.lblCardNo.Size = New System.Drawing.Size(50, 13)
        Me.lblCardNo.TabIndex = 198
        Me.lblCardNo.Text = "Card No."
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.BackColor = System.Drawing.Color.Transparent
        Me.lblName.Location = New System.Drawing.Point(12, 350)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(43, 13)
        Me.lblName.TabIndex = 199
        Me.lblName.Text = "Name *"
        '
        'lblCusAddress
        '
        Me.lblCusAddress.AutoSize = True
        Me.lblCusAddress.BackColor = System.Drawing.Color.Transparent
        Me.lblCusAddress.Location = New System.Drawing.Point(12, 376)
        Me.lblCusAddress.Name = "lblCusAddress"
        Me.lblCusAddress.Size = New System.Drawing.Size(55, 13)
        Me.lblCusAddress.TabIndex = 200
        Me.lblCusAddress.Text = "Address *"
        '
        'lblPersonCalled
        '
        Me.lblPersonCalled.AutoSize = True
        Me.lblPersonCalled.BackColor = System.Drawing.Color.Transparent
        Me.lblPersonCalled.Location = New System.Drawing.Point(12, 502)
        Me.lblPersonCalled.Name = "lblPersonCalled"
        Me.lblPersonCalled.Size = New System.Drawing.Size(72, 13)
        Me.lblPersonCalled.TabIndex = 201
        Me.lblPersonCalled.Text = "Person Called"
        '
        'lblWarrentyType
        '
        Me.lblWarrentyType.AutoSize = True
        Me.lblWarrentyType.BackColor = System.Drawing.Color.Transparent
        Me.lblWarrentyType.Location = New System.Drawing.Point(12, 528)
        Me.lblWarrentyType.Name = "lblWarrentyType"
        Me.lblWarrentyType.Size = New System.Drawing.Size(80, 13)
        Me.lblWarrentyType.TabIndex = 202
        Me.lblWarrentyType.Text = "Warranty Type"
        '
        'lblComplaintDetails
        '
        Me.lblComplaintDetails.AutoSize = True
        Me.lblComplaintDetails.BackColor = System.Drawing.Color.Transparent
        Me.lblComplaintDetails.Location = New System.Drawing.Point(414, 477)
        Me.lblComplaintDetails.Name = "lblComplaintDetails"
        Me.lblComplaintDetails.Size = New System.Drawing.Size(89, 13)
        Me.lblComplaintDetails.TabIndex = 203
        Me.lblComplaintDetails.Text = "Complaint Details"
        '
        'lblBalanceDetails
        '
        Me.lblBalanceDetails.AutoSize = True
        Me.lblBalanceDetails.BackColor = System.Drawing.Color.Transparent
        Me.lblBalanceDetails.Location = New System.Drawing.Point(12, 554)
        Me.lblBalanceDetails.Name = "lblBalanceDetails"
        Me.lblBalanceDetails.Size = New System.Drawing.Size(79, 13)
        Me.lblBalanceDetails.TabIndex = 204
        Me.lblBalanceDetails.Text = "Balance Details"
        '
        'lblCompDate
        '
        Me.lblCompDate.AutoSize = True
        Me.lblCompDate.BackColor = System.Drawing.Color.Transparent
        Me.lblCompDate.Location = New System.Drawing.Point(189, 295)
        Me.lblCompDate.Name = "lblCompDate"
        Me.lblCompDate.Size = New System.Drawing.Size(30, 13)
        Me.lblCompDate.TabIndex = 205
        Me.lblCompDate.Text = "Date"
        '
        'lblCustomerNote
        '
        Me.lblCustomerNote.AutoSize = True
        Me.lblCustomerNote.BackColor = System.Drawing.Color.Transparent
        Me.lblCustomerNote.Location = New System.Drawing.Point(802, 337)
        Me.lblCustomerNote.Name = "lblCustomerNote"
        Me.lblCustomerNote.Size = New System.Drawing.Size(79, 13)
        Me.lblCustomerNote.TabIndex = 206
        Me.lblCustomerNote.Text = "Customer Note"
        '
        'lblCardNote
        '
        Me.lblCardNote.AutoSize = True
        Me.lblCardNote.BackColor = System.Drawing.Color.Transparent
        Me.lblCardNote.Location = New System.Drawing.Point(802, 438)
        Me.lblCardNote.Name = "lblCardNote"
        Me.lblCardNote.Size = New System.Drawing.Size(56, 13)
        Me.lblCardNote.TabIndex = 207
        Me.lblCardNote.Text = "Card Note"
        '
        'lblPendingRemarks
        '
        Me.lblPendingRemarks.AutoSize = True
        Me.lblPendingRemarks.BackColor = System.Drawing.Color.Transparent
        Me.lblPendingRemarks.Location = New System.Drawing.Point(414, 573)
        Me.lblPendingRemarks.Name = "lblPendingRemarks"
        Me.lblPendingRemarks.Size = New System.Drawing.Size(89, 13)
        Me.lblPendingRemarks.TabIndex = 208
        Me.lblPendingRemarks.Text = "Pending Remarks"
        '
        'lblpreviousComplaintDate
        '
        Me.lblpreviousComplaintDate.AutoSize = True
        Me.lblpreviousComplaintDate.BackColor = System.Drawing.Color.Transparent
        Me.lblpreviousComplaintDate.Location = New System.Drawing.Point(414, 295)
        Me.lblpreviousComplaintDate.Name = "lblpreviousComplaintDate"
        Me.lblpreviousComplaintDate.Size = New System.Drawing.Size(114, 13)
        Me.lblpreviousComplaintDate.TabIndex = 210
        Me.lblpreviousComplaintDate.Text = "Previous Complaint No"
        '
        'lblExpiryDate
        '
        Me.lblExpiryDate.AutoSize = True
        Me.lblExpiryDate.BackColor = System.Drawing.Color.Transparent
        Me.lblExpiryDate.Location = New System.Drawing.Point(414, 321)
        Me.lblExpiryDate.Name = "lblExpiryDate"
        Me.lblExpiryDate.Size = New System.Drawing.Size(63, 13)
        Me.lblExpiryDate.TabIndex = 211
        Me.lblExpiryDate.Text = "Expiry Date"
        '
        'lblType
        '
        Me.lblType.AutoSize = True
        Me.lblType.BackColor = System.Drawing.Color.Transparent
        Me.lblType.Location = New System.Drawing.Point(414, 347)
        Me.lblType.Name = "lblType"
        Me.lblType.Size = New System.Drawing.Size(31, 13)
        Me.lblType.TabIndex = 212
        Me.lblType.Text = "Type"
        '
        'lblBrandName
        '
        Me.lblBrandName.AutoSize = True
        Me.lblBrandName.BackColor = System.Drawing.Color.Transparent
        Me.lblBrandName.Location = New System.Drawing.Point(414, 373)
        Me.lblBrandName.Name = "lblBrandName"
        Me.lblBrandName.Size = New System.Drawing.Size(65, 13)
        Me.lblBrandName.TabIndex = 213
        Me.lblBrandName.Text = "Brand Name"
        '
        'lblSerialNo
        '
        Me.lblSerialNo.AutoSize = True
        Me.lblSerialNo.BackColor = System.Drawing.Color.Transparent
        Me.lblSerialNo.Location = New System.Drawing.Point(414, 399)
        Me.lblSerialNo.Name = "lblSerialNo"
        Me.lblSerialNo.Size = New System.Drawing.Size(53, 13)
        Me.lblSerialNo.TabIndex = 214
        Me.lblSerialNo.Text = "Serial No."
        '
        'lblModel
        '
        Me.lblModel.AutoSize = True
        Me.lblModel.BackColor = System.Drawing.Color.Transparent
        Me.lblModel.Location = New System.Drawing.Point(414, 425)
        Me.lblModel.Name = "lblModel"
        Me.lblModel.Size = New System.Drawing.Size(35, 13)
        Me.lblModel.TabIndex = 215
        Me.lblModel.Text = "Model"
        '
        'lblTelephoneNo
        '
        Me.lblTelephoneNo.AutoSize = True
        Me.lblTelephoneNo.BackColor = System.Drawing.Color.Transparent
        Me.lblTelephoneNo.Location = New System.Drawing.Point(12, 426)
        Me.lblTelephoneNo.Name = "lblTelephoneNo"
        Me.lblTelephoneNo.Size = New System.Drawing.Size(86, 13)
        Me.lblTelephoneNo.TabIndex = 216
        Me.lblTelephoneNo.Text = "Telephone No. *"
        '
        'lblFax
        '
        Me.lblFax.AutoSize = True
        Me.lblFax.Location = New System.Drawing.Point(12, 450)
        Me.lblFax.Name = "lblFax"
        Me.lblFax.Size = New System.Drawing.Size(25, 13)
        Me.lblFax.TabIndex = 217
        Me.lblFax.Text = "Fax"
        '
        'lblEmail
        '
        Me.lblEmail.AutoSize = True
        Me.lblEmail.BackColor = System.Drawing.Color.Transparent
        Me.lblEmail.Location = New System.Drawing.Point(12, 476)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(45, 13)
        Me.lblEmail.TabIndex = 218
        Me.lblEmail.Text = "Email ID"
        '
        'lblComplaintType
        '
        Me.lblComplaintType.AutoSize = True
        Me.lblComplaintType.BackColor = System.Drawing.Color.Transparent
        Me.lblComplaintType.Location = New System.Drawing.Point(414, 547)
        Me.lblComplaintType.Name = "lblComplaintType"
        Me.lblComplaintType.Size = New System.Drawing.Size(81, 13)
        Me.lblComplaintType.TabIndex = 219
        Me.lblComplaintType.Text = "Complaint Type"
        '
        'lblGO
        '
        Me.lblGO.BackColor = System.Drawing.Color.RoyalBlue
        Me.lblGO.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblGO.ContextMenuStrip = Me.cmsComplaint
        Me.lblGO.Font = New System.Drawing.Font("Tahoma", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGO.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblGO.Location = New System.Drawing.Point(226, 317)
        Me.lblGO.Name = "lblGO"
        Me.lblGO.Size = New System.Drawing.Size(38, 24)
        Me.lblGO.TabIndex = 4
        Me.lblGO.Text = "GO"
        '
        'cmsComplaint
        '
        Me.cmsComplaint.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiThisCard, Me.tsmiAllCard})
        Me.cmsComplaint.Name = "cmsComplaint"
        Me.cmsComplaint.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.cmsComplaint.ShowImageMargin = False
        Me.cmsComplaint.Size = New System.Drawing.Size(106, 48)
        '
        'tsmiThisCard
        '
        Me.tsmiThisCard.Name = "tsmiThisCard"
        Me.tsmiThisCard.Size = New System.Drawing.Size(105, 22)
        Me.tsmiThisCard.Text = "This Card"
        '
        'tsmiAllCard
        '
        Me.tsmiAllCard.Name = "tsmiAllCard"
        Me.tsmiAllCard.Size = New System.Drawing.Size(105, 22)
        Me.tsmiAllCard.Text = "All Card"
        '
        'btnChange
        '
        Me.btnChange.BackColor = System.Drawing.Color.Transparent
        Me.btnChange.Location = New System.Drawing.Point(267, 318)
        Me.btnChange.Name = "btnChange"
        Me.btnChange.Size = New System.Drawing.Size(53, 21)
        Me.btnChange.TabIndex = 5
        Me.btnChange.Text = "Change"
        Me.btnChange.UseVisualStyleBackColor = False
        '
        'uegbComplaintSearch
        '
        Appearance26.BackColor = System.Drawing.Color.White
        Appearance26.BackColor2 = System.Drawing.Color.White
        Appearance26.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance26.BorderColor = System.Drawing.Color.Silver
        Me.uegbComplaintSearch.Appearance = Appearance26
        Appearance27.BackColor = System.Drawing.Color.White
        Appearance27.BackColor2 = System.Drawing.Color.White
        Appearance27.BorderColor = System.Drawing.Color.Silver
        Me.uegbComplaintSearch.ContentAreaAppearance = Appearance27
        Me.uegbComplaintSearch.Controls.Add(Me.uegbpComplaintSearch)
        Me.uegbComplaintSearch.Expanded = False
        Me.uegbComplaintSearch.ExpandedSize = New System.Drawing.Size(285, 232)
        Me.uegbComplaintSearch.ExpansionIndicatorCollapsed = My.Resources.Resources.search
        Me.uegbComplaintSearch.ExpansionIndicatorExpanded = My.Resources.Resources.search
        Appearance28.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance28.BorderColor = System.Drawing.Color.DarkGray
        Appearance28.ForeColor = System.Drawing.Color.Black
        Me.uegbComplaintSearch.HeaderAppearance = Appearance28
        Me.uegbComplaintSearch.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.Default
        Me.uegbComplaintSearch.HeaderClickAction = Infragistics.Win.Misc.GroupBoxHeaderClickAction.ToggleExpansion
        Appearance29.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        Appearance29.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        Appearance29.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance29.BorderColor = System.Drawing.Color.DarkGray
        Appearance29.FontData.BoldAsString = "False"
        Appearance29.ForeColor = System.Drawing.Color.White
        Me.uegbComplaintSearch.HeaderCollapsedAppearance = Appearance29
        Appearance30.BackColor = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance30.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(117, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance30.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance30.BorderColor = System.Drawing.Color.DarkGray
        Appearance30.FontData.BoldAsString = "False"
        Appearance30.ForeColor = System.Drawing.Color.White
        Me.uegbComplaintSearch.HeaderExpandedAppearance = Appearance30
        Appearance31.ForeColor = System.Drawing.Color.Gainsboro
        Me.uegbComplaintSearch.HeaderHotTrackingAppearance = Appearance31
        Me.uegbComplaintSearch.Location = New System.Drawing.Point(735, 120)
        Me.uegbComplaintSearch.Name = "uegbComplaintSearch"
        Me.uegbComplaintSearch.Size = New System.Drawing.Size(285, 28)
        Me.uegbComplaintSearch.TabIndex = 20
        Me.uegbComplaintSearch.Text = "Search"
        Me.uegbComplaintSearch.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.ListBar
        '
        'uegbpComplaintSearch
        '
        Me.uegbpComplaintSearch.Controls.Add(Me.lblSTelephone)
        Me.uegbpComplaintSearch.Controls.Add(Me.txtSearchTelephone)
        Me.uegbpComplaintSearch.Controls.Add(Me.lblSPersonCalled)
        Me.uegbpComplaintSearch.Controls.Add(Me.txtSearchPersonCalled)
        Me.uegbpComplaintSearch.Controls.Add(Me.lblSearchAddress)
        Me.uegbpComplaintSearch.Controls.Add(Me.txtSearchAddress)
        Me.uegbpComplaintSearch.Controls.Add(Me.lblNameSearch)
        Me.uegbpComplaintSearch.Controls.Add(Me.txtSearchName)
        Me.uegbpComplaintSearch.Controls.Add(Me.btnShowAll)
        Me.uegbpComplaintSearch.Controls.Add(Me.btnSearch)
        Me.uegbpComplaintSearch.Location = New System.Drawing.Point(-10000, -10000)
        Me.uegbpComplaintSearch.Name = "uegbpComplaintSearch"
        Me.uegbpComplaintSearch.Size = New System.Drawing.Size(279, 185)
        Me.uegbpComplaintSearch.TabIndex = 0
        Me.uegbpComplaintSearch.Visible = False
        '
        'lblSTelephone
        '
        Me.lblSTelephone.AutoSize = True
        Me.lblSTelephone.BackColor = System.Drawing.Color.Transparent
        Me.lblSTelephone.Location = New System.Drawing.Point(5, 123)
        Me.lblSTelephone.Name = "lblSTelephone"
        Me.lblSTelephone.Size = New System.Drawing.Size(57, 13)
        Me.lblSTelephone.TabIndex = 30
        Me.lblSTelephone.Text = "Telephone"
        '
        'txtSearchTelephone
        '
        Me.txtSearchTelephone.ForeColor = System.Drawing.Color.Black
        Me.txtSearchTelephone.Location = New System.Drawing.Point(83, 120)
        Me.txtSearchTelephone.MaxLength = 50
        Me.txtSearchTelephone.Name = "txtSearchTelephone"
        Me.txtSearchTelephone.Size = New System.Drawing.Size(175, 21)
        Me.txtSearchTelephone.TabIndex = 24
        '
        'lblSPersonCalled
        '
        Me.lblSPersonCalled.AutoSize = True
        Me.lblSPersonCalled.BackColor = System.Drawing.Color.Transparent
        Me.lblSPersonCalled.Location = New System.Drawing.Point(5, 88)
        Me.lblSPersonCalled.Name = "lblSPersonCalled"
        Me.lblSPersonCalled.Size = New System.Drawing.Size(72, 13)
        Me.lblSPersonCalled.TabIndex = 28
        Me.lblSPersonCalled.Text = "Person Called"
        '
        'txtSearchPersonCalled
        '
        Me.txtSearchPersonCalled.ForeColor = System.Drawing.Color.Black
        Me.txtSearchPersonCalled.Location = New System.Drawing.Point(83, 85)
        Me.txtSearchPersonCalled.MaxLength = 50
        Me.txtSearchPersonCalled.Name = "txtSearchPersonCalled"
        Me.txtSearchPersonCalled.Size = New System.Drawing.Size(175, 21)
        Me.txtSearchPersonCalled.TabIndex = 23
        '
        'lblSearchAddress
        '
        Me.lblSearchAddress.AutoSize = True
        Me.lblSearchAddress.BackColor = System.Drawing.Color.Transparent
        Me.lblSearchAddress.Location = New System.Drawing.Point(5, 53)
        Me.lblSearchAddress.Name = "lblSearchAddress"
        Me.lblSearchAddress.Size = New System.Drawing.Size(46, 13)
        Me.lblSearchAddress.TabIndex = 26
        Me.lblSearchAddress.Text = "Address"
        '
        'txtSearchAddress
        '
        Me.txtSearchAddress.ForeColor = System.Drawing.Color.Black
        Me.txtSearchAddress.Location = New System.Drawing.Point(83, 50)
        Me.txtSearchAddress.MaxLength = 50
        Me.txtSearchAddress.Name = "txtSearchAddress"
        Me.txtSearchAddress.Size = New System.Drawing.Size(175, 21)
        Me.txtSearchAddress.TabIndex = 22
        '
        'lblNameSearch
        '
        Me.lblNameSearch.AutoSize = True
        Me.lblNameSearch.BackColor = System.Drawing.Color.Transparent
        Me.lblNameSearch.Location = New System.Drawing.Point(5, 18)
        Me.lblNameSearch.Name = "lblNameSearch"
        Me.lblNameSearch.Size = New System.Drawing.Size(34, 13)
        Me.lblNameSearch.TabIndex = 24
        Me.lblNameSearch.Text = "Name"
        '
        'txtSearchName
        '
        Me.txtSearchName.ForeColor = System.Drawing.Color.Black
        Me.txtSearchName.Location = New System.Drawing.Point(83, 15)
        Me.txtSearchName.MaxLength = 50
        Me.txtSearchName.Name = "txtSearchName"
        Me.txtSearchName.Size = New System.Drawing.Size(175, 21)
        Me.txtSearchName.TabIndex = 21
        '
        'btnShowAll
        '
        Me.btnShowAll.Location = New System.Drawing.Point(183, 162)
        Me.btnShowAll.Name = "btnShowAll"
        Me.btnShowAll.Size = New System.Drawing.Size(75, 23)
        Me.btnShowAll.TabIndex = 26
        Me.btnShowAll.Text = "Show All"
        Me.btnShowAll.UseVisualStyleBackColor = True
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(83, 162)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(75, 23)
        Me.btnSearch.TabIndex = 25
        Me.btnSearch.Text = "Search"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'lblEnqTotal
        '
        Me.lblEnqTotal.AutoSize = True
        Me.lblEnqTotal.BackColor = System.Drawing.Color.Transparent
        Me.lblEnqTotal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEnqTotal.ForeColor = System.Drawing.Color.Red
        Me.lblEnqTotal.Location = New System.Drawing.Point(588, 276)
        Me.lblEnqTotal.Name = "lblEnqTotal"
        Me.lblEnqTotal.Size = New System.Drawing.Size(145, 13)
        Me.lblEnqTotal.TabIndex = 603
        Me.lblEnqTotal.Text = "Trial Version Total : 0/10"
        Me.lblEnqTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCapacity
        '
        Me.lblCapacity.AutoSize = True
        Me.lblCapacity.BackColor = System.Drawing.Color.Transparent
        Me.lblCapacity.Location = New System.Drawing.Point(414, 451)
        Me.lblCapacity.Name = "lblCapacity"
        Me.lblCapacity.Size = New System.Drawing.Size(49, 13)
        Me.lblCapacity.TabIndex = 605
        Me.lblCapacity.Text = "Capacity"
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.BackColor = System.Drawing.Color.Transparent
        Me.lblStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.ForeColor = System.Drawing.Color.Blue
        Me.lblStatus.Location = New System.Drawing.Point(12, 583)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(44, 13)
        Me.lblStatus.TabIndex = 606
        Me.lblStatus.Text = "Status"
        '
        'ugbDetails
        '
        Appearance32.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(177, Byte), Integer))
        Appearance32.BackColor2 = System.Drawing.Color.White
        Appearance32.BackGradientStyle = Infragistics.Win.GradientStyle.HorizontalWithTopReflection
        Me.ugbDetails.Appearance = Appearance32
        Me.ugbDetails.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RectangularAlternate
        Me.ugbDetails.Controls.Add(Me.lblDisplay)
        Me.ugbDetails.Controls.Add(Me.lblProDet)
        Me.ugbDetails.Controls.Add(Me.lblEmo)
        Me.ugbDetails.Dock = System.Windows.Forms.DockStyle.Top
        Appearance1.BackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ugbDetails.HeaderAppearance = Appearance1
        Me.ugbDetails.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded4
        Me.ugbDetails.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.BottomOutside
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
        Me.lblProDet.Location = New System.Drawing.Point(156, 11)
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
        Me.lblEmo.Size = New System.Drawing.Size(151, 32)
        Me.lblEmo.TabIndex = 664
        Me.lblEmo.Text = "Complaint"
        '
        'frmComplaint
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1028, 746)
        Me.Controls.Add(Me.ugbDetails)
        Me.Controls.Add(Me.uegbComplaintSearch)
        Me.Controls.Add(Me.lblGO)
        Me.Controls.Add(Me.btnRecordNo)
        Me.Controls.Add(Me.lblSolvedDetails)
        Me.Controls.Add(Me.lblAssignedDetails)
        Me.Controls.Add(Me.txtSolvedName)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.txtSolvedRemarks)
        Me.Controls.Add(Me.btnCusSearch)
        Me.Controls.Add(Me.txtSolvedDate)
        Me.Controls.Add(Me.lblWorkDone)
        Me.Controls.Add(Me.txtAssignName)
        Me.Controls.Add(Me.txtAssignedDate)
        Me.Controls.Add(Me.lblEnqTotal)
        Me.Controls.Add(Me.txtCapacity)
        Me.Controls.Add(Me.lblCapacity)
        Me.Controls.Add(Me.lblTelephoneNo)
        Me.Controls.Add(Me.btnChange)
        Me.Controls.Add(Me.btnRefCus)
        Me.Controls.Add(Me.btnAddCus)
        Me.Controls.Add(Me.btnRefreshCompType)
        Me.Controls.Add(Me.lblModel)
        Me.Controls.Add(Me.btnAddCompType)
        Me.Controls.Add(Me.lblEmail)
        Me.Controls.Add(Me.lblComplaintType)
        Me.Controls.Add(Me.lblCompDate)
        Me.Controls.Add(Me.lblFax)
        Me.Controls.Add(Me.lblSerialNo)
        Me.Controls.Add(Me.lblBrandName)
        Me.Controls.Add(Me.lblType)
        Me.Controls.Add(Me.lblBalanceDetails)
        Me.Controls.Add(Me.lblCardNote)
        Me.Controls.Add(Me.lblPendingRemarks)
        Me.Controls.Add(Me.lblCustomerNote)
        Me.Controls.Add(Me.lblWarrentyType)
        Me.Controls.Add(Me.lblExpiryDate)
        Me.Controls.Add(Me.lblCusAddress)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.lblPersonCalled)
        Me.Controls.Add(Me.lblCardNo)
        Me.Controls.Add(Me.lblComplaintDetails)
        Me.Controls.Add(Me.txtTelNo)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.txtCardNote)
        Me.Controls.Add(Me.lblComplaintNo)
        Me.Controls.Add(Me.txtCustomerNote)
        Me.Controls.Add(Me.txtFax)
        Me.Controls.Add(Me.txtModelNo)
        Me.Controls.Add(Me.txtPendingRemarks)
        Me.Controls.Add(Me.txtSerialNo)
        Me.Controls.Add(Me.txtBalance)
        Me.Controls.Add(Me.cboComplaintType)
        Me.Controls.Add(Me.txtBrandName)
        Me.Controls.Add(Me.txtPreCompNo)
        Me.Controls.Add(Me.txtType)
        Me.Controls.Add(Me.txtAddress)
        Me.Controls.Add(Me.txtCompDetails)
        Me.Controls.Add(Me.cboCustomer)
        Me.Controls.Add(Me.cboWarrentyType)
        Me.Controls.Add(Me.txtExpiryDate)
        Me.Controls.Add(Me.txtPersonCalled)
        Me.Controls.Add(Me.txtCardNo)
        Me.Controls.Add(Me.txtComplaintNo)
        Me.Controls.Add(Me.grdComplaint)
        Me.Controls.Add(Me.tsComplaint)
        Me.Controls.Add(Me.dtpComplaintDate)
        Me.Controls.Add(Me.lblpreviousComplaintDate)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Name = "frmComplaint"
        Me.ShowInTaskbar = False
        Me.Text = "Complaint"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.tsComplaint.ResumeLayout(False)
        Me.tsComplaint.PerformLayout()
        CType(Me.epComplaint, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdComplaint, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsComplaint.ResumeLayout(False)
        CType(Me.uegbComplaintSearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uegbComplaintSearch.ResumeLayout(False)
        Me.uegbpComplaintSearch.ResumeLayout(False)
        Me.uegbpComplaintSearch.PerformLayout()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbDetails.ResumeLayout(False)
        Me.ugbDetails.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
