Namespace Organizer
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLocalBilling_Installation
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
        Dim dataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim dataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim dataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.epLBInstallation = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.btnInstall = New System.Windows.Forms.Button
        Me.grdLBInstallation = New System.Windows.Forms.DataGridView
        Me.tsLBInstallation = New System.Windows.Forms.ToolStrip
        Me.tsbNew = New System.Windows.Forms.ToolStripButton
        Me.tssNew = New System.Windows.Forms.ToolStripSeparator
        Me.tsbSave = New System.Windows.Forms.ToolStripButton
        Me.tsbDelete = New System.Windows.Forms.ToolStripButton
        Me.tsbPrint = New System.Windows.Forms.ToolStripButton
        Me.tssDelete = New System.Windows.Forms.ToolStripSeparator
        Me.tsbExcel = New System.Windows.Forms.ToolStripButton
        Me.tssSave = New System.Windows.Forms.ToolStripSeparator
        Me.tsbClose = New System.Windows.Forms.ToolStripButton
        Me.ugbDetails = New Infragistics.Win.Misc.UltraGroupBox
        Me.lblDisplay = New System.Windows.Forms.Label
        Me.lblProDet = New System.Windows.Forms.Label
        Me.lblEmo = New System.Windows.Forms.Label
        Me.uegbLBInstSearch = New Infragistics.Win.Misc.UltraExpandableGroupBox
        Me.uegbpLBInstallation = New Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
        Me.btnShowAll = New System.Windows.Forms.Button
        Me.btnSearch = New System.Windows.Forms.Button
        Me.lblProduct = New System.Windows.Forms.Label
        Me.lblSerialNumber = New System.Windows.Forms.Label
        Me.cboSProduct = New System.Windows.Forms.ComboBox
        Me.txtSSerialNo = New System.Windows.Forms.TextBox
        CType(Me.epLBInstallation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdLBInstallation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tsLBInstallation.SuspendLayout()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbDetails.SuspendLayout()
        CType(Me.uegbLBInstSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uegbLBInstSearch.SuspendLayout()
        Me.uegbpLBInstallation.SuspendLayout()
        Me.SuspendLayout()
        '
        'epLBInstallation
        '
        Me.epLBInstallation.ContainerControl = Me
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
        'grdLBInstallation
        '
        Me.grdLBInstallation.AllowUserToAddRows = False
        Me.grdLBInstallation.AllowUserToDeleteRows = False
        Me.grdLBInstallation.AllowUserToOrderColumns = True
        Me.grdLBInstallation.AllowUserToResizeRows = False
        dataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        dataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.grdLBInstallation.AlternatingRowsDefaultCellStyle = dataGridViewCellStyle1
        Me.grdLBInstallation.BackgroundColor = System.Drawing.Color.White
        Me.grdLBInstallation.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdLBInstallation.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdLBInstallation.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        dataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        dataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        dataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        dataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        dataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        dataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        dataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdLBInstallation.ColumnHeadersDefaultCellStyle = dataGridViewCellStyle2
        Me.grdLBInstallation.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdLBInstallation.EnableHeadersVisualStyles = False
        Me.grdLBInstallation.GridColor = System.Drawing.Color.Gray
        Me.grdLBInstallation.Location = New System.Drawing.Point(90, 120)
        Me.grdLBInstallation.MultiSelect = False
        Me.grdLBInstallation.Name = "grdLBInstallation"
        Me.grdLBInstallation.ReadOnly = True
        Me.grdLBInstallation.RowHeadersVisible = False
        dataGridViewCellStyle9.BackColor = System.Drawing.Color.White
        dataGridViewCellStyle9.ForeColor = System.Drawing.Color.Black
        dataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        dataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.Black
        Me.grdLBInstallation.RowsDefaultCellStyle = dataGridViewCellStyle9
        Me.grdLBInstallation.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdLBInstallation.Size = New System.Drawing.Size(637, 548)
        Me.grdLBInstallation.StandardTab = True
        Me.grdLBInstallation.TabIndex = 2
        Me.grdLBInstallation.TabStop = False
        '
        'tsLBInstallation
        '
        Me.tsLBInstallation.BackColor = System.Drawing.Color.White
        Me.tsLBInstallation.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsLBInstallation.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbNew, Me.tssNew, Me.tsbSave, Me.tsbDelete, Me.tsbPrint, Me.tssDelete, Me.tsbExcel, Me.tssSave, Me.tsbClose})
        Me.tsLBInstallation.Location = New System.Drawing.Point(0, 0)
        Me.tsLBInstallation.Name = "tsLBInstallation"
        Me.tsLBInstallation.Size = New System.Drawing.Size(1028, 36)
        Me.tsLBInstallation.TabIndex = 15
        Me.tsLBInstallation.Text = "Parameter"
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
        Me.tsbPrint.Image = My.Resources.Resources.printer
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
        'ugbDetails
        '
        Appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(177, Byte), Integer))
        Appearance2.BackColor2 = System.Drawing.Color.White
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.ugbDetails.Appearance = Appearance2
        Me.ugbDetails.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RoundedSolid1
        Me.ugbDetails.Controls.Add(Me.lblDisplay)
        Me.ugbDetails.Controls.Add(Me.lblProDet)
        Me.ugbDetails.Controls.Add(Me.lblEmo)
        Me.ugbDetails.Dock = System.Windows.Forms.DockStyle.Top
        Appearance1.BackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ugbDetails.HeaderAppearance = Appearance1
        Me.ugbDetails.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.RoundedSolid
        Me.ugbDetails.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopRight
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
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BackColor2 = System.Drawing.Color.White
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance3.BorderColor = System.Drawing.Color.Silver
        Me.uegbLBInstSearch.Appearance = Appearance3
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BackColor2 = System.Drawing.Color.White
        Appearance4.BorderColor = System.Drawing.Color.Silver
        Me.uegbLBInstSearch.ContentAreaAppearance = Appearance4
        Me.uegbLBInstSearch.Controls.Add(Me.uegbpLBInstallation)
        Me.uegbLBInstSearch.Expanded = False
        Me.uegbLBInstSearch.ExpandedSize = New System.Drawing.Size(285, 151)
        Me.uegbLBInstSearch.ExpansionIndicatorCollapsed = My.Resources.Resources.search
        Me.uegbLBInstSearch.ExpansionIndicatorExpanded = My.Resources.Resources.search
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance5.BorderColor = System.Drawing.Color.DarkGray
        Appearance5.ForeColor = System.Drawing.Color.Black
        Me.uegbLBInstSearch.HeaderAppearance = Appearance5
        Me.uegbLBInstSearch.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.RoundedSoft
        Me.uegbLBInstSearch.HeaderClickAction = Infragistics.Win.Misc.GroupBoxHeaderClickAction.ToggleExpansion
        Appearance6.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        Appearance6.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance6.BorderColor = System.Drawing.Color.DarkGray
        Appearance6.FontData.BoldAsString = "False"
        Appearance6.ForeColor = System.Drawing.Color.White
        Me.uegbLBInstSearch.HeaderCollapsedAppearance = Appearance6
        Appearance7.BackColor = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance7.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(117, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.DiagonalLeft
        Appearance7.BorderColor = System.Drawing.Color.DarkGray
        Appearance7.FontData.BoldAsString = "False"
        Appearance7.ForeColor = System.Drawing.Color.White
        Me.uegbLBInstSearch.HeaderExpandedAppearance = Appearance7
        Appearance8.ForeColor = System.Drawing.Color.Gainsboro
        Me.uegbLBInstSearch.HeaderHotTrackingAppearance = Appearance8
        Me.uegbLBInstSearch.Location = New System.Drawing.Point(733, 120)
        Me.uegbLBInstSearch.Name = "uegbLBInstSearch"
        Me.uegbLBInstSearch.Size = New System.Drawing.Size(285, 28)
        Me.uegbLBInstSearch.TabIndex = 21
        Me.uegbLBInstSearch.Text = "Search"
        Me.uegbLBInstSearch.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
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
        Me.btnShowAll.TabIndex = 25
        Me.btnShowAll.Text = "Show All"
        Me.btnShowAll.UseVisualStyleBackColor = True
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(73, 79)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(75, 23)
        Me.btnSearch.TabIndex = 24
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
        Me.cboSProduct.ForeColor = System.Drawing.Color.Black
        Me.cboSProduct.FormattingEnabled = True
        Me.cboSProduct.Location = New System.Drawing.Point(73, 13)
        Me.cboSProduct.Name = "cboSProduct"
        Me.cboSProduct.Size = New System.Drawing.Size(175, 21)
        Me.cboSProduct.TabIndex = 22
        '
        'txtSSerialNo
        '
        Me.txtSSerialNo.ForeColor = System.Drawing.Color.Black
        Me.txtSSerialNo.Location = New System.Drawing.Point(73, 40)
        Me.txtSSerialNo.MaxLength = 50
        Me.txtSSerialNo.Name = "txtSSerialNo"
        Me.txtSSerialNo.Size = New System.Drawing.Size(175, 21)
        Me.txtSSerialNo.TabIndex = 23
        '
        'frmLocalBilling_Installation
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1028, 746)
        Me.Controls.Add(Me.ugbDetails)
        Me.Controls.Add(Me.uegbLBInstSearch)
        Me.Controls.Add(Me.tsLBInstallation)
        Me.Controls.Add(Me.grdLBInstallation)
        Me.Controls.Add(Me.btnInstall)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Name = "frmLocalBilling_Installation"
        Me.ShowInTaskbar = False
        Me.Text = "Local Billing - Installation"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.epLBInstallation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdLBInstallation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tsLBInstallation.ResumeLayout(False)
        Me.tsLBInstallation.PerformLayout()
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
    Friend WithEvents epLBInstallation As System.Windows.Forms.ErrorProvider
    Friend WithEvents btnInstall As System.Windows.Forms.Button
    Friend WithEvents grdLBInstallation As System.Windows.Forms.DataGridView
    Friend WithEvents tsLBInstallation As System.Windows.Forms.ToolStrip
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
    Friend WithEvents ugbDetails As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lblDisplay As System.Windows.Forms.Label
    Friend WithEvents lblProDet As System.Windows.Forms.Label
    Friend WithEvents lblEmo As System.Windows.Forms.Label
End Class
End Namespace
