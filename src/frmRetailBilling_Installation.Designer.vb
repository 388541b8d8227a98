Namespace Organizer
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRetailBilling_Installation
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
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.epRBInstallation = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.tsRBInstallation = New System.Windows.Forms.ToolStrip()
        Me.tsbNew = New System.Windows.Forms.ToolStripButton()
        Me.tssNew = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSave = New System.Windows.Forms.ToolStripButton()
        Me.tsbDelete = New System.Windows.Forms.ToolStripButton()
        Me.tsbPrint = New System.Windows.Forms.ToolStripButton()
        Me.tssDelete = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbExcel = New System.Windows.Forms.ToolStripButton()
        Me.tssSave = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbClose = New System.Windows.Forms.ToolStripButton()
        Me.grdRBInstallation = New System.Windows.Forms.DataGridView()
        Me.btnInstall = New System.Windows.Forms.Button()
        Me.ugbDetails = New Infragistics.Win.Misc.UltraGroupBox()
        Me.lblDisplay = New System.Windows.Forms.Label()
        Me.lblProDet = New System.Windows.Forms.Label()
        Me.lblEmo = New System.Windows.Forms.Label()
        Me.uegbLBInstSearch = New Infragistics.Win.Misc.UltraExpandableGroupBox()
        Me.uegbpLBInstallation = New Infragistics.Win.Misc.UltraExpandableGroupBoxPanel()
        Me.btnShowAll = New System.Windows.Forms.Button()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.lblProduct = New System.Windows.Forms.Label()
        Me.lblSerialNumber = New System.Windows.Forms.Label()
        Me.cboSProduct = New System.Windows.Forms.ComboBox()
        Me.txtSSerialNo = New System.Windows.Forms.TextBox()
        CType(Me.epRBInstallation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tsRBInstallation.SuspendLayout()
        CType(Me.grdRBInstallation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbDetails.SuspendLayout()
        CType(Me.uegbLBInstSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uegbLBInstSearch.SuspendLayout()
        Me.uegbpLBInstallation.SuspendLayout()
        Me.SuspendLayout()
        '
        'epRBInstallation
        '
        Me.epRBInstallation.ContainerControl = Me
        '
        'tsRBInstallation
        '
        Me.tsRBInstallation.BackColor = System.Drawing.Color.White
        Me.tsRBInstallation.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsRBInstallation.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbNew, Me.tssNew, Me.tsbSave, Me.tsbDelete, Me.tsbPrint, Me.tssDelete, Me.tsbExcel, Me.tssSave, Me.tsbClose})
        Me.tsRBInstallation.Location = New System.Drawing.Point(0, 0)
        Me.tsRBInstallation.Name = "tsRBInstallation"
        Me.tsRBInstallation.Size = New System.Drawing.Size(1028, 36)
        Me.tsRBInstallation.TabIndex = 16
        Me.tsRBInstallation.Text = "Parameter"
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
        'tsbPrint
        '
        Me.tsbPrint.Image = Global.My.Resources.Resources.printer
        Me.tsbPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPrint.Name = "tsbPrint"
        Me.tsbPrint.Size = New System.Drawing.Size(33, 33)
        Me.tsbPrint.Text = "Print"
        Me.tsbPrint.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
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
        'grdRBInstallation
        '
        Me.grdRBInstallation.AllowUserToAddRows = False
        Me.grdRBInstallation.AllowUserToDeleteRows = False
        Me.grdRBInstallation.AllowUserToOrderColumns = True
        Me.grdRBInstallation.AllowUserToResizeRows = False
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        Me.grdRBInstallation.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle2
        Me.grdRBInstallation.BackgroundColor = System.Drawing.Color.White
        Me.grdRBInstallation.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdRBInstallation.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdRBInstallation.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdRBInstallation.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.grdRBInstallation.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdRBInstallation.EnableHeadersVisualStyles = False
        Me.grdRBInstallation.GridColor = System.Drawing.Color.Gray
        Me.grdRBInstallation.Location = New System.Drawing.Point(90, 120)
        Me.grdRBInstallation.MultiSelect = False
        Me.grdRBInstallation.Name = "grdRBInstallation"
        Me.grdRBInstallation.ReadOnly = True
        Me.grdRBInstallation.RowHeadersVisible = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        Me.grdRBInstallation.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.grdRBInstallation.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdRBInstallation.Size = New System.Drawing.Size(637, 548)
        Me.grdRBInstallation.StandardTab = True
        Me.grdRBInstallation.TabIndex = 2
        Me.grdRBInstallation.TabStop = False
        '
        'btnInstall
        '
        Me.btnInstall.Location = New System.Drawing.Point(9, 120)
        Me.btnInstall.Name = "btnInstall"
        Me.btnInstall.Size = New System.Drawing.Size(75, 31)
        Me.btnInstall.TabIndex = 1
        Me.btnInstall.Text = "Install"
        Me.btnInstall.UseVisualStyleBackColor = True
        '
        'ugbDetails
        '
        Appearance27.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(177, Byte), Integer))
        Appearance27.BackColor2 = System.Drawing.Color.White
        Appearance27.BackGradientStyle = CType(14, Infragistics.Win.GradientStyle)
        Me.ugbDetails.Appearance = Appearance27
        Me.ugbDetails.BorderStyle = CType(4, Infragistics.Win.Misc.GroupBoxBorderStyle)
        Me.ugbDetails.Controls.Add(Me.lblDisplay)
        Me.ugbDetails.Controls.Add(Me.lblProDet)
        Me.ugbDetails.Controls.Add(Me.lblEmo)
        Me.ugbDetails.Dock = System.Windows.Forms.DockStyle.Top
        Appearance11.BackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ugbDetails.HeaderAppearance = Appearance11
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
        'uegbLBInstSearch
        '
        Appearance28.BackColor = System.Drawing.Color.White
        Appearance28.BackColor2 = System.Drawing.Color.White
        Appearance28.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance28.BorderColor = System.Drawing.Color.Silver
        Me.uegbLBInstSearch.Appearance = Appearance28
        Appearance22.BackColor = System.Drawing.Color.White
        Appearance22.BackColor2 = System.Drawing.Color.White
        Appearance22.BorderColor = System.Drawing.Color.Silver
        Me.uegbLBInstSearch.ContentAreaAppearance = Appearance22
        Me.uegbLBInstSearch.Controls.Add(Me.uegbpLBInstallation)
        Me.uegbLBInstSearch.Expanded = False
        Me.uegbLBInstSearch.ExpandedSize = New System.Drawing.Size(285, 151)
        Me.uegbLBInstSearch.ExpansionIndicatorCollapsed = Global.My.Resources.Resources.search
        Me.uegbLBInstSearch.ExpansionIndicatorExpanded = Global.My.Resources.Resources.search
        Appearance23.BackGradientStyle = CType(8, Infragistics.Win.GradientStyle)
        Appearance23.BorderColor = System.Drawing.Color.DarkGray
        Appearance23.ForeColor = System.Drawing.Color.Black
        Me.uegbLBInstSearch.HeaderAppearance = Appearance23
        Me.uegbLBInstSearch.HeaderBorderStyle = CType(15, Infragistics.Win.UIElementBorderStyle)
        Me.uegbLBInstSearch.HeaderClickAction = CType(2, Infragistics.Win.Misc.GroupBoxHeaderClickAction)
        Appearance24.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        Appearance24.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        Appearance24.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance24.BorderColor = System.Drawing.Color.DarkGray
        Appearance24.FontData.BoldAsString = "False"
        Appearance24.ForeColor = System.Drawing.Color.White
        Me.uegbLBInstSearch.HeaderCollapsedAppearance = Appearance24
        Appearance10.BackColor = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance10.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(117, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance10.BackGradientStyle = CType(13, Infragistics.Win.GradientStyle)
        Appearance10.BorderColor = System.Drawing.Color.DarkGray
        Appearance10.FontData.BoldAsString = "False"
        Appearance10.ForeColor = System.Drawing.Color.White
        Me.uegbLBInstSearch.HeaderExpandedAppearance = Appearance10
        Appearance26.ForeColor = System.Drawing.Color.Gainsboro
        Me.uegbLBInstSearch.HeaderHotTrackingAppearance = Appearance26
        Me.uegbLBInstSearch.Location = New System.Drawing.Point(733, 120)
        Me.uegbLBInstSearch.Name = "uegbLBInstSearch"
        Me.uegbLBInstSearch.Size = New System.Drawing.Size(285, 28)
        Me.uegbLBInstSearch.TabIndex = 25
        Me.uegbLBInstSearch.Text = "Search"
        Me.uegbLBInstSearch.ViewStyle = CType(3, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'uegbpLBInstallation
        '
        Me.uegbpLBInstallation.Controls.Add(Me.btnShowAll)
        Me.uegbpLBInstallation.Controls.Add(Me.btnSearch)
        Me.uegbpLBInstallation.Controls.Add(Me.lblProduct)
        Me.uegbpLBInstallation.Controls.Add(Me.lblSerialNumber)
        Me.uegbpLBInstallation.Controls.Add(Me.cboSProduct)
        Me.uegbpLBInstallation.Controls.Add(Me.txtSSerialNo)
        Me.uegbpLBInstallation.Location = New System.Drawing.Point(-10000, -10000)
        Me.uegbpLBInstallation.Name = "uegbpLBInstallation"
        Me.uegbpLBInstallation.Size = New System.Drawing.Size(279, 173)
        Me.uegbpLBInstallation.TabIndex = 0
        Me.uegbpLBInstallation.Visible = False
        '
        'btnShowAll
        '
        Me.btnShowAll.Location = New System.Drawing.Point(173, 79)
        Me.btnShowAll.Name = "btnShowAll"
        Me.btnShowAll.Size = New System.Drawing.Size(75, 23)
        Me.btnShowAll.TabIndex = 29
        Me.btnShowAll.Text = "Show All"
        Me.btnShowAll.UseVisualStyleBackColor = True
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(73, 79)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(75, 23)
        Me.btnSearch.TabIndex = 28
        Me.btnSearch.Text = "Search"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'lblProduct
        '
        Me.lblProduct.AutoSize = True
        Me.lblProduct.BackColor = System.Drawing.Color.Transparent
        Me.lblProduct.Location = New System.Drawing.Point(3, 16)
        Me.lblProduct.Name = "lblProduct"
        Me.lblProduct.Size = New System.Drawing.Size(44, 13)
        Me.lblProduct.TabIndex = 24
        Me.lblProduct.Text = "Product"
        '
        'lblSerialNumber
        '
        Me.lblSerialNumber.AutoSize = True
        Me.lblSerialNumber.BackColor = System.Drawing.Color.Transparent
        Me.lblSerialNumber.Location = New System.Drawing.Point(3, 43)
        Me.lblSerialNumber.Name = "lblSerialNumber"
        Me.lblSerialNumber.Size = New System.Drawing.Size(53, 13)
        Me.lblSerialNumber.TabIndex = 22
        Me.lblSerialNumber.Text = "Serial No."
        '
        'cboSProduct
        '
        Me.cboSProduct.FormattingEnabled = True
        Me.cboSProduct.Location = New System.Drawing.Point(73, 13)
        Me.cboSProduct.Name = "cboSProduct"
        Me.cboSProduct.Size = New System.Drawing.Size(175, 21)
        Me.cboSProduct.TabIndex = 26
        '
        'txtSSerialNo
        '
        Me.txtSSerialNo.ForeColor = System.Drawing.Color.Black
        Me.txtSSerialNo.Location = New System.Drawing.Point(73, 40)
        Me.txtSSerialNo.MaxLength = 50
        Me.txtSSerialNo.Name = "txtSSerialNo"
        Me.txtSSerialNo.Size = New System.Drawing.Size(175, 21)
        Me.txtSSerialNo.TabIndex = 27
        '
        'frmRetailBilling_Installation
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1028, 746)
        Me.Controls.Add(Me.ugbDetails)
        Me.Controls.Add(Me.uegbLBInstSearch)
        Me.Controls.Add(Me.grdRBInstallation)
        Me.Controls.Add(Me.btnInstall)
        Me.Controls.Add(Me.tsRBInstallation)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Name = "frmRetailBilling_Installation"
        Me.ShowInTaskbar = False
        Me.Text = "Retail Billing - Installation"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.epRBInstallation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tsRBInstallation.ResumeLayout(False)
        Me.tsRBInstallation.PerformLayout()
        CType(Me.grdRBInstallation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbDetails.ResumeLayout(False)
        Me.ugbDetails.PerformLayout()
        CType(Me.uegbLBInstSearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uegbLBInstSearch.ResumeLayout(False)
        Me.uegbpLBInstallation.ResumeLayout(False)
        Me.uegbpLBInstallation.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents epRBInstallation As System.Windows.Forms.ErrorProvider
    Friend WithEvents tsRBInstallation As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssNew As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssDelete As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbExcel As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssSave As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents uegbLBInstSearch As Infragistics.Win.Misc.UltraExpandableGroupBox
    Friend WithEvents uegbpLBInstallation As Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
    Friend WithEvents btnShowAll As System.Windows.Forms.Button
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents lblProduct As System.Windows.Forms.Label
    Friend WithEvents lblSerialNumber As System.Windows.Forms.Label
    Friend WithEvents cboSProduct As System.Windows.Forms.ComboBox
    Friend WithEvents txtSSerialNo As System.Windows.Forms.TextBox
    Friend WithEvents grdRBInstallation As System.Windows.Forms.DataGridView
    Friend WithEvents btnInstall As System.Windows.Forms.Button
    Friend WithEvents ugbDetails As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lblDisplay As System.Windows.Forms.Label
    Friend WithEvents lblProDet As System.Windows.Forms.Label
    Friend WithEvents lblEmo As System.Windows.Forms.Label
End Class
End Namespace
