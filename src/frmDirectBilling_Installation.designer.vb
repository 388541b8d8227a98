Namespace Organizer
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDirectBilling_Installation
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.grdDBInstallation = New System.Windows.Forms.DataGridView
        Me.tsDBInstallation = New System.Windows.Forms.ToolStrip
        Me.tsbPrint = New System.Windows.Forms.ToolStripButton
        Me.tsbNew = New System.Windows.Forms.ToolStripButton
        Me.tssNew = New System.Windows.Forms.ToolStripSeparator
        Me.tsbSave = New System.Windows.Forms.ToolStripButton
        Me.tsbDelete = New System.Windows.Forms.ToolStripButton
        Me.tssDelete = New System.Windows.Forms.ToolStripSeparator
        Me.tsbExcel = New System.Windows.Forms.ToolStripButton
        Me.tssSave = New System.Windows.Forms.ToolStripSeparator
        Me.tsbClose = New System.Windows.Forms.ToolStripButton
        Me.btnInstall = New System.Windows.Forms.Button
        Me.epDBInstallation = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.ugbDetails = New Infragistics.Win.Misc.UltraGroupBox
        Me.lblDisplay = New System.Windows.Forms.Label
        Me.lblProDet = New System.Windows.Forms.Label
        Me.lblEmo = New System.Windows.Forms.Label
        Me.uegbDBInstSearch = New Infragistics.Win.Misc.UltraExpandableGroupBox
        Me.uegbpDBInstallation = New Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
        Me.btnShowAll = New System.Windows.Forms.Button
        Me.btnSearch = New System.Windows.Forms.Button
        Me.lblProduct = New System.Windows.Forms.Label
        Me.lblBillingName = New System.Windows.Forms.Label
        Me.lblDeliveryName = New System.Windows.Forms.Label
        Me.cboSProduct = New System.Windows.Forms.ComboBox
        Me.txtSBillingName = New System.Windows.Forms.TextBox
        Me.txtSDeliveryName = New System.Windows.Forms.TextBox
        CType(Me.grdDBInstallation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tsDBInstallation.SuspendLayout()
        CType(Me.epDBInstallation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbDetails.SuspendLayout()
        CType(Me.uegbDBInstSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uegbDBInstSearch.SuspendLayout()
        Me.uegbpDBInstallation.SuspendLayout()
        Me.SuspendLayout()
        '
        'grdDBInstallation
        '
        Me.grdDBInstallation.AllowUserToAddRows = False
        Me.grdDBInstallation.AllowUserToDeleteRows = False
        Me.grdDBInstallation.AllowUserToOrderColumns = True
        Me.grdDBInstallation.AllowUserToResizeRows = False
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.grdDBInstallation.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdDBInstallation.BackgroundColor = System.Drawing.Color.White
        Me.grdDBInstallation.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdDBInstallation.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdDBInstallation.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdDBInstallation.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grdDBInstallation.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdDBInstallation.EnableHeadersVisualStyles = False
        Me.grdDBInstallation.GridColor = System.Drawing.Color.Gray
        Me.grdDBInstallation.Location = New System.Drawing.Point(90, 120)
        Me.grdDBInstallation.MultiSelect = False
        Me.grdDBInstallation.Name = "grdDBInstallation"
        Me.grdDBInstallation.ReadOnly = True
        Me.grdDBInstallation.RowHeadersVisible = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        Me.grdDBInstallation.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.grdDBInstallation.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdDBInstallation.Size = New System.Drawing.Size(637, 548)
        Me.grdDBInstallation.StandardTab = True
        Me.grdDBInstallation.TabIndex = 2
        Me.grdDBInstallation.TabStop = False
        '
        'tsDBInstallation
        '
        Me.tsDBInstallation.BackColor = System.Drawing.Color.White
        Me.tsDBInstallation.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsDBInstallation.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbPrint, Me.tsbNew, Me.tssNew, Me.tsbSave, Me.tsbDelete, Me.tssDelete, Me.tsbExcel, Me.tssSave, Me.tsbClose})
        Me.tsDBInstallation.Location = New System.Drawing.Point(0, 0)
        Me.tsDBInstallation.Name = "tsDBInstallation"
        Me.tsDBInstallation.Size = New System.Drawing.Size(1028, 36)
        Me.tsDBInstallation.TabIndex = 8
        Me.tsDBInstallation.Text = "Parameter"
        '
        'tsbPrint
        '
        Me.tsbPrint.Image = Global.My.Resources.Resources.printer
        Me.tsbPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPrint.Name = "tsbPrint"
        Me.tsbPrint.Size = New System.Drawing.Size(33, 33)
        Me.tsbPrint.Text = "Print"
        Me.tsbPrint.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tsbNew
        '
        Me.tsbNew.Image = Global.My.Resources.Resources._New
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
        Me.tsbSave.Image = Global.My.Resources.Resources.Save
        Me.tsbSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSave.Name = "tsbSave"
        Me.tsbSave.Size = New System.Drawing.Size(35, 33)
        Me.tsbSave.Text = "Save"
        Me.tsbSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsbSave.Visible = False
        '
        'tsbDelete
        '
        Me.tsbDelete.Image = Global.My.Resources.Resources.Delete
        Me.tsbDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDelete.Name = "tsbDelete"
        Me.tsbDelete.Size = New System.Drawing.Size(42, 33)
        Me.tsbDelete.Text = "Delete"
        Me.tsbDelete.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsbDelete.Visible = False
        '
        'tssDelete
        '
        Me.tssDelete.Name = "tssDelete"
        Me.tssDelete.Size = New System.Drawing.Size(6, 36)
        '
        'tsbExcel
        '
        Me.tsbExcel.Image = Global.My.Resources.Resources.excel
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
        Me.tsbClose.Image = Global.My.Resources.Resources.Close
        Me.tsbClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbClose.Name = "tsbClose"
        Me.tsbClose.Size = New System.Drawing.Size(37, 33)
        Me.tsbClose.Text = "Close"
        Me.tsbClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btnInstall
        '
        Me.btnInstall.BackColor = System.Drawing.Color.Transparent
        Me.btnInstall.Location = New System.Drawing.Point(9, 120)
        Me.btnInstall.Name = "btnInstall"
        Me.btnInstall.Size = New System.Drawing.Size(75, 31)
        Me.btnInstall.TabIndex = 1
        Me.btnInstall.Text = "Install"
        Me.btnInstall.UseVisualStyleBackColor = False
        '
        'epDBInstallation
        '
        Me.epDBInstallation.ContainerControl = Me
        '
        'ugbDetails
        '
        Appearance17.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(177, Byte), Integer))
        Appearance17.BackColor2 = System.Drawing.Color.White
        Appearance17.BackGradientStyle = CType(14, Infragistics.Win.GradientStyle)
        Me.ugbDetails.Appearance = Appearance17
        Me.ugbDetails.BorderStyle = CType(4, Infragistics.Win.Misc.GroupBoxBorderStyle)
        Me.ugbDetails.Controls.Add(Me.lblDisplay)
        Me.ugbDetails.Controls.Add(Me.lblProDet)
        Me.ugbDetails.Controls.Add(Me.lblEmo)
        Me.ugbDetails.Dock = System.Windows.Forms.DockStyle.Top
        Appearance23.BackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ugbDetails.HeaderAppearance = Appearance23
        Me.ugbDetails.HeaderBorderStyle = CType(10, Infragistics.Win.UIElementBorderStyle)
        Me.ugbDetails.HeaderPosition = CType(9, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.ugbDetails.Location = New System.Drawing.Point(0, 36)
        Me.ugbDetails.Name = "ugbDetails"
        Me.ugbDetails.Size = New System.Drawing.Size(1028, 58)
        Me.ugbDetails.TabIndex = 1012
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
        Me.lblProDet.Location = New System.Drawing.Point(169, 11)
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
        Me.lblEmo.Size = New System.Drawing.Size(165, 32)
        Me.lblEmo.TabIndex = 664
        Me.lblEmo.Text = "Installation"
        '
        'uegbDBInstSearch
        '
        Appearance18.BackColor = System.Drawing.Color.White
        Appearance18.BackColor2 = System.Drawing.Color.White
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance18.BorderColor = System.Drawing.Color.Silver
        Me.uegbDBInstSearch.Appearance = Appearance18
        Appearance24.BackColor = System.Drawing.Color.White
        Appearance24.BackColor2 = System.Drawing.Color.White
        Appearance24.BorderColor = System.Drawing.Color.Silver
        Me.uegbDBInstSearch.ContentAreaAppearance = Appearance24
        Me.uegbDBInstSearch.Controls.Add(Me.uegbpDBInstallation)
        Me.uegbDBInstSearch.Expanded = False
        Me.uegbDBInstSearch.ExpandedSize = New System.Drawing.Size(285, 203)
        Me.uegbDBInstSearch.ExpansionIndicatorCollapsed = Global.My.Resources.Resources.search
        Me.uegbDBInstSearch.ExpansionIndicatorExpanded = Global.My.Resources.Resources.search
        Appearance19.BackGradientStyle = CType(8, Infragistics.Win.GradientStyle)
        Appearance19.BorderColor = System.Drawing.Color.DarkGray
        Appearance19.ForeColor = System.Drawing.Color.Black
        Me.uegbDBInstSearch.HeaderAppearance = Appearance19
        Me.uegbDBInstSearch.HeaderBorderStyle = CType(15, Infragistics.Win.UIElementBorderStyle)
        Me.uegbDBInstSearch.HeaderClickAction = Infragistics.Win.Misc.GroupBoxHeaderClickAction.ToggleExpansion
        Appearance20.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        Appearance20.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        Appearance20.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance20.BorderColor = System.Drawing.Color.DarkGray
        Appearance20.FontData.BoldAsString = "False"
        Appearance20.ForeColor = System.Drawing.Color.White
        Me.uegbDBInstSearch.HeaderCollapsedAppearance = Appearance20
        Appearance22.BackColor = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance22.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(117, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance22.BackGradientStyle = CType(13, Infragistics.Win.GradientStyle)
        Appearance22.BorderColor = System.Drawing.Color.DarkGray
        Appearance22.FontData.BoldAsString = "False"
        Appearance22.ForeColor = System.Drawing.Color.White
        Me.uegbDBInstSearch.HeaderExpandedAppearance = Appearance22
        Appearance21.ForeColor = System.Drawing.Color.Gainsboro
        Me.uegbDBInstSearch.HeaderHotTrackingAppearance = Appearance21
        Me.uegbDBInstSearch.Location = New System.Drawing.Point(734, 120)
        Me.uegbDBInstSearch.Name = "uegbDBInstSearch"
        Me.uegbDBInstSearch.Size = New System.Drawing.Size(285, 28)
        Me.uegbDBInstSearch.TabIndex = 20
        Me.uegbDBInstSearch.Text = "Search"
        Me.uegbDBInstSearch.ViewStyle = CType(3, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'uegbpDBInstallation
        '
        Me.uegbpDBInstallation.Controls.Add(Me.btnShowAll)
        Me.uegbpDBInstallation.Controls.Add(Me.btnSearch)
        Me.uegbpDBInstallation.Controls.Add(Me.lblProduct)
        Me.uegbpDBInstallation.Controls.Add(Me.lblBillingName)
        Me.uegbpDBInstallation.Controls.Add(Me.lblDeliveryName)
        Me.uegbpDBInstallation.Controls.Add(Me.cboSProduct)
        Me.uegbpDBInstallation.Controls.Add(Me.txtSBillingName)
        Me.uegbpDBInstallation.Controls.Add(Me.txtSDeliveryName)
        Me.uegbpDBInstallation.Location = New System.Drawing.Point(-10000, -10000)
        Me.uegbpDBInstallation.Name = "uegbpDBInstallation"
        Me.uegbpDBInstallation.Size = New System.Drawing.Size(279, 173)
        Me.uegbpDBInstallation.TabIndex = 0
        Me.uegbpDBInstallation.Visible = False
        '
        'btnShowAll
        '
        Me.btnShowAll.Location = New System.Drawing.Point(183, 133)
        Me.btnShowAll.Name = "btnShowAll"
        Me.btnShowAll.Size = New System.Drawing.Size(75, 23)
        Me.btnShowAll.TabIndex = 26
        Me.btnShowAll.Text = "Show All"
        Me.btnShowAll.UseVisualStyleBackColor = True
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(83, 133)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(75, 23)
        Me.btnSearch.TabIndex = 25
        Me.btnSearch.Text = "Search"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'lblProduct
        '
        Me.lblProduct.AutoSize = True
        Me.lblProduct.BackColor = System.Drawing.Color.Transparent
        Me.lblProduct.Location = New System.Drawing.Point(3, 91)
        Me.lblProduct.Name = "lblProduct"
        Me.lblProduct.Size = New System.Drawing.Size(44, 13)
        Me.lblProduct.TabIndex = 24
        Me.lblProduct.Text = "Product"
        '
        'lblBillingName
        '
        Me.lblBillingName.AutoSize = True
        Me.lblBillingName.BackColor = System.Drawing.Color.Transparent
        Me.lblBillingName.Location = New System.Drawing.Point(3, 57)
        Me.lblBillingName.Name = "lblBillingName"
        Me.lblBillingName.Size = New System.Drawing.Size(63, 13)
        Me.lblBillingName.TabIndex = 23
        Me.lblBillingName.Text = "Billing Name"
        '
        'lblDeliveryName
        '
        Me.lblDeliveryName.AutoSize = True
        Me.lblDeliveryName.BackColor = System.Drawing.Color.Transparent
        Me.lblDeliveryName.Location = New System.Drawing.Point(3, 20)
        Me.lblDeliveryName.Name = "lblDeliveryName"
        Me.lblDeliveryName.Size = New System.Drawing.Size(76, 13)
        Me.lblDeliveryName.TabIndex = 22
        Me.lblDeliveryName.Text = "Delivery Name"
        '
        'cboSProduct
        '
        Me.cboSProduct.ForeColor = System.Drawing.Color.Black
        Me.cboSProduct.FormattingEnabled = True
        Me.cboSProduct.Location = New System.Drawing.Point(83, 91)
        Me.cboSProduct.Name = "cboSProduct"
        Me.cboSProduct.Size = New System.Drawing.Size(175, 21)
        Me.cboSProduct.TabIndex = 21
        '
        'txtSBillingName
        '
        Me.txtSBillingName.ForeColor = System.Drawing.Color.Black
        Me.txtSBillingName.Location = New System.Drawing.Point(83, 54)
        Me.txtSBillingName.MaxLength = 25
        Me.txtSBillingName.Name = "txtSBillingName"
        Me.txtSBillingName.Size = New System.Drawing.Size(175, 21)
        Me.txtSBillingName.TabIndex = 20
        '
        'txtSDeliveryName
        '
        Me.txtSDeliveryName.ForeColor = System.Drawing.Color.Black
        Me.txtSDeliveryName.Location = New System.Drawing.Point(83, 17)
        Me.txtSDeliveryName.MaxLength = 50
        Me.txtSDeliveryName.Name = "txtSDeliveryName"
        Me.txtSDeliveryName.Size = New System.Drawing.Size(175, 21)
        Me.txtSDeliveryName.TabIndex = 4
        '
        'frmDirectBilling_Installation
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1028, 746)
        Me.Controls.Add(Me.ugbDetails)
        Me.Controls.Add(Me.uegbDBInstSearch)
        Me.Controls.Add(Me.btnInstall)
        Me.Controls.Add(Me.tsDBInstallation)
        Me.Controls.Add(Me.grdDBInstallation)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Name = "frmDirectBilling_Installation"
        Me.ShowInTaskbar = False
        Me.Text = "Direct Billing - Installation"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.grdDBInstallation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tsDBInstallation.ResumeLayout(False)
        Me.tsDBInstallation.PerformLayout()
        CType(Me.epDBInstallation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbDetails.ResumeLayout(False)
        Me.ugbDetails.PerformLayout()
        CType(Me.uegbDBInstSearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uegbDBInstSearch.ResumeLayout(False)
        Me.uegbpDBInstallation.ResumeLayout(False)
        Me.uegbpDBInstallation.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grdDBInstallation As System.Windows.Forms.DataGridView
    Friend WithEvents tsDBInstallation As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssNew As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssSave As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssDelete As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbExcel As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnInstall As System.Windows.Forms.Button
    Friend WithEvents uegbDBInstSearch As Infragistics.Win.Misc.UltraExpandableGroupBox
    Friend WithEvents uegbpDBInstallation As Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
    Friend WithEvents btnShowAll As System.Windows.Forms.Button
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents lblProduct As System.Windows.Forms.Label
    Friend WithEvents lblBillingName As System.Windows.Forms.Label
    Friend WithEvents lblDeliveryName As System.Windows.Forms.Label
    Friend WithEvents cboSProduct As System.Windows.Forms.ComboBox
    Friend WithEvents txtSBillingName As System.Windows.Forms.TextBox
    Friend WithEvents txtSDeliveryName As System.Windows.Forms.TextBox
    Friend WithEvents epDBInstallation As System.Windows.Forms.ErrorProvider
    Friend WithEvents ugbDetails As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lblDisplay As System.Windows.Forms.Label
    Friend WithEvents lblProDet As System.Windows.Forms.Label
    Friend WithEvents lblEmo As System.Windows.Forms.Label
End Class
End Namespace
