Namespace Organizer
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmServiceAssign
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmServiceAssign))
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.epServiceAssign = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.tsServiceAssign = New System.Windows.Forms.ToolStrip
        Me.tsbNew = New System.Windows.Forms.ToolStripButton
        Me.tssNew = New System.Windows.Forms.ToolStripSeparator
        Me.tsbSave = New System.Windows.Forms.ToolStripButton
        Me.tsbDelete = New System.Windows.Forms.ToolStripButton
        Me.tsbPrint = New System.Windows.Forms.ToolStripButton
        Me.tssDelete = New System.Windows.Forms.ToolStripSeparator
        Me.tsbExcel = New System.Windows.Forms.ToolStripButton
        Me.tssSave = New System.Windows.Forms.ToolStripSeparator
        Me.tsbClose = New System.Windows.Forms.ToolStripButton
        Me.grdAssign = New System.Windows.Forms.DataGridView
        Me.btnAssign = New System.Windows.Forms.Button
        Me.uegbServiceAssign = New Infragistics.Win.Misc.UltraExpandableGroupBox
        Me.uegbpServiceSearch = New Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
        Me.chkbxComplaintSearch = New System.Windows.Forms.CheckBox
        Me.lblToSearch = New System.Windows.Forms.Label
        Me.lblServiceDate_Search = New System.Windows.Forms.Label
        Me.lblRegionSearch = New System.Windows.Forms.Label
        Me.cboRegionSearch = New System.Windows.Forms.ComboBox
        Me.dtpToDate_Search = New System.Windows.Forms.DateTimePicker
        Me.dtpFromDate_Search = New System.Windows.Forms.DateTimePicker
        Me.lblSearchCustomerName = New System.Windows.Forms.Label
        Me.txtSearchCustomerName = New System.Windows.Forms.TextBox
        Me.lblSearchComplaintNo = New System.Windows.Forms.Label
        Me.txtSearchCompNo = New System.Windows.Forms.TextBox
        Me.lblSCardNo = New System.Windows.Forms.Label
        Me.txtSeachCardNo = New System.Windows.Forms.TextBox
        Me.btnShowAll = New System.Windows.Forms.Button
        Me.btnSearch = New System.Windows.Forms.Button
        Me.ugbDetails = New Infragistics.Win.Misc.UltraGroupBox
        Me.lblDisplay = New System.Windows.Forms.Label
        Me.lblProDet = New System.Windows.Forms.Label
        Me.lblEmo = New System.Windows.Forms.Label
        CType(Me.epServiceAssign, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tsServiceAssign.SuspendLayout()
        CType(Me.grdAssign, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uegbServiceAssign, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uegbServiceAssign.SuspendLayout()
        Me.uegbpServiceSearch.SuspendLayout()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbDetails.SuspendLayout()
        Me.SuspendLayout()
        '
        'epServiceAssign
        '
        Me.epServiceAssign.ContainerControl = Me
        '
        'tsServiceAssign
        '
        Me.tsServiceAssign.BackColor = System.Drawing.Color.White
        Me.tsServiceAssign.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsServiceAssign.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbNew, Me.tssNew, Me.tsbSave, Me.tsbDelete, Me.tsbPrint, Me.tssDelete, Me.tsbExcel, Me.tssSave, Me.tsbClose})
        Me.tsServiceAssign.Location = New System.Drawing.Point(0, 0)
        Me.tsServiceAssign.Name = "tsServiceAssign"
        Me.tsServiceAssign.Size = New System.Drawing.Size(1028, 36)
        Me.tsServiceAssign.TabIndex = 10
        Me.tsServiceAssign.Text = "Parameter"
        '
        'tsbNew
        '
        Me.tsbNew.Image = My.Resources._New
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
        Me.tsbSave.Image = My.Resources.Save
        Me.tsbSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSave.Name = "tsbSave"
        Me.tsbSave.Size = New System.Drawing.Size(35, 33)
        Me.tsbSave.Text = "Save"
        Me.tsbSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsbSave.Visible = False
        '
        'tsbDelete
        '
        Me.tsbDelete.Image = My.Resources.Delete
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
        'tsbExcel
        '
        Me.tsbExcel.Image = My.Resources.excel
        Me.tsbExcel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbExcel.Name = "tsbExcel"
        Me.tsbExcel.Size = New System.Drawing.Size(36, 33)
        Me.tsbExcel.Text = "Excel"
        Me.tsbExcel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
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
        Me.tsbClose.Image = My.Resources.Close
        Me.tsbClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbClose.Name = "tsbClose"
        Me.tsbClose.Size = New System.Drawing.Size(37, 33)
        Me.tsbClose.Text = "Close"
        Me.tsbClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'grdAssign
        '
        Me.grdAssign.AllowUserToAddRows = False
        Me.grdAssign.AllowUserToDeleteRows = False
        Me.grdAssign.AllowUserToOrderColumns = True
        Me.grdAssign.AllowUserToResizeRows = False
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        Me.grdAssign.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.grdAssign.BackgroundColor = System.Drawing.Color.White
        Me.grdAssign.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdAssign.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdAssign.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdAssign.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.grdAssign.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdAssign.EnableHeadersVisualStyles = False
        Me.grdAssign.GridColor = System.Drawing.Color.Gray
        Me.grdAssign.Location = New System.Drawing.Point(90, 120)
        Me.grdAssign.MultiSelect = False
        Me.grdAssign.Name = "grdAssign"
        Me.grdAssign.ReadOnly = True
        Me.grdAssign.RowHeadersVisible = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        Me.grdAssign.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.grdAssign.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdAssign.Size = New System.Drawing.Size(608, 548)
        Me.grdAssign.StandardTab = True
        Me.grdAssign.TabIndex = 0
        Me.grdAssign.TabStop = False
        '
        'btnAssign
        '
        Me.btnAssign.BackColor = System.Drawing.Color.Transparent
        Me.btnAssign.Location = New System.Drawing.Point(9, 120)
        Me.btnAssign.Name = "btnAssign"
        Me.btnAssign.Size = New System.Drawing.Size(75, 23)
        Me.btnAssign.TabIndex = 1
        Me.btnAssign.Text = "Assign"
        Me.btnAssign.UseVisualStyleBackColor = False
        '
        'uegbServiceAssign
        '
        Appearance9.BackColor = System.Drawing.Color.White
        Appearance9.BackColor2 = System.Drawing.Color.White
        Appearance9.BackGradientStyle = CType(2, Infragistics.Win.GradientStyle)
        Appearance9.BorderColor = System.Drawing.Color.Silver
        Me.uegbServiceAssign.Appearance = Appearance9
        Appearance10.BackColor = System.Drawing.Color.White
        Appearance10.BackColor2 = System.Drawing.Color.White
        Appearance10.BorderColor = System.Drawing.Color.Silver
        Me.uegbServiceAssign.ContentAreaAppearance = Appearance10
        Me.uegbServiceAssign.Controls.Add(Me.uegbpServiceSearch)
        Me.uegbServiceAssign.Expanded = False
        Me.uegbServiceAssign.ExpandedSize = New System.Drawing.Size(309, 302)
        Me.uegbServiceAssign.ExpansionIndicatorCollapsed = My.Resources.search
        Me.uegbServiceAssign.ExpansionIndicatorExpanded = My.Resources.search
        Appearance4.BackGradientStyle = CType(8, Infragistics.Win.GradientStyle)
        Appearance4.BorderColor = System.Drawing.Color.DarkGray
        Appearance4.ForeColor = System.Drawing.Color.Black
        Me.uegbServiceAssign.HeaderAppearance = Appearance4
        Me.uegbServiceAssign.HeaderBorderStyle = CType(15, Infragistics.Win.UIElementBorderStyle)
        Me.uegbServiceAssign.HeaderClickAction = Infragistics.Win.Misc.GroupBoxHeaderClickAction.ToggleExpansion
        Appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        Appearance2.BackGradientStyle = CType(2, Infragistics.Win.GradientStyle)
        Appearance2.BorderColor = System.Drawing.Color.DarkGray
        Appearance2.FontData.BoldAsString = "False"
        Appearance2.ForeColor = System.Drawing.Color.White
        Me.uegbServiceAssign.HeaderCollapsedAppearance = Appearance2
        Appearance5.BackColor = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance5.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(117, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance5.BackGradientStyle = CType(13, Infragistics.Win.GradientStyle)
        Appearance5.BorderColor = System.Drawing.Color.DarkGray
        Appearance5.FontData.BoldAsString = "False"
        Appearance5.ForeColor = System.Drawing.Color.White
        Me.uegbServiceAssign.HeaderExpandedAppearance = Appearance5
        Appearance1.ForeColor = System.Drawing.Color.Gainsboro
        Me.uegbServiceAssign.HeaderHotTrackingAppearance = Appearance1
        Me.uegbServiceAssign.Location = New System.Drawing.Point(707, 120)
        Me.uegbServiceAssign.Name = "uegbServiceAssign"
        Me.uegbServiceAssign.Size = New System.Drawing.Size(309, 28)
        Me.uegbServiceAssign.TabIndex = 3
        Me.uegbServiceAssign.Text = "Search"
        Me.uegbServiceAssign.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'uegbpServiceSearch
        '
        Me.uegbpServiceSearch.Controls.Add(Me.chkbxComplaintSearch)
        Me.uegbpServiceSearch.Controls.Add(Me.lblToSearch)
        Me.uegbpServiceSearch.Controls.Add(Me.lblServiceDate_Search)
        Me.uegbpServiceSearch.Controls.Add(Me.lblRegionSearch)
        Me.uegbpServiceSearch.Controls.Add(Me.cboRegionSearch)
        Me.uegbpServiceSearch.Controls.Add(Me.dtpToDate_Search)
        Me.uegbpServiceSearch.Controls.Add(Me.dtpFromDate_Search)
        Me.uegbpServiceSearch.Controls.Add(Me.lblSearchCustomerName)
        Me.uegbpServiceSearch.Controls.Add(Me.txtSearchCustomerName)
        Me.uegbpServiceSearch.Controls.Add(Me.lblSearchComplaintNo)
        Me.uegbpServiceSearch.Controls.Add(Me.txtSearchCompNo)
        Me.uegbpServiceSearch.Controls.Add(Me.lblSCardNo)
        Me.uegbpServiceSearch.Controls.Add(Me.txtSeachCardNo)
        Me.uegbpServiceSearch.Controls.Add(Me.btnShowAll)
        Me.uegbpServiceSearch.Controls.Add(Me.btnSearch)
        Me.uegbpServiceSearch.Location = New System.Drawing.Point(-10000, -10000)
        Me.uegbpServiceSearch.Name = "uegbpServiceSearch"
        Me.uegbpServiceSearch.Size = New System.Drawing.Size(303, 277)
        Me.uegbpServiceSearch.TabIndex = 0
        Me.uegbpServiceSearch.Visible = False
        '
        'chkbxComplaintSearch
        '
        Me.chkbxComplaintSearch.AutoSize = True
        Me.chkbxComplaintSearch.BackColor = System.Drawing.Color.Transparent
        Me.chkbxComplaintSearch.Location = New System.Drawing.Point(100, 190)
        Me.chkbxComplaintSearch.Name = "chkbxComplaintSearch"
        Me.chkbxComplaintSearch.Size = New System.Drawing.Size(132, 17)
        Me.chkbxComplaintSearch.TabIndex = 10
        Me.chkbxComplaintSearch.Text = "Show Only Complaints"
        Me.chkbxComplaintSearch.UseVisualStyleBackColor = False
        '
        'lblToSearch
        '
        Me.lblToSearch.AutoSize = True
        Me.lblToSearch.BackColor = System.Drawing.Color.Transparent
        Me.lblToSearch.Location = New System.Drawing.Point(174, 18)
        Me.lblToSearch.Name = "lblToSearch"
        Me.lblToSearch.Size = New System.Drawing.Size(19, 13)
        Me.lblToSearch.TabIndex = 34
        Me.lblToSearch.Text = "To"
        '
        'lblServiceDate_Search
        '
        Me.lblServiceDate_Search.AutoSize = True
        Me.lblServiceDate_Search.BackColor = System.Drawing.Color.Transparent
        Me.lblServiceDate_Search.Location = New System.Drawing.Point(3, 18)
        Me.lblServiceDate_Search.Name = "lblServiceDate_Search"
        Me.lblServiceDate_Search.Size = New System.Drawing.Size(68, 13)
        Me.lblServiceDate_Search.TabIndex = 33
        Me.lblServiceDate_Search.Text = "Service Date"
        '
        'lblRegionSearch
        '
        Me.lblRegionSearch.AutoSize = True
        Me.lblRegionSearch.BackColor = System.Drawing.Color.Transparent
        Me.lblRegionSearch.Location = New System.Drawing.Point(3, 158)
        Me.lblRegionSearch.Name = "lblRegionSearch"
        Me.lblRegionSearch.Size = New System.Drawing.Size(40, 13)
        Me.lblRegionSearch.TabIndex = 32
        Me.lblRegionSearch.Text = "Region"
        '
        'cboRegionSearch
        '
        Me.cboRegionSearch.FormattingEnabled = True
        Me.cboRegionSearch.Location = New System.Drawing.Point(100, 155)
        Me.cboRegionSearch.Name = "cboRegionSearch"
        Me.cboRegionSearch.Size = New System.Drawing.Size(175, 21)
        Me.cboRegionSearch.TabIndex = 9
        '
        'dtpToDate_Search
        '
        Me.dtpToDate_Search.Checked = False
        Me.dtpToDate_Search.CustomFormat = ""
        Me.dtpToDate_Search.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpToDate_Search.Location = New System.Drawing.Point(196, 14)
        Me.dtpToDate_Search.Name = "dtpToDate_Search"
        Me.dtpToDate_Search.Size = New System.Drawing.Size(79, 21)
        Me.dtpToDate_Search.TabIndex = 5
        '
        'dtpFromDate_Search
        '
        Me.dtpFromDate_Search.Checked = False
        Me.dtpFromDate_Search.CustomFormat = ""
        Me.dtpFromDate_Search.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFromDate_Search.Location = New System.Drawing.Point(77, 14)
        Me.dtpFromDate_Search.Name = "dtpFromDate_Search"
        Me.dtpFromDate_Search.ShowCheckBox = True
        Me.dtpFromDate_Search.Size = New System.Drawing.Size(92, 21)
        Me.dtpFromDate_Search.TabIndex = 4
        '
        'lblSearchCustomerName
        '
        Me.lblSearchCustomerName.AutoSize = True
        Me.lblSearchCustomerName.BackColor = System.Drawing.Color.Transparent
        Me.lblSearchCustomerName.Location = New System.Drawing.Point(3, 123)
        Me.lblSearchCustomerName.Name = "lblSearchCustomerName"
        Me.lblSearchCustomerName.Size = New System.Drawing.Size(83, 13)
        Me.lblSearchCustomerName.TabIndex = 28
        Me.lblSearchCustomerName.Text = "Customer Name"
        '
        'txtSearchCustomerName
        '
        Me.txtSearchCustomerName.ForeColor = System.Drawing.Color.Black
        Me.txtSearchCustomerName.Location = New System.Drawing.Point(100, 120)
        Me.txtSearchCustomerName.MaxLength = 50
        Me.txtSearchCustomerName.Name = "txtSearchCustomerName"
        Me.txtSearchCustomerName.Size = New System.Drawing.Size(175, 21)
        Me.txtSearchCustomerName.TabIndex = 8
        '
        'lblSearchComplaintNo
        '
        Me.lblSearchComplaintNo.AutoSize = True
        Me.lblSearchComplaintNo.BackColor = System.Drawing.Color.Transparent
        Me.lblSearchComplaintNo.Location = New System.Drawing.Point(3, 88)
        Me.lblSearchComplaintNo.Name = "lblSearchComplaintNo"
        Me.lblSearchComplaintNo.Size = New System.Drawing.Size(74, 13)
        Me.lblSearchComplaintNo.TabIndex = 26
        Me.lblSearchComplaintNo.Text = "Complaint No."
        '
        'txtSearchCompNo
        '
        Me.txtSearchCompNo.ForeColor = System.Drawing.Color.Black
        Me.txtSearchCompNo.Location = New System.Drawing.Point(100, 85)
        Me.txtSearchCompNo.MaxLength = 50
        Me.txtSearchCompNo.Name = "txtSearchCompNo"
        Me.txtSearchCompNo.Size = New System.Drawing.Size(175, 21)
        Me.txtSearchCompNo.TabIndex = 7
        '
        'lblSCardNo
        '
        Me.lblSCardNo.AutoSize = True
        Me.lblSCardNo.BackColor = System.Drawing.Color.Transparent
        Me.lblSCardNo.Location = New System.Drawing.Point(3, 53)
        Me.lblSCardNo.Name = "lblSCardNo"
        Me.lblSCardNo.Size = New System.Drawing.Size(50, 13)
        Me.lblSCardNo.TabIndex = 24
        Me.lblSCardNo.Text = "Card No."
        '
        'txtSeachCardNo
        '
        Me.txtSeachCardNo.ForeColor = System.Drawing.Color.Black
        Me.txtSeachCardNo.Location = New System.Drawing.Point(100, 50)
        Me.txtSeachCardNo.MaxLength = 50
        Me.txtSeachCardNo.Name = "txtSeachCardNo"
        Me.txtSeachCardNo.Size = New System.Drawing.Size(175, 21)
        Me.txtSeachCardNo.TabIndex = 6
        '
        'btnShowAll
        '
        Me.btnShowAll.Location = New System.Drawing.Point(200, 232)
        Me.btnShowAll.Name = "btnShowAll"
        Me.btnShowAll.Size = New System.Drawing.Size(75, 23)
        Me.btnShowAll.TabIndex = 12
        Me.btnShowAll.Text = "Show All"
        Me.btnShowAll.UseVisualStyleBackColor = True
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(100, 232)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(75, 23)
        Me.btnSearch.TabIndex = 11
        Me.btnSearch.Text = "Search"
        Me.btnSearch.UseVisualStyleBackColor = True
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
        Appearance3.BackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ugbDetails.HeaderAppearance = Appearance3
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
        Me.lblProDet.Location = New System.Drawing.Point(210, 11)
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
        Me.lblEmo.Size = New System.Drawing.Size(211, 32)
        Me.lblEmo.TabIndex = 664
        Me.lblEmo.Text = "Service Assign"
        '
        'frmServiceAssign
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1028, 746)
        Me.Controls.Add(Me.ugbDetails)
        Me.Controls.Add(Me.uegbServiceAssign)
        Me.Controls.Add(Me.btnAssign)
        Me.Controls.Add(Me.grdAssign)
        Me.Controls.Add(Me.tsServiceAssign)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Name = "frmServiceAssign"
        Me.ShowInTaskbar = False
        Me.Text = "Service Assign"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.epServiceAssign, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tsServiceAssign.ResumeLayout(False)
        Me.tsServiceAssign.PerformLayout()
        CType(Me.grdAssign, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uegbServiceAssign, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uegbServiceAssign.ResumeLayout(False)
        Me.uegbpServiceSearch.ResumeLayout(False)
        Me.uegbpServiceSearch.PerformLayout()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbDetails.ResumeLayout(False)
        Me.ugbDetails.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents epServiceAssign As System.Windows.Forms.ErrorProvider
    Friend WithEvents tsServiceAssign As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssNew As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssDelete As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbExcel As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssSave As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents grdAssign As System.Windows.Forms.DataGridView
    Friend WithEvents btnAssign As System.Windows.Forms.Button
    Friend WithEvents uegbServiceAssign As Infragistics.Win.Misc.UltraExpandableGroupBox
    Friend WithEvents uegbpServiceSearch As Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
    Friend WithEvents lblSearchCustomerName As System.Windows.Forms.Label
    Friend WithEvents txtSearchCustomerName As System.Windows.Forms.TextBox
    Friend WithEvents lblSearchComplaintNo As System.Windows.Forms.Label
    Friend WithEvents txtSearchCompNo As System.Windows.Forms.TextBox
    Friend WithEvents lblSCardNo As System.Windows.Forms.Label
    Friend WithEvents txtSeachCardNo As System.Windows.Forms.TextBox
    Friend WithEvents btnShowAll As System.Windows.Forms.Button
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents dtpFromDate_Search As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpToDate_Search As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblServiceDate_Search As System.Windows.Forms.Label
    Friend WithEvents lblRegionSearch As System.Windows.Forms.Label
    Friend WithEvents cboRegionSearch As System.Windows.Forms.ComboBox
    Friend WithEvents lblToSearch As System.Windows.Forms.Label
    Friend WithEvents chkbxComplaintSearch As System.Windows.Forms.CheckBox
    Friend WithEvents ugbDetails As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lblDisplay As System.Windows.Forms.Label
    Friend WithEvents lblProDet As System.Windows.Forms.Label
    Friend WithEvents lblEmo As System.Windows.Forms.Label
End Class
End Namespace
