Namespace Organizer
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStockMaintainance_CheckStock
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStockMaintainance_CheckStock))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.epSMCheckStock = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.tsSMCheckStock = New System.Windows.Forms.ToolStrip
        Me.tsbNew = New System.Windows.Forms.ToolStripButton
        Me.tssNew = New System.Windows.Forms.ToolStripSeparator
        Me.tsbSave = New System.Windows.Forms.ToolStripButton
        Me.tsbDelete = New System.Windows.Forms.ToolStripButton
        Me.tsbPrint = New System.Windows.Forms.ToolStripButton
        Me.tssDelete = New System.Windows.Forms.ToolStripSeparator
        Me.tsbExcel = New System.Windows.Forms.ToolStripButton
        Me.tssSave = New System.Windows.Forms.ToolStripSeparator
        Me.tsbClose = New System.Windows.Forms.ToolStripButton
        Me.grdSMCheckStock = New System.Windows.Forms.DataGridView
        Me.btnChange = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.uegbSMCheckStock = New Infragistics.Win.Misc.UltraExpandableGroupBox
        Me.uegbpSMCheckStock = New Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
        Me.cboSearchProduct = New System.Windows.Forms.ComboBox
        Me.lblSerialNo = New System.Windows.Forms.Label
        Me.txtSSerialNo = New System.Windows.Forms.TextBox
        Me.lblBrand = New System.Windows.Forms.Label
        Me.cboSearchBrand = New System.Windows.Forms.ComboBox
        Me.lblSRemarks = New System.Windows.Forms.Label
        Me.txtSRemarks = New System.Windows.Forms.TextBox
        Me.txtSPInvoiceNo = New System.Windows.Forms.TextBox
        Me.lblSTelNo = New System.Windows.Forms.Label
        Me.lblProduct = New System.Windows.Forms.Label
        Me.btnShowAll = New System.Windows.Forms.Button
        Me.btnSearch = New System.Windows.Forms.Button
        Me.ugbDetails = New Infragistics.Win.Misc.UltraGroupBox
        Me.lblDisplay = New System.Windows.Forms.Label
        Me.lblProDet = New System.Windows.Forms.Label
        Me.lblEmo = New System.Windows.Forms.Label
        CType(Me.epSMCheckStock, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tsSMCheckStock.SuspendLayout()
        CType(Me.grdSMCheckStock, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uegbSMCheckStock, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uegbSMCheckStock.SuspendLayout()
        Me.uegbpSMCheckStock.SuspendLayout()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbDetails.SuspendLayout()
        Me.SuspendLayout()
        '
        'epSMCheckStock
        '
        Me.epSMCheckStock.ContainerControl = Me
        '
        'tsSMCheckStock
        '
        Me.tsSMCheckStock.BackColor = System.Drawing.Color.White
        Me.tsSMCheckStock.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsSMCheckStock.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbNew, Me.tssNew, Me.tsbSave, Me.tsbDelete, Me.tsbPrint, Me.tssDelete, Me.tsbExcel, Me.tssSave, Me.tsbClose})
        Me.tsSMCheckStock.Location = New System.Drawing.Point(0, 0)
        Me.tsSMCheckStock.Name = "tsSMCheckStock"
        Me.tsSMCheckStock.Size = New System.Drawing.Size(1028, 36)
        Me.tsSMCheckStock.TabIndex = 9
        Me.tsSMCheckStock.Text = "Parameter"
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
        'tsbExcel
        '
        Me.tsbExcel.Image = My.Resources.Resources.excel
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
        Me.tsbClose.Image = My.Resources.Resources.Close
        Me.tsbClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbClose.Name = "tsbClose"
        Me.tsbClose.Size = New System.Drawing.Size(37, 33)
        Me.tsbClose.Text = "Close"
        Me.tsbClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'grdSMCheckStock
        '
        Me.grdSMCheckStock.AllowUserToAddRows = False
        Me.grdSMCheckStock.AllowUserToDeleteRows = False
        Me.grdSMCheckStock.AllowUserToOrderColumns = True
        Me.grdSMCheckStock.AllowUserToResizeRows = False
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.grdSMCheckStock.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdSMCheckStock.BackgroundColor = System.Drawing.Color.White
        Me.grdSMCheckStock.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdSMCheckStock.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdSMCheckStock.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdSMCheckStock.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grdSMCheckStock.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdSMCheckStock.EnableHeadersVisualStyles = False
        Me.grdSMCheckStock.GridColor = System.Drawing.Color.Gray
        Me.grdSMCheckStock.Location = New System.Drawing.Point(90, 120)
        Me.grdSMCheckStock.MultiSelect = False
        Me.grdSMCheckStock.Name = "grdSMCheckStock"
        Me.grdSMCheckStock.ReadOnly = True
        Me.grdSMCheckStock.RowHeadersVisible = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        Me.grdSMCheckStock.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.grdSMCheckStock.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdSMCheckStock.Size = New System.Drawing.Size(891, 548)
        Me.grdSMCheckStock.StandardTab = True
        Me.grdSMCheckStock.TabIndex = 0
        Me.grdSMCheckStock.TabStop = False
        '
        'btnChange
        '
        Me.btnChange.BackColor = System.Drawing.Color.Transparent
        Me.btnChange.Location = New System.Drawing.Point(9, 120)
        Me.btnChange.Name = "btnChange"
        Me.btnChange.Size = New System.Drawing.Size(75, 23)
        Me.btnChange.TabIndex = 1
        Me.btnChange.Text = "Change"
        Me.btnChange.UseVisualStyleBackColor = False
        '
        'btnDelete
        '
        Me.btnDelete.BackColor = System.Drawing.Color.Transparent
        Me.btnDelete.Location = New System.Drawing.Point(9, 159)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(75, 23)
        Me.btnDelete.TabIndex = 2
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.UseVisualStyleBackColor = False
        Me.btnDelete.Visible = False
        '
        'uegbSMCheckStock
        '
        Appearance29.BackColor = System.Drawing.Color.White
        Appearance29.BackColor2 = System.Drawing.Color.White
        Appearance29.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance29.BorderColor = System.Drawing.Color.Silver
        Me.uegbSMCheckStock.Appearance = Appearance29
        Appearance30.BackColor = System.Drawing.Color.White
        Appearance30.BackColor2 = System.Drawing.Color.White
        Appearance30.BorderColor = System.Drawing.Color.Silver
        Me.uegbSMCheckStock.ContentAreaAppearance = Appearance30
        Me.uegbSMCheckStock.Controls.Add(Me.uegbpSMCheckStock)
        Me.uegbSMCheckStock.Expanded = False
        Me.uegbSMCheckStock.ExpandedSize = New System.Drawing.Size(298, 267)
        Me.uegbSMCheckStock.ExpansionIndicatorCollapsed = My.Resources.Resources.search
        Me.uegbSMCheckStock.ExpansionIndicatorExpanded = My.Resources.Resources.search
        Appearance38.BackGradientStyle = Infragistics.Win.GradientStyle.GlassBottom
        Appearance38.BorderColor = System.Drawing.Color.DarkGray
        Appearance38.ForeColor = System.Drawing.Color.Black
        Me.uegbSMCheckStock.HeaderAppearance = Appearance38
        Me.uegbSMCheckStock.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded4
        Me.uegbSMCheckStock.HeaderClickAction = Infragistics.Win.Misc.GroupBoxHeaderClickAction.ToggleExpansion
        Appearance33.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        Appearance33.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        Appearance33.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance33.BorderColor = System.Drawing.Color.DarkGray
        Appearance33.FontData.BoldAsString = "False"
        Appearance33.ForeColor = System.Drawing.Color.White
        Me.uegbSMCheckStock.HeaderCollapsedAppearance = Appearance33
        Appearance34.BackColor = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance34.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(117, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance34.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance34.BorderColor = System.Drawing.Color.DarkGray
        Appearance34.FontData.BoldAsString = "False"
        Appearance34.ForeColor = System.Drawing.Color.White
        Me.uegbSMCheckStock.HeaderExpandedAppearance = Appearance34
        Appearance35.ForeColor = System.Drawing.Color.Gainsboro
        Me.uegbSMCheckStock.HeaderHotTrackingAppearance = Appearance35
        Me.uegbSMCheckStock.Location = New System.Drawing.Point(683, 92)
        Me.uegbSMCheckStock.Name = "uegbSMCheckStock"
        Me.uegbSMCheckStock.Size = New System.Drawing.Size(298, 28)
        Me.uegbSMCheckStock.TabIndex = 13
        Me.uegbSMCheckStock.Text = "Search"
        Me.uegbSMCheckStock.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'uegbpSMCheckStock
        '
        Me.uegbpSMCheckStock.Controls.Add(Me.cboSearchProduct)
        Me.uegbpSMCheckStock.Controls.Add(Me.lblSerialNo)
        Me.uegbpSMCheckStock.Controls.Add(Me.txtSSerialNo)
        Me.uegbpSMCheckStock.Controls.Add(Me.lblBrand)
        Me.uegbpSMCheckStock.Controls.Add(Me.cboSearchBrand)
        Me.uegbpSMCheckStock.Controls.Add(Me.lblSRemarks)
        Me.uegbpSMCheckStock.Controls.Add(Me.txtSRemarks)
        Me.uegbpSMCheckStock.Controls.Add(Me.txtSPInvoiceNo)
        Me.uegbpSMCheckStock.Controls.Add(Me.lblSTelNo)
        Me.uegbpSMCheckStock.Controls.Add(Me.lblProduct)
        Me.uegbpSMCheckStock.Controls.Add(Me.btnShowAll)
        Me.uegbpSMCheckStock.Controls.Add(Me.btnSearch)
        Me.uegbpSMCheckStock.Location = New System.Drawing.Point(-10000, -10000)
        Me.uegbpSMCheckStock.Name = "uegbpSMCheckStock"
        Me.uegbpSMCheckStock.Size = New System.Drawing.Size(292, 216)
        Me.uegbpSMCheckStock.TabIndex = 0
        Me.uegbpSMCheckStock.Visible = False
        '
        'cboSearchProduct
        '
        Me.cboSearchProduct.ForeColor = System.Drawing.Color.Black
        Me.cboSearchProduct.FormattingEnabled = True
        Me.cboSearchProduct.Location = New System.Drawing.Point(101, 85)
        Me.cboSearchProduct.Name = "cboSearchProduct"
        Me.cboSearchProduct.Size = New System.Drawing.Size(165, 21)
        Me.cboSearchProduct.TabIndex = 16
        '
        'lblSerialNo
        '
        Me.lblSerialNo.AutoSize = True
        Me.lblSerialNo.BackColor = System.Drawing.Color.Transparent
        Me.lblSerialNo.Location = New System.Drawing.Point(3, 18)
        Me.lblSerialNo.Name = "lblSerialNo"
        Me.lblSerialNo.Size = New System.Drawing.Size(53, 13)
        Me.lblSerialNo.TabIndex = 81
        Me.lblSerialNo.Text = "Serial No."
        '
        'txtSSerialNo
        '
        Me.txtSSerialNo.ForeColor = System.Drawing.Color.Black
        Me.txtSSerialNo.Location = New System.Drawing.Point(101, 15)
        Me.txtSSerialNo.MaxLength = 50
        Me.txtSSerialNo.Name = "txtSSerialNo"
        Me.txtSSerialNo.Size = New System.Drawing.Size(165, 21)
        Me.txtSSerialNo.TabIndex = 13
        '
        'lblBrand
        '
        Me.lblBrand.AutoSize = True
        Me.lblBrand.BackColor = System.Drawing.Color.Transparent
        Me.lblBrand.Location = New System.Drawing.Point(3, 53)
        Me.lblBrand.Name = "lblBrand"
        Me.lblBrand.Size = New System.Drawing.Size(35, 13)
        Me.lblBrand.TabIndex = 79
        Me.lblBrand.Text = "Brand"
        '
        'cboSearchBrand
        '
        Me.cboSearchBrand.ForeColor = System.Drawing.Color.Black
        Me.cboSearchBrand.FormattingEnabled = True
        Me.cboSearchBrand.Location = New System.Drawing.Point(101, 50)
        Me.cboSearchBrand.Name = "cboSearchBrand"
        Me.cboSearchBrand.Size = New System.Drawing.Size(165, 21)
        Me.cboSearchBrand.TabIndex = 15
        '
        'lblSRemarks
        '
        Me.lblSRemarks.AutoSize = True
        Me.lblSRemarks.BackColor = System.Drawing.Color.Transparent
        Me.lblSRemarks.Location = New System.Drawing.Point(3, 158)
        Me.lblSRemarks.Name = "lblSRemarks"
        Me.lblSRemarks.Size = New System.Drawing.Size(48, 13)
        Me.lblSRemarks.TabIndex = 38
        Me.lblSRemarks.Text = "Remarks"
        '
        'txtSRemarks
        '
        Me.txtSRemarks.ForeColor = System.Drawing.Color.Black
        Me.txtSRemarks.Location = New System.Drawing.Point(101, 155)
        Me.txtSRemarks.MaxLength = 255
        Me.txtSRemarks.Name = "txtSRemarks"
        Me.txtSRemarks.Size = New System.Drawing.Size(165, 21)
        Me.txtSRemarks.TabIndex = 18
        '
        'txtSPInvoiceNo
        '
        Me.txtSPInvoiceNo.ForeColor = System.Drawing.Color.Black
        Me.txtSPInvoiceNo.Location = New System.Drawing.Point(101, 120)
        Me.txtSPInvoiceNo.MaxLength = 50
        Me.txtSPInvoiceNo.Name = "txtSPInvoiceNo"
        Me.txtSPInvoiceNo.Size = New System.Drawing.Size(165, 21)
        Me.txtSPInvoiceNo.TabIndex = 17
        '
        'lblSTelNo
        '
        Me.lblSTelNo.AutoSize = True
        Me.lblSTelNo.BackColor = System.Drawing.Color.Transparent
        Me.lblSTelNo.Location = New System.Drawing.Point(3, 123)
        Me.lblSTelNo.Name = "lblSTelNo"
        Me.lblSTelNo.Size = New System.Drawing.Size(97, 13)
        Me.lblSTelNo.TabIndex = 32
        Me.lblSTelNo.Text = "Parent Invoice No."
        '
        'lblProduct
        '
        Me.lblProduct.AutoSize = True
        Me.lblProduct.BackColor = System.Drawing.Color.Transparent
        Me.lblProduct.Location = New System.Drawing.Point(3, 88)
        Me.lblProduct.Name = "lblProduct"
        Me.lblProduct.Size = New System.Drawing.Size(44, 13)
        Me.lblProduct.TabIndex = 31
        Me.lblProduct.Text = "Product"
        '
        'btnShowAll
        '
        Me.btnShowAll.Location = New System.Drawing.Point(191, 197)
        Me.btnShowAll.Name = "btnShowAll"
        Me.btnShowAll.Size = New System.Drawing.Size(75, 23)
        Me.btnShowAll.TabIndex = 20
        Me.btnShowAll.Text = "Show All"
        Me.btnShowAll.UseVisualStyleBackColor = True
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(101, 197)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(75, 23)
        Me.btnSearch.TabIndex = 19
        Me.btnSearch.Text = "Search"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'ugbDetails
        '
        Appearance31.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(177, Byte), Integer))
        Appearance31.BackColor2 = System.Drawing.Color.White
        Appearance31.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Me.ugbDetails.Appearance = Appearance31
        Me.ugbDetails.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RaisedOuter
        Me.ugbDetails.Controls.Add(Me.lblDisplay)
        Me.ugbDetails.Controls.Add(Me.lblProDet)
        Me.ugbDetails.Controls.Add(Me.lblEmo)
        Me.ugbDetails.Dock = System.Windows.Forms.DockStyle.Top
        Appearance32.BackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ugbDetails.HeaderAppearance = Appearance32
        Me.ugbDetails.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.RaisedSoft
        Me.ugbDetails.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.BottomRight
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
        Me.lblProDet.Location = New System.Drawing.Point(96, 11)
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
        Me.lblEmo.Size = New System.Drawing.Size(90, 32)
        Me.lblEmo.TabIndex = 664
        Me.lblEmo.Text = "Stock"
        '
        'frmStockMaintainance_CheckStock
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1028, 746)
        Me.Controls.Add(Me.ugbDetails)
        Me.Controls.Add(Me.uegbSMCheckStock)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnChange)
        Me.Controls.Add(Me.grdSMCheckStock)
        Me.Controls.Add(Me.tsSMCheckStock)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Name = "frmStockMaintainance_CheckStock"
        Me.ShowInTaskbar = False
        Me.Text = "Stock Maintenance - Check Stock"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.epSMCheckStock, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tsSMCheckStock.ResumeLayout(False)
        Me.tsSMCheckStock.PerformLayout()
        CType(Me.grdSMCheckStock, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uegbSMCheckStock, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uegbSMCheckStock.ResumeLayout(False)
        Me.uegbpSMCheckStock.ResumeLayout(False)
        Me.uegbpSMCheckStock.PerformLayout()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbDetails.ResumeLayout(False)
        Me.ugbDetails.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents epSMCheckStock As System.Windows.Forms.ErrorProvider
    Friend WithEvents tsSMCheckStock As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssNew As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssDelete As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbExcel As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssSave As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents grdSMCheckStock As System.Windows.Forms.DataGridView
    Friend WithEvents btnChange As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents uegbSMCheckStock As Infragistics.Win.Misc.UltraExpandableGroupBox
    Friend WithEvents uegbpSMCheckStock As Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
    Friend WithEvents lblBrand As System.Windows.Forms.Label
    Friend WithEvents cboSearchBrand As System.Windows.Forms.ComboBox
    Friend WithEvents lblSRemarks As System.Windows.Forms.Label
    Friend WithEvents txtSRemarks As System.Windows.Forms.TextBox
    Friend WithEvents txtSPInvoiceNo As System.Windows.Forms.TextBox
    Friend WithEvents lblSTelNo As System.Windows.Forms.Label
    Friend WithEvents lblProduct As System.Windows.Forms.Label
    Friend WithEvents btnShowAll As System.Windows.Forms.Button
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents cboSearchProduct As System.Windows.Forms.ComboBox
    Friend WithEvents lblSerialNo As System.Windows.Forms.Label
    Friend WithEvents txtSSerialNo As System.Windows.Forms.TextBox
    Friend WithEvents ugbDetails As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lblDisplay As System.Windows.Forms.Label
    Friend WithEvents lblProDet As System.Windows.Forms.Label
    Friend WithEvents lblEmo As System.Windows.Forms.Label
End Class
End Namespace
