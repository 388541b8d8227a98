Namespace Organizer
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmServiceSolved
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmServiceSolved))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.epServiceSolved = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.tsServiceSolved = New System.Windows.Forms.ToolStrip()
        Me.tsbNew = New System.Windows.Forms.ToolStripButton()
        Me.tssNew = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSave = New System.Windows.Forms.ToolStripButton()
        Me.tsbDelete = New System.Windows.Forms.ToolStripButton()
        Me.tsbPrint = New System.Windows.Forms.ToolStripButton()
        Me.tssDelete = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbCallSlip = New System.Windows.Forms.ToolStripButton()
        Me.tssSave = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbClose = New System.Windows.Forms.ToolStripButton()
        Me.btnSolved = New System.Windows.Forms.Button()
        Me.grdSolved = New System.Windows.Forms.DataGridView()
        Me.btnPending = New System.Windows.Forms.Button()
        Me.btnChangeTechnician = New System.Windows.Forms.Button()
        Me.uegbServiceSolved = New Infragistics.Win.Misc.UltraExpandableGroupBox()
        Me.uegbpServiceSolved = New Infragistics.Win.Misc.UltraExpandableGroupBoxPanel()
        Me.chkSelectedDate = New System.Windows.Forms.CheckBox()
        Me.chkbxComplaintSearch = New System.Windows.Forms.CheckBox()
        Me.lblServiceDate_Search = New System.Windows.Forms.Label()
        Me.lblEngineer = New System.Windows.Forms.Label()
        Me.cboEngineerSearch = New System.Windows.Forms.ComboBox()
        Me.dtpToDate_Search = New System.Windows.Forms.DateTimePicker()
        Me.lblSearchCustomerName = New System.Windows.Forms.Label()
        Me.txtSearchCustomerName = New System.Windows.Forms.TextBox()
        Me.lblSearchComplaintNo = New System.Windows.Forms.Label()
        Me.txtSearchCompNo = New System.Windows.Forms.TextBox()
        Me.lblSCardNo = New System.Windows.Forms.Label()
        Me.txtSeachCardNo = New System.Windows.Forms.TextBox()
        Me.btnShowAll = New System.Windows.Forms.Button()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.ugbDetails = New Infragistics.Win.Misc.UltraGroupBox()
        Me.lblDisplay = New System.Windows.Forms.Label()
        Me.lblProDet = New System.Windows.Forms.Label()
        Me.lblEmo = New System.Windows.Forms.Label()
        CType(Me.epServiceSolved, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tsServiceSolved.SuspendLayout()
        CType(Me.grdSolved, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uegbServiceSolved, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uegbServiceSolved.SuspendLayout()
        Me.uegbpServiceSolved.SuspendLayout()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbDetails.SuspendLayout()
        Me.SuspendLayout()
        '
        'epServiceSolved
        '
        Me.epServiceSolved.ContainerControl = Me
        '
        'tsServiceSolved
        '
        Me.tsServiceSolved.BackColor = System.Drawing.Color.White
        Me.tsServiceSolved.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsServiceSolved.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbNew, Me.tssNew, Me.tsbSave, Me.tsbDelete, Me.tsbPrint, Me.tssDelete, Me.tsbCallSlip, Me.tssSave, Me.tsbClose})
        Me.tsServiceSolved.Location = New System.Drawing.Point(0, 0)
        Me.tsServiceSolved.Name = "tsServiceSolved"
        Me.tsServiceSolved.Size = New System.Drawing.Size(1028, 36)
        Me.tsServiceSolved.TabIndex = 11
        Me.tsServiceSolved.Text = "Parameter"
        '
        'tsbNew
        '
        Me.tsbNew.Image = My.Resources.Resources._New
        Me.tsbNew.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNew.Name = "tsbNew"
        Me.tsbNew.Size = New System.Drawing.Size(32, 33)
        Me.tsbNew.Text = "New"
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
        Me.tsbSave.Image = My.Resources.Resources.Save
        Me.tsbSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSave.Name = "tsbSave"
        Me.tsbSave.Size = New System.Drawing.Size(35, 33)
        Me.tsbSave.Text = "Save"
        Me.tsbSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsbSave.Visible = False
        '
        'tsbDelete
        '
        Me.tsbDelete.Image = My.Resources.Resources.Delete
        Me.tsbDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDelete.Name = "tsbDelete"
        Me.tsbDelete.Size = New System.Drawing.Size(42, 33)
        Me.tsbDelete.Text = "Delete"
        Me.tsbDelete.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsbDelete.Visible = False
        '
        'tsbPrint
        '
        Me.tsbPrint.Image = CType(resources.GetObject("tsbPrint.Image"), System.Drawing.Image)
        Me.tsbPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPrint.Name = "tsbPrint"
        Me.tsbPrint.Size = New System.Drawing.Size(33, 33)
        Me.tsbPrint.Text = "Print"
        Me.tsbPrint.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsbPrint.Visible = False
        '
        'tssDelete
        '
        Me.tssDelete.Name = "tssDelete"
        Me.tssDelete.Size = New System.Drawing.Size(6, 36)
        Me.tssDelete.Visible = False
        '
        'tsbCallSlip
        '
        Me.tsbCallSlip.Image = My.Resources.Resources.printer
        Me.tsbCallSlip.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbCallSlip.Name = "tsbCallSlip"
        Me.tsbCallSlip.Size = New System.Drawing.Size(47, 33)
        Me.tsbCallSlip.Text = "Call Slip"
        Me.tsbCallSlip.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tssSave
        '
        Me.tssSave.Name = "tssSave"
        Me.tssSave.Size = New System.Drawing.Size(6, 36)
        Me.tssSave.Visible = False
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
        'btnSolved
        '
        Me.btnSolved.BackColor = System.Drawing.Color.Transparent
        Me.btnSolved.Location = New System.Drawing.Point(12, 120)
        Me.btnSolved.Name = "btnSolved"
        Me.btnSolved.Size = New System.Drawing.Size(120, 23)
        Me.btnSolved.TabIndex = 1
        Me.btnSolved.Text = "Solved"
        Me.btnSolved.UseVisualStyleBackColor = False
        '
        'grdSolved
        '
        Me.grdSolved.AllowUserToAddRows = False
        Me.grdSolved.AllowUserToDeleteRows = False
        Me.grdSolved.AllowUserToOrderColumns = True
        Me.grdSolved.AllowUserToResizeRows = False
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.grdSolved.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdSolved.BackgroundColor = System.Drawing.Color.White
        Me.grdSolved.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdSolved.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdSolved.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdSolved.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grdSolved.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdSolved.EnableHeadersVisualStyles = False
        Me.grdSolved.GridColor = System.Drawing.Color.Gray
        Me.grdSolved.Location = New System.Drawing.Point(136, 120)
        Me.grdSolved.MultiSelect = False
        Me.grdSolved.Name = "grdSolved"
        Me.grdSolved.ReadOnly = True
        Me.grdSolved.RowHeadersVisible = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        Me.grdSolved.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.grdSolved.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdSolved.Size = New System.Drawing.Size(568, 548)
        Me.grdSolved.TabIndex = 24
        Me.grdSolved.TabStop = False
        '
        'btnPending
        '
        Me.btnPending.BackColor = System.Drawing.Color.Transparent
        Me.btnPending.Location = New System.Drawing.Point(12, 160)
        Me.btnPending.Name = "btnPending"
        Me.btnPending.Size = New System.Drawing.Size(120, 23)
        Me.btnPending.TabIndex = 2
        Me.btnPending.Text = "Pending"
        Me.btnPending.UseVisualStyleBackColor = False
        '
        'btnChangeTechnician
        '
        Me.btnChangeTechnician.BackColor = System.Drawing.Color.Transparent
        Me.btnChangeTechnician.Location = New System.Drawing.Point(12, 203)
        Me.btnChangeTechnician.Name = "btnChangeTechnician"
        Me.btnChangeTechnician.Size = New System.Drawing.Size(120, 23)
        Me.btnChangeTechnician.TabIndex = 3
        Me.btnChangeTechnician.Text = "Change Technician"
        Me.btnChangeTechnician.UseVisualStyleBackColor = False
        '
        'uegbServiceSolved
        '
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.White
        Appearance1.BackGradientStyle = CType(2, Infragistics.Win.GradientStyle)
        Appearance1.BorderColor = System.Drawing.Color.Silver
        Me.uegbServiceSolved.Appearance = Appearance1
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.White
        Appearance2.BorderColor = System.Drawing.Color.Silver
        Me.uegbServiceSolved.ContentAreaAppearance = Appearance2
        Me.uegbServiceSolved.Controls.Add(Me.uegbpServiceSolved)
        Me.uegbServiceSolved.Expanded = False
        Me.uegbServiceSolved.ExpandedSize = New System.Drawing.Size(309, 302)
        Me.uegbServiceSolved.ExpansionIndicatorCollapsed = My.Resources.Resources.search
        Me.uegbServiceSolved.ExpansionIndicatorExpanded = My.Resources.Resources.search
        Appearance8.BackGradientStyle = CType(8, Infragistics.Win.GradientStyle)
        Appearance8.BorderColor = System.Drawing.Color.DarkGray
        Appearance8.ForeColor = System.Drawing.Color.Black
        Me.uegbServiceSolved.HeaderAppearance = Appearance8
        Me.uegbServiceSolved.HeaderBorderStyle = CType(15, Infragistics.Win.UIElementBorderStyle)
        Me.uegbServiceSolved.HeaderClickAction = CType(2, Infragistics.Win.Misc.GroupBoxHeaderClickAction)
        Appearance3.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        Appearance3.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        Appearance3.BackGradientStyle = CType(2, Infragistics.Win.GradientStyle)
        Appearance3.BorderColor = System.Drawing.Color.DarkGray
        Appearance3.FontData.BoldAsString = "False"
        Appearance3.ForeColor = System.Drawing.Color.White
        Me.uegbServiceSolved.HeaderCollapsedAppearance = Appearance3
        Appearance6.BackColor = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance6.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(117, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance6.BackGradientStyle = CType(13, Infragistics.Win.GradientStyle)
        Appearance6.BorderColor = System.Drawing.Color.DarkGray
        Appearance6.FontData.BoldAsString = "False"
        Appearance6.ForeColor = System.Drawing.Color.White
        Me.uegbServiceSolved.HeaderExpandedAppearance = Appearance6
        Appearance7.ForeColor = System.Drawing.Color.Gainsboro
        Me.uegbServiceSolved.HeaderHotTrackingAppearance = Appearance7
        Me.uegbServiceSolved.Location = New System.Drawing.Point(712, 121)
        Me.uegbServiceSolved.Name = "uegbServiceSolved"
        Me.uegbServiceSolved.Size = New System.Drawing.Size(309, 28)
        Me.uegbServiceSolved.TabIndex = 4
        Me.uegbServiceSolved.Text = "Search"
        Me.uegbServiceSolved.ViewStyle = CType(3, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'uegbpServiceSolved
        '
        Me.uegbpServiceSolved.Controls.Add(Me.chkSelectedDate)
        Me.uegbpServiceSolved.Controls.Add(Me.chkbxComplaintSearch)
        Me.uegbpServiceSolved.Controls.Add(Me.lblServiceDate_Search)
        Me.uegbpServiceSolved.Controls.Add(Me.lblEngineer)
        Me.uegbpServiceSolved.Controls.Add(Me.cboEngineerSearch)
        Me.uegbpServiceSolved.Controls.Add(Me.dtpToDate_Search)
        Me.uegbpServiceSolved.Controls.Add(Me.lblSearchCustomerName)
        Me.uegbpServiceSolved.Controls.Add(Me.txtSearchCustomerName)
        Me.uegbpServiceSolved.Controls.Add(Me.lblSearchComplaintNo)
        Me.uegbpServiceSolved.Controls.Add(Me.txtSearchCompNo)
        Me.uegbpServiceSolved.Controls.Add(Me.lblSCardNo)
        Me.uegbpServiceSolved.Controls.Add(Me.txtSeachCardNo)
        Me.uegbpServiceSolved.Controls.Add(Me.btnShowAll)
        Me.uegbpServiceSolved.Controls.Add(Me.btnSearch)
        Me.uegbpServiceSolved.Location = New System.Drawing.Point(-10000, -10000)
        Me.uegbpServiceSolved.Name = "uegbpServiceSolved"
        Me.uegbpServiceSolved.Size = New System.Drawing.Size(303, 232)
        Me.uegbpServiceSolved.TabIndex = 0
        Me.uegbpServiceSolved.Visible = False
        '
        'chkSelectedDate
        '
        Me.chkSelectedDate.AutoSize = True
        Me.chkSelectedDate.BackColor = System.Drawing.Color.Transparent
        Me.chkSelectedDate.Location = New System.Drawing.Point(194, 18)
        Me.chkSelectedDate.Name = "chkSelectedDate"
        Me.chkSelectedDate.Size = New System.Drawing.Size(67, 17)
        Me.chkSelectedDate.TabIndex = 6
        Me.chkSelectedDate.Text = "Selected"
        Me.chkSelectedDate.UseVisualStyleBackColor = False
        '
        'chkbxComplaintSearch
        '
        Me.chkbxComplaintSearch.AutoSize = True
        Me.chkbxComplaintSearch.BackColor = System.Drawing.Color.Transparent
        Me.chkbxComplaintSearch.ForeColor = System.Drawing.Color.Black
        Me.chkbxComplaintSearch.Location = New System.Drawing.Point(100, 190)
        Me.chkbxComplaintSearch.Name = "chkbxComplaintSearch"
        Me.chkbxComplaintSearch.Size = New System.Drawing.Size(132, 17)
        Me.chkbxComplaintSearch.TabIndex = 11
        Me.chkbxComplaintSearch.Text = "Show Only Complaints"
        Me.chkbxComplaintSearch.UseVisualStyleBackColor = False
        '
        'lblServiceDate_Search
        '
        Me.lblServiceDate_Search.AutoSize = True
        Me.lblServiceDate_Search.BackColor = System.Drawing.Color.Transparent
        Me.lblServiceDate_Search.ForeColor = System.Drawing.Color.Black
        Me.lblServiceDate_Search.Location = New System.Drawing.Point(11, 18)
        Me.lblServiceDate_Search.Name = "lblServiceDate_Search"
        Me.lblServiceDate_Search.Size = New System.Drawing.Size(58, 13)
        Me.lblServiceDate_Search.TabIndex = 33
        Me.lblServiceDate_Search.Text = "Pending till"
        '
        'lblEngineer
        '
        Me.lblEngineer.AutoSize = True
        Me.lblEngineer.BackColor = System.Drawing.Color.Transparent
        Me.lblEngineer.ForeColor = System.Drawing.Color.Black
        Me.lblEngineer.Location = New System.Drawing.Point(11, 53)
        Me.lblEngineer.Name = "lblEngineer"
        Me.lblEngineer.Size = New System.Drawing.Size(49, 13)
        Me.lblEngineer.TabIndex = 32
        Me.lblEngineer.Text = "Engineer"
        '
        'cboEngineerSearch
        '
        Me.cboEngineerSearch.FormattingEnabled = True
        Me.cboEngineerSearch.Location = New System.Drawing.Point(100, 50)
        Me.cboEngineerSearch.Name = "cboEngineerSearch"
        Me.cboEngineerSearch.Size = New System.Drawing.Size(175, 21)
        Me.cboEngineerSearch.TabIndex = 7
        '
        'dtpToDate_Search
        '
        Me.dtpToDate_Search.Checked = False
        Me.dtpToDate_Search.CustomFormat = ""
        Me.dtpToDate_Search.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpToDate_Search.Location = New System.Drawing.Point(100, 14)
        Me.dtpToDate_Search.Name = "dtpToDate_Search"
        Me.dtpToDate_Search.Size = New System.Drawing.Size(88, 21)
        Me.dtpToDate_Search.TabIndex = 5
        '
        'lblSearchCustomerName
        '
        Me.lblSearchCustomerName.AutoSize = True
        Me.lblSearchCustomerName.BackColor = System.Drawing.Color.Transparent
        Me.lblSearchCustomerName.ForeColor = System.Drawing.Color.Black
        Me.lblSearchCustomerName.Location = New System.Drawing.Point(11, 158)
        Me.lblSearchCustomerName.Name = "lblSearchCustomerName"
        Me.lblSearchCustomerName.Size = New System.Drawing.Size(83, 13)
        Me.lblSearchCustomerName.TabIndex = 28
        Me.lblSearchCustomerName.Text = "Customer Name"
        '
        'txtSearchCustomerName
        '
        Me.txtSearchCustomerName.Location = New System.Drawing.Point(100, 155)
        Me.txtSearchCustomerName.MaxLength = 50
        Me.txtSearchCustomerName.Name = "txtSearchCustomerName"
        Me.txtSearchCustomerName.Size = New System.Drawing.Size(175, 21)
        Me.txtSearchCustomerName.TabIndex = 10
        '
        'lblSearchComplaintNo
        '
        Me.lblSearchComplaintNo.AutoSize = True
        Me.lblSearchComplaintNo.BackColor = System.Drawing.Color.Transparent
        Me.lblSearchComplaintNo.ForeColor = System.Drawing.Color.Black
        Me.lblSearchComplaintNo.Location = New System.Drawing.Point(11, 123)
        Me.lblSearchComplaintNo.Name = "lblSearchComplaintNo"
        Me.lblSearchComplaintNo.Size = New System.Drawing.Size(74, 13)
        Me.lblSearchComplaintNo.TabIndex = 26
        Me.lblSearchComplaintNo.Text = "Complaint No."
        '
        'txtSearchCompNo
        '
        Me.txtSearchCompNo.Location = New System.Drawing.Point(100, 120)
        Me.txtSearchCompNo.MaxLength = 50
        Me.txtSearchCompNo.Name = "txtSearchCompNo"
        Me.txtSearchCompNo.Size = New System.Drawing.Size(175, 21)
        Me.txtSearchCompNo.TabIndex = 9
        '
        'lblSCardNo
        '
        Me.lblSCardNo.AutoSize = True
        Me.lblSCardNo.BackColor = System.Drawing.Color.Transparent
        Me.lblSCardNo.ForeColor = System.Drawing.Color.Black
        Me.lblSCardNo.Location = New System.Drawing.Point(11, 88)
        Me.lblSCardNo.Name = "lblSCardNo"
        Me.lblSCardNo.Size = New System.Drawing.Size(50, 13)
        Me.lblSCardNo.TabIndex = 24
        Me.lblSCardNo.Text = "Card No."
        '
        'txtSeachCardNo
        '
        Me.txtSeachCardNo.Location = New System.Drawing.Point(100, 85)
        Me.txtSeachCardNo.MaxLength = 50
        Me.txtSeachCardNo.Name = "txtSeachCardNo"
        Me.txtSeachCardNo.Size = New System.Drawing.Size(175, 21)
        Me.txtSeachCardNo.TabIndex = 8
        '
        'btnShowAll
        '
        Me.btnShowAll.Location = New System.Drawing.Point(200, 232)
        Me.btnShowAll.Name = "btnShowAll"
        Me.btnShowAll.Size = New System.Drawing.Size(75, 23)
        Me.btnShowAll.TabIndex = 13
        Me.btnShowAll.Text = "Show All"
        Me.btnShowAll.UseVisualStyleBackColor = True
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(100, 232)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(75, 23)
        Me.btnSearch.TabIndex = 12
        Me.btnSearch.Text = "Search"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'ugbDetails
        '
        Appearance4.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(177, Byte), Integer))
        Appearance4.BackColor2 = System.Drawing.Color.White
        Appearance4.BackGradientStyle = CType(14, Infragistics.Win.GradientStyle)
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
        Me.lblProDet.Location = New System.Drawing.Point(214, 11)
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
        Me.lblEmo.Size = New System.Drawing.Size(214, 32)
        Me.lblEmo.TabIndex = 664
        Me.lblEmo.Text = "Service Solved"
        '
        'frmServiceSolved
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1028, 746)
        Me.Controls.Add(Me.ugbDetails)
        Me.Controls.Add(Me.uegbServiceSolved)
        Me.Controls.Add(Me.btnChangeTechnician)
        Me.Controls.Add(Me.btnPending)
        Me.Controls.Add(Me.btnSolved)
        Me.Controls.Add(Me.grdSolved)
        Me.Controls.Add(Me.tsServiceSolved)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Name = "frmServiceSolved"
        Me.ShowInTaskbar = False
        Me.Text = "Service Solved"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.epServiceSolved, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tsServiceSolved.ResumeLayout(False)
        Me.tsServiceSolved.PerformLayout()
        CType(Me.grdSolved, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uegbServiceSolved, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uegbServiceSolved.ResumeLayout(False)
        Me.uegbpServiceSolved.ResumeLayout(False)
        Me.uegbpServiceSolved.PerformLayout()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbDetails.ResumeLayout(False)
        Me.ugbDetails.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents epServiceSolved As System.Windows.Forms.ErrorProvider
    Friend WithEvents tsServiceSolved As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssNew As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssDelete As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbCallSlip As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssSave As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnSolved As System.Windows.Forms.Button
    Friend WithEvents grdSolved As System.Windows.Forms.DataGridView
    Friend WithEvents btnPending As System.Windows.Forms.Button
    Friend WithEvents btnChangeTechnician As System.Windows.Forms.Button
    Friend WithEvents uegbServiceSolved As Infragistics.Win.Misc.UltraExpandableGroupBox
    Friend WithEvents uegbpServiceSolved As Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
    Friend WithEvents chkbxComplaintSearch As System.Windows.Forms.CheckBox
    Friend WithEvents lblServiceDate_Search As System.Windows.Forms.Label
    Friend WithEvents lblEngineer As System.Windows.Forms.Label
    Friend WithEvents cboEngineerSearch As System.Windows.Forms.ComboBox
    Friend WithEvents dtpToDate_Search As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblSearchCustomerName As System.Windows.Forms.Label
    Friend WithEvents txtSearchCustomerName As System.Windows.Forms.TextBox
    Friend WithEvents lblSearchComplaintNo As System.Windows.Forms.Label
    Friend WithEvents txtSearchCompNo As System.Windows.Forms.TextBox
    Friend WithEvents lblSCardNo As System.Windows.Forms.Label
    Friend WithEvents txtSeachCardNo As System.Windows.Forms.TextBox
    Friend WithEvents btnShowAll As System.Windows.Forms.Button
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents chkSelectedDate As System.Windows.Forms.CheckBox
    Friend WithEvents ugbDetails As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lblDisplay As System.Windows.Forms.Label
    Friend WithEvents lblProDet As System.Windows.Forms.Label
    Friend WithEvents lblEmo As System.Windows.Forms.Label
End Class
End Namespace
