Namespace Organizer
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProduct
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
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.tsProduct = New System.Windows.Forms.ToolStrip
        Me.tsbNew = New System.Windows.Forms.ToolStripButton
        Me.tssNew = New System.Windows.Forms.ToolStripSeparator
        Me.tsbSave = New System.Windows.Forms.ToolStripButton
        Me.tssSave = New System.Windows.Forms.ToolStripSeparator
        Me.tsbDelete = New System.Windows.Forms.ToolStripButton
        Me.tssDelete = New System.Windows.Forms.ToolStripSeparator
        Me.tsbClose = New System.Windows.Forms.ToolStripButton
        Me.grdProduct = New System.Windows.Forms.DataGridView
        Me.epProduct = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.ttProduct = New System.Windows.Forms.ToolTip(Me.components)
        Me.ugbDetails = New Infragistics.Win.Misc.UltraGroupBox
        Me.lblDisplay = New System.Windows.Forms.Label
        Me.lblProDet = New System.Windows.Forms.Label
        Me.lblHead = New System.Windows.Forms.Label
        Me.uegbProductSearch = New Infragistics.Win.Misc.UltraExpandableGroupBox
        Me.uegbpProduct = New Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
        Me.btnShowAll = New System.Windows.Forms.Button
        Me.btnSearch = New System.Windows.Forms.Button
        Me.txtSearchName = New System.Windows.Forms.TextBox
        Me.lblNameSearch = New System.Windows.Forms.Label
        Me.ugbGeneral = New Infragistics.Win.Misc.UltraGroupBox
        Me.txtName = New System.Windows.Forms.TextBox
        Me.lblProName = New System.Windows.Forms.Label
        Me.cboPCompany = New System.Windows.Forms.ComboBox
        Me.lblPCompany = New System.Windows.Forms.Label
        Me.cboCapacity = New System.Windows.Forms.ComboBox
        Me.lblCapacity = New System.Windows.Forms.Label
        Me.cboStockType = New System.Windows.Forms.ComboBox
        Me.lblStockType = New System.Windows.Forms.Label
        Me.chkIsActive = New System.Windows.Forms.CheckBox
        Me.txtWarranty = New System.Windows.Forms.TextBox
        Me.lblWarranty = New System.Windows.Forms.Label
        Me.txtStreetPrice = New System.Windows.Forms.TextBox
        Me.lblStreetPrice = New System.Windows.Forms.Label
        Me.txtServiceCharges = New System.Windows.Forms.TextBox
        Me.lblServiceCharges = New System.Windows.Forms.Label
        Me.chkGenerateCard = New System.Windows.Forms.CheckBox
        Me.chkPMService = New System.Windows.Forms.CheckBox
        Me.tsProduct.SuspendLayout()
        CType(Me.grdProduct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.epProduct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbDetails.SuspendLayout()
        CType(Me.uegbProductSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uegbProductSearch.SuspendLayout()
        Me.uegbpProduct.SuspendLayout()
        CType(Me.ugbGeneral, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbGeneral.SuspendLayout()
        Me.SuspendLayout()
        '
        'tsProduct
        '
        Me.tsProduct.BackColor = System.Drawing.Color.White
        Me.tsProduct.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsProduct.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbNew, Me.tssNew, Me.tsbSave, Me.tssSave, Me.tsbDelete, Me.tssDelete, Me.tsbClose})
        Me.tsProduct.Location = New System.Drawing.Point(0, 0)
        Me.tsProduct.Name = "tsProduct"
        Me.tsProduct.Size = New System.Drawing.Size(1028, 36)
        Me.tsProduct.TabIndex = 0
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
        'grdProduct
        '
        Me.grdProduct.AllowUserToAddRows = False
        Me.grdProduct.AllowUserToDeleteRows = False
        Me.grdProduct.AllowUserToOrderColumns = True
        Me.grdProduct.AllowUserToResizeRows = False
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.grdProduct.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdProduct.BackgroundColor = System.Drawing.Color.White
        Me.grdProduct.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdProduct.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdProduct.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdProduct.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grdProduct.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdProduct.EnableHeadersVisualStyles = False
        Me.grdProduct.GridColor = System.Drawing.Color.Gray
        Me.grdProduct.Location = New System.Drawing.Point(15, 120)
        Me.grdProduct.MultiSelect = False
        Me.grdProduct.Name = "grdProduct"
        Me.grdProduct.ReadOnly = True
        Me.grdProduct.RowHeadersVisible = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        Me.grdProduct.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.grdProduct.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdProduct.Size = New System.Drawing.Size(661, 275)
        Me.grdProduct.StandardTab = True
        Me.grdProduct.TabIndex = 1
        Me.grdProduct.TabStop = False
        '
        'epProduct
        '
        Me.epProduct.ContainerControl = Me
        '
        'ugbDetails
        '
        Appearance1.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(177, Byte), Integer))
        Appearance1.BackColor2 = System.Drawing.Color.White
        Appearance1.BackGradientStyle = CType(14, Infragistics.Win.GradientStyle)
        Me.ugbDetails.Appearance = Appearance1
        Me.ugbDetails.BorderStyle = CType(4, Infragistics.Win.Misc.GroupBoxBorderStyle)
        Me.ugbDetails.Controls.Add(Me.lblDisplay)
        Me.ugbDetails.Controls.Add(Me.lblProDet)
        Me.ugbDetails.Controls.Add(Me.lblHead)
        Me.ugbDetails.Dock = System.Windows.Forms.DockStyle.Top
        Appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ugbDetails.HeaderAppearance = Appearance2
        Me.ugbDetails.HeaderBorderStyle = CType(10, Infragistics.Win.UIElementBorderStyle)
        Me.ugbDetails.HeaderPosition = CType(9, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.ugbDetails.Location = New System.Drawing.Point(0, 36)
        Me.ugbDetails.Name = "ugbDetails"
        Me.ugbDetails.Size = New System.Drawing.Size(1028, 58)
        Me.ugbDetails.TabIndex = 1003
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
        'lblHead
        '
        Me.lblHead.AutoSize = True
        Me.lblHead.BackColor = System.Drawing.Color.Transparent
        Me.lblHead.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHead.ForeColor = System.Drawing.Color.Black
        Me.lblHead.Location = New System.Drawing.Point(9, 11)
        Me.lblHead.Name = "lblHead"
        Me.lblHead.Size = New System.Drawing.Size(130, 32)
        Me.lblHead.TabIndex = 664
        Me.lblHead.Text = "Product"
        '
        'lblProDet
        '
        Me.lblProDet.AutoSize = True
        Me.lblProDet.BackColor = System.Drawing.Color.Transparent
        Me.lblProDet.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProDet.ForeColor = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblProDet.Location = New System.Drawing.Point(133, 11)
        Me.lblProDet.Name = "lblProDet"
        Me.lblProDet.Size = New System.Drawing.Size(62, 32)
        Me.lblProDet.TabIndex = 670
        Me.lblProDet.Text = "List"
        '
        'uegbProductSearch
        '
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BorderColor = System.Drawing.Color.Silver
        Me.uegbProductSearch.ContentAreaAppearance = Appearance3
        Me.uegbProductSearch.Controls.Add(Me.uegbpProduct)
        Me.uegbProductSearch.Expanded = False
        Me.uegbProductSearch.ExpandedSize = New System.Drawing.Size(285, 122)
        Me.uegbProductSearch.ExpansionIndicatorCollapsed = My.Resources.Resources.search
        Me.uegbProductSearch.ExpansionIndicatorExpanded = My.Resources.Resources.search
        Appearance4.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        Appearance4.ForeColor = System.Drawing.Color.White
        Me.uegbProductSearch.HeaderCollapsedAppearance = Appearance4
        Appearance5.BackColor = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance5.ForeColor = System.Drawing.Color.White
        Me.uegbProductSearch.HeaderExpandedAppearance = Appearance5
        Me.uegbProductSearch.HeaderClickAction = Infragistics.Win.Misc.GroupBoxHeaderClickAction.ToggleExpansion
        Me.uegbProductSearch.Location = New System.Drawing.Point(684, 120)
        Me.uegbProductSearch.Name = "uegbProductSearch"
        Me.uegbProductSearch.Size = New System.Drawing.Size(285, 28)
        Me.uegbProductSearch.TabIndex = 19
        Me.uegbProductSearch.Text = "Search"
        Me.uegbProductSearch.ViewStyle = CType(3, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'uegbpProduct
        '
        Me.uegbpProduct.Controls.Add(Me.btnShowAll)
        Me.uegbpProduct.Controls.Add(Me.btnSearch)
        Me.uegbpProduct.Controls.Add(Me.lblNameSearch)
        Me.uegbpProduct.Controls.Add(Me.txtSearchName)
        Me.uegbpProduct.Location = New System.Drawing.Point(-10000, -10000)
        Me.uegbpProduct.Name = "uegbpProduct"
        Me.uegbpProduct.Size = New System.Drawing.Size(279, 97)
        Me.uegbpProduct.TabIndex = 0
        Me.uegbpProduct.Visible = False
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(83, 57)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(75, 23)
        Me.btnSearch.TabIndex = 25
        Me.btnSearch.Text = "Search"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'btnShowAll
        '
        Me.btnShowAll.Location = New System.Drawing.Point(183, 57)
        Me.btnShowAll.Name = "btnShowAll"
        Me.btnShowAll.Size = New System.Drawing.Size(75, 23)
        Me.btnShowAll.TabIndex = 26
        Me.btnShowAll.Text = "Show All"
        Me.btnShowAll.UseVisualStyleBackColor = True
        '
        'lblNameSearch
        '
        Me.lblNameSearch.AutoSize = True
        Me.lblNameSearch.BackColor = System.Drawing.Color.Transparent
        Me.lblNameSearch.ForeColor = System.Drawing.Color.Black
        Me.lblNameSearch.Location = New System.Drawing.Point(5, 20)
        Me.lblNameSearch.Name = "lblNameSearch"
        Me.lblNameSearch.TabIndex = 20
        Me.lblNameSearch.Text = "Model Name"
        '
        'txtSearchName
        '
        Me.txtSearchName.ForeColor = System.Drawing.Color.Black
        Me.txtSearchName.MaxLength = 50
        Me.txtSearchName.Location = New System.Drawing.Point(83, 17)
        Me.txtSearchName.Name = "txtSearchName"
        Me.txtSearchName.Size = New System.Drawing.Size(175, 21)
        Me.txtSearchName.TabIndex = 20
        '
        'ugbGeneral
        '
        Me.ugbGeneral.Controls.Add(Me.lblProName)
        Me.ugbGeneral.Controls.Add(Me.txtName)
        Me.ugbGeneral.Controls.Add(Me.lblPCompany)
        Me.ugbGeneral.Controls.Add(Me.cboPCompany)
        Me.ugbGeneral.Controls.Add(Me.lblCapacity)
        Me.ugbGeneral.Controls.Add(Me.cboCapacity)
        Me.ugbGeneral.Controls.Add(Me.lblStockType)
        Me.ugbGeneral.Controls.Add(Me.cboStockType)
        Me.ugbGeneral.Controls.Add(Me.chkIsActive)
        Me.ugbGeneral.Controls.Add(Me.lblWarranty)
        Me.ugbGeneral.Controls.Add(Me.txtWarranty)
        Me.ugbGeneral.Controls.Add(Me.lblStreetPrice)
        Me.ugbGeneral.Controls.Add(Me.txtStreetPrice)
        Me.ugbGeneral.Controls.Add(Me.lblServiceCharges)
        Me.ugbGeneral.Controls.Add(Me.txtServiceCharges)
        Me.ugbGeneral.Controls.Add(Me.chkGenerateCard)
        Me.ugbGeneral.Controls.Add(Me.chkPMService)
        Me.ugbGeneral.Location = New System.Drawing.Point(15, 405)
        Me.ugbGeneral.Name = "ugbGeneral"
        Me.ugbGeneral.Size = New System.Drawing.Size(803, 210)
        Me.ugbGeneral.TabIndex = 1004
        Me.ugbGeneral.Text = "General"
        '
        'lblProName
        '
        Me.lblProName.AutoSize = True
        Me.lblProName.BackColor = System.Drawing.Color.Transparent
        Me.lblProName.ForeColor = System.Drawing.Color.Black
        Me.lblProName.Location = New System.Drawing.Point(18, 29)
        Me.lblProName.Name = "lblProName"
        Me.lblProName.TabIndex = 40
        Me.lblProName.Text = "Model Name *"
        '
        'txtName
        '
        Me.txtName.ForeColor = System.Drawing.Color.Black
        Me.txtName.MaxLength = 50
        Me.txtName.Location = New System.Drawing.Point(111, 26)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(228, 21)
        Me.txtName.TabIndex = 1
        Me.ttProduct.SetToolTip(Me.txtName, "Enter Product model name")
        '
        'lblPCompany
        '
        Me.lblPCompany.AutoSize = True
        Me.lblPCompany.BackColor = System.Drawing.Color.Transparent
        Me.lblPCompany.ForeColor = System.Drawing.Color.Black
        Me.lblPCompany.Location = New System.Drawing.Point(18, 65)
        Me.lblPCompany.Name = "lblPCompany"
        Me.lblPCompany.TabIndex = 41
        Me.lblPCompany.Text = "Brand"
        '
        'cboPCompany
        '
        Me.cboPCompany.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPCompany.ForeColor = System.Drawing.Color.Black
        Me.cboPCompany.FormattingEnabled = True
        Me.cboPCompany.Location = New System.Drawing.Point(111, 62)
        Me.cboPCompany.Name = "cboPCompany"
        Me.cboPCompany.Size = New System.Drawing.Size(228, 21)
        Me.cboPCompany.TabIndex = 2
        Me.ttProduct.SetToolTip(Me.cboPCompany, "Select the parent company")
        '
        'lblCapacity
        '
        Me.lblCapacity.AutoSize = True
        Me.lblCapacity.BackColor = System.Drawing.Color.Transparent
        Me.lblCapacity.ForeColor = System.Drawing.Color.Black
        Me.lblCapacity.Location = New System.Drawing.Point(18, 101)
        Me.lblCapacity.Name = "lblCapacity"
        Me.lblCapacity.TabIndex = 42
        Me.lblCapacity.Text = "Capacity"
        '
        'cboCapacity
        '
        Me.cboCapacity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCapacity.ForeColor = System.Drawing.Color.Black
        Me.cboCapacity.FormattingEnabled = True
        Me.cboCapacity.Location = New System.Drawing.Point(111, 98)
        Me.cboCapacity.Name = "cboCapacity"
        Me.cboCapacity.Size = New System.Drawing.Size(228, 21)
        Me.cboCapacity.TabIndex = 3
        '
        'lblStockType
        '
        Me.lblStockType.AutoSize = True
        Me.lblStockType.BackColor = System.Drawing.Color.Transparent
        Me.lblStockType.ForeColor = System.Drawing.Color.Black
        Me.lblStockType.Location = New System.Drawing.Point(18, 137)
        Me.lblStockType.Name = "lblStockType"
        Me.lblStockType.TabIndex = 43
        Me.lblStockType.Text = "Stock Type"
        '
        'cboStockType
        '
        Me.cboStockType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStockType.ForeColor = System.Drawing.Color.Black
        Me.cboStockType.FormattingEnabled = True
        Me.cboStockType.Location = New System.Drawing.Point(111, 134)
        Me.cboStockType.Name = "cboStockType"
        Me.cboStockType.Size = New System.Drawing.Size(228, 21)
        Me.cboStockType.TabIndex = 4
        '
        'chkIsActive
        '
        Me.chkIsActive.BackColor = System.Drawing.Color.Transparent
        Me.chkIsActive.Checked = True
        Me.chkIsActive.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIsActive.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkIsActive.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkIsActive.Text = "Is Active"
        Me.chkIsActive.UseVisualStyleBackColor = False
        Me.chkIsActive.Location = New System.Drawing.Point(19, 170)
        Me.chkIsActive.Name = "chkIsActive"
        Me.chkIsActive.Size = New System.Drawing.Size(106, 16)
        Me.chkIsActive.TabIndex = 5
        '
        'lblWarranty
        '
        Me.lblWarranty.AutoSize = True
        Me.lblWarranty.BackColor = System.Drawing.Color.Transparent
        Me.lblWarranty.ForeColor = System.Drawing.Color.Black
        Me.lblWarranty.Location = New System.Drawing.Point(362, 29)
        Me.lblWarranty.Name = "lblWarranty"
        Me.lblWarranty.TabIndex = 45
        Me.lblWarranty.Text = "Warranty"
        '
        'txtWarranty
        '
        Me.txtWarranty.ForeColor = System.Drawing.Color.Black
        Me.txtWarranty.MaxLength = 5
        Me.txtWarranty.Location = New System.Drawing.Point(455, 26)
        Me.txtWarranty.Name = "txtWarranty"
        Me.txtWarranty.Size = New System.Drawing.Size(120, 21)
        Me.txtWarranty.TabIndex = 6
        '
        'lblStreetPrice
        '
        Me.lblStreetPrice.AutoSize = True
        Me.lblStreetPrice.BackColor = System.Drawing.Color.Transparent
        Me.lblStreetPrice.ForeColor = System.Drawing.Color.Black
        Me.lblStreetPrice.Location = New System.Drawing.Point(362, 65)
        Me.lblStreetPrice.Name = "lblStreetPrice"
        Me.lblStreetPrice.TabIndex = 46
        Me.lblStreetPrice.Text = "Rate"
        '
        'txtStreetPrice
        '
        Me.txtStreetPrice.ForeColor = System.Drawing.Color.Black
        Me.txtStreetPrice.MaxLength = 15
        Me.txtStreetPrice.Location = New System.Drawing.Point(455, 62)
        Me.txtStreetPrice.Name = "txtStreetPrice"
        Me.txtStreetPrice.Size = New System.Drawing.Size(120, 21)
        Me.txtStreetPrice.TabIndex = 7
        '
        'lblServiceCharges
        '
        Me.lblServiceCharges.AutoSize = True
        Me.lblServiceCharges.BackColor = System.Drawing.Color.Transparent
        Me.lblServiceCharges.ForeColor = System.Drawing.Color.Black
        Me.lblServiceCharges.Location = New System.Drawing.Point(362, 101)
        Me.lblServiceCharges.Name = "lblServiceCharges"
        Me.lblServiceCharges.TabIndex = 47
        Me.lblServiceCharges.Text = "Service Charges"
        '
        'txtServiceCharges
        '
        Me.txtServiceCharges.ForeColor = System.Drawing.Color.Black
        Me.txtServiceCharges.MaxLength = 15
        Me.txtServiceCharges.Location = New System.Drawing.Point(455, 98)
        Me.txtServiceCharges.Name = "txtServiceCharges"
        Me.txtServiceCharges.Size = New System.Drawing.Size(120, 21)
        Me.txtServiceCharges.TabIndex = 8
        '
        'chkGenerateCard
        '
        Me.chkGenerateCard.BackColor = System.Drawing.Color.Transparent
        Me.chkGenerateCard.Checked = True
        Me.chkGenerateCard.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkGenerateCard.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkGenerateCard.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkGenerateCard.Text = "Generate Card"
        Me.chkGenerateCard.UseVisualStyleBackColor = False
        Me.chkGenerateCard.Location = New System.Drawing.Point(363, 134)
        Me.chkGenerateCard.Name = "chkGenerateCard"
        Me.chkGenerateCard.Size = New System.Drawing.Size(106, 16)
        Me.chkGenerateCard.TabIndex = 9
        '
        'chkPMService
        '
        Me.chkPMService.BackColor = System.Drawing.Color.Transparent
        Me.chkPMService.Checked = True
        Me.chkPMService.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPMService.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkPMService.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPMService.Text = "PM Service Required"
        Me.chkPMService.UseVisualStyleBackColor = False
        Me.chkPMService.Location = New System.Drawing.Point(363, 170)
        Me.chkPMService.Name = "chkPMService"
        Me.chkPMService.Size = New System.Drawing.Size(146, 16)
        Me.chkPMService.TabIndex = 10
        '
        'frmProduct
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1028, 746)
        Me.Controls.Add(Me.ugbGeneral)
        Me.Controls.Add(Me.ugbDetails)
        Me.Controls.Add(Me.uegbProductSearch)
        Me.Controls.Add(Me.grdProduct)
        Me.Controls.Add(Me.tsProduct)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Name = "frmProduct"
        Me.ShowInTaskbar = False
        Me.Text = "Product"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.tsProduct.ResumeLayout(False)
        Me.tsProduct.PerformLayout()
        CType(Me.grdProduct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.epProduct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbDetails.ResumeLayout(False)
        Me.ugbDetails.PerformLayout()
        CType(Me.uegbProductSearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uegbProductSearch.ResumeLayout(False)
        Me.uegbpProduct.ResumeLayout(False)
        Me.uegbpProduct.PerformLayout()
        CType(Me.ugbGeneral, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbGeneral.ResumeLayout(False)
        Me.ugbGeneral.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tsProduct As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssNew As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssSave As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssDelete As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents grdProduct As System.Windows.Forms.DataGridView
    Friend WithEvents epProduct As System.Windows.Forms.ErrorProvider
    Friend WithEvents ttProduct As System.Windows.Forms.ToolTip
    Friend WithEvents ugbDetails As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lblDisplay As System.Windows.Forms.Label
    Friend WithEvents lblProDet As System.Windows.Forms.Label
    Friend WithEvents lblHead As System.Windows.Forms.Label
    Friend WithEvents uegbProductSearch As Infragistics.Win.Misc.UltraExpandableGroupBox
    Friend WithEvents uegbpProduct As Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
    Friend WithEvents btnShowAll As System.Windows.Forms.Button
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents txtSearchName As System.Windows.Forms.TextBox
    Friend WithEvents lblNameSearch As System.Windows.Forms.Label
    Friend WithEvents ugbGeneral As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents lblProName As System.Windows.Forms.Label
    Friend WithEvents cboPCompany As System.Windows.Forms.ComboBox
    Friend WithEvents lblPCompany As System.Windows.Forms.Label
    Friend WithEvents cboCapacity As System.Windows.Forms.ComboBox
    Friend WithEvents lblCapacity As System.Windows.Forms.Label
    Friend WithEvents cboStockType As System.Windows.Forms.ComboBox
    Friend WithEvents lblStockType As System.Windows.Forms.Label
    Friend WithEvents chkIsActive As System.Windows.Forms.CheckBox
    Friend WithEvents txtWarranty As System.Windows.Forms.TextBox
    Friend WithEvents lblWarranty As System.Windows.Forms.Label
    Friend WithEvents txtStreetPrice As System.Windows.Forms.TextBox
    Friend WithEvents lblStreetPrice As System.Windows.Forms.Label
    Friend WithEvents txtServiceCharges As System.Windows.Forms.TextBox
    Friend WithEvents lblServiceCharges As System.Windows.Forms.Label
    Friend WithEvents chkGenerateCard As System.Windows.Forms.CheckBox
    Friend WithEvents chkPMService As System.Windows.Forms.CheckBox

End Class
End Namespace
