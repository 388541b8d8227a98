Namespace Organizer
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStockMaintainance_Receiving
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
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.epSMReceiving = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.tsSMReceiving = New System.Windows.Forms.ToolStrip
        Me.tsbNew = New System.Windows.Forms.ToolStripButton
        Me.tssNew = New System.Windows.Forms.ToolStripSeparator
        Me.tsbSave = New System.Windows.Forms.ToolStripButton
        Me.tssSave = New System.Windows.Forms.ToolStripSeparator
        Me.tsbDelete = New System.Windows.Forms.ToolStripButton
        Me.tsbClose = New System.Windows.Forms.ToolStripButton
        Me.grdSMReceiving = New System.Windows.Forms.DataGridView
        Me.btnReceived = New System.Windows.Forms.Button
        Me.uegbBNSearch = New Infragistics.Win.Misc.UltraExpandableGroupBox
        Me.uegbpBNSearch = New Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
        Me.cboSProduct = New System.Windows.Forms.ComboBox
        Me.lblProduct = New System.Windows.Forms.Label
        Me.dtpSOrderDate = New System.Windows.Forms.DateTimePicker
        Me.lblSOrderDate = New System.Windows.Forms.Label
        Me.btnShowAll = New System.Windows.Forms.Button
        Me.btnSearch = New System.Windows.Forms.Button
        Me.lblSOrderNo = New System.Windows.Forms.Label
        Me.txtSOrderNo = New System.Windows.Forms.TextBox
        Me.ugbDetails = New Infragistics.Win.Misc.UltraGroupBox
        Me.lblDisplay = New System.Windows.Forms.Label
        Me.lblProDet = New System.Windows.Forms.Label
        Me.lblEmo = New System.Windows.Forms.Label
        CType(Me.epSMReceiving, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tsSMReceiving.SuspendLayout()
        CType(Me.grdSMReceiving, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uegbBNSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uegbBNSearch.SuspendLayout()
        Me.uegbpBNSearch.SuspendLayout()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbDetails.SuspendLayout()
        Me.SuspendLayout()
        '
        'epSMReceiving
        '
        Me.epSMReceiving.ContainerControl = Me
        '
        'tsSMReceiving
        '
        Me.tsSMReceiving.BackColor = System.Drawing.Color.White
        Me.tsSMReceiving.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsSMReceiving.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbNew, Me.tssNew, Me.tsbSave, Me.tssSave, Me.tsbDelete, Me.tsbClose})
        Me.tsSMReceiving.Location = New System.Drawing.Point(0, 0)
        Me.tsSMReceiving.Name = "tsSMReceiving"
        Me.tsSMReceiving.Size = New System.Drawing.Size(1028, 36)
        Me.tsSMReceiving.TabIndex = 6
        Me.tsSMReceiving.Text = "Parameter"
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
        'tssSave
        '
        Me.tssSave.Name = "tssSave"
        Me.tssSave.Size = New System.Drawing.Size(6, 36)
        Me.tssSave.Visible = False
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
        'grdSMReceiving
        '
        Me.grdSMReceiving.AllowUserToAddRows = False
        Me.grdSMReceiving.AllowUserToDeleteRows = False
        Me.grdSMReceiving.AllowUserToOrderColumns = True
        Me.grdSMReceiving.AllowUserToResizeRows = False
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        Me.grdSMReceiving.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle3
        Me.grdSMReceiving.BackgroundColor = System.Drawing.Color.White
        Me.grdSMReceiving.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdSMReceiving.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdSMReceiving.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdSMReceiving.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.grdSMReceiving.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdSMReceiving.EnableHeadersVisualStyles = False
        Me.grdSMReceiving.GridColor = System.Drawing.Color.Gray
        Me.grdSMReceiving.Location = New System.Drawing.Point(90, 120)
        Me.grdSMReceiving.MultiSelect = False
        Me.grdSMReceiving.Name = "grdSMReceiving"
        Me.grdSMReceiving.ReadOnly = True
        Me.grdSMReceiving.RowHeadersVisible = False
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        Me.grdSMReceiving.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.grdSMReceiving.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdSMReceiving.Size = New System.Drawing.Size(672, 548)
        Me.grdSMReceiving.StandardTab = True
        Me.grdSMReceiving.TabIndex = 0
        Me.grdSMReceiving.TabStop = False
        '
        'btnReceived
        '
        Me.btnReceived.BackColor = System.Drawing.Color.Transparent
        Me.btnReceived.Location = New System.Drawing.Point(12, 120)
        Me.btnReceived.Name = "btnReceived"
        Me.btnReceived.Size = New System.Drawing.Size(75, 31)
        Me.btnReceived.TabIndex = 1
        Me.btnReceived.Text = "Received"
        Me.btnReceived.UseVisualStyleBackColor = False
        '
        'uegbBNSearch
        '
        Appearance35.BackColor = System.Drawing.Color.White
        Appearance35.BackColor2 = System.Drawing.Color.White
        Appearance35.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance35.BorderColor = System.Drawing.Color.Silver
        Me.uegbBNSearch.Appearance = Appearance35
        Appearance27.BackColor = System.Drawing.Color.White
        Appearance27.BackColor2 = System.Drawing.Color.White
        Appearance27.BorderColor = System.Drawing.Color.Silver
        Me.uegbBNSearch.ContentAreaAppearance = Appearance27
        Me.uegbBNSearch.Controls.Add(Me.uegbpBNSearch)
        Me.uegbBNSearch.Expanded = False
        Me.uegbBNSearch.ExpandedSize = New System.Drawing.Size(254, 197)
        Me.uegbBNSearch.ExpansionIndicatorCollapsed = My.Resources.Resources.search
        Me.uegbBNSearch.ExpansionIndicatorExpanded = My.Resources.Resources.search
        Appearance31.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance31.BorderColor = System.Drawing.Color.DarkGray
        Appearance31.ForeColor = System.Drawing.Color.Black
        Me.uegbBNSearch.HeaderAppearance = Appearance31
        Me.uegbBNSearch.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.RoundedRectangle2
        Me.uegbBNSearch.HeaderClickAction = Infragistics.Win.Misc.GroupBoxHeaderClickAction.ToggleExpansion
        Appearance28.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        Appearance28.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        Appearance28.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance28.BorderColor = System.Drawing.Color.Gray
        Appearance28.FontData.BoldAsString = "False"
        Appearance28.ForeColor = System.Drawing.Color.White
        Me.uegbBNSearch.HeaderCollapsedAppearance = Appearance28
        Appearance32.BackColor = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance32.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(117, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance32.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalReverseBump
        Appearance32.BorderColor = System.Drawing.Color.DarkGray
        Appearance32.FontData.BoldAsString = "False"
        Appearance32.ForeColor = System.Drawing.Color.White
        Me.uegbBNSearch.HeaderExpandedAppearance = Appearance32
        Appearance34.ForeColor = System.Drawing.Color.Gainsboro
        Me.uegbBNSearch.HeaderHotTrackingAppearance = Appearance34
        Me.uegbBNSearch.Location = New System.Drawing.Point(765, 120)
        Me.uegbBNSearch.Name = "uegbBNSearch"
        Me.uegbBNSearch.Size = New System.Drawing.Size(254, 28)
        Me.uegbBNSearch.TabIndex = 13
        Me.uegbBNSearch.Text = "Search"
        Me.uegbBNSearch.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'uegbpBNSearch
        '
        Me.uegbpBNSearch.Controls.Add(Me.cboSProduct)
        Me.uegbpBNSearch.Controls.Add(Me.lblProduct)
        Me.uegbpBNSearch.Controls.Add(Me.dtpSOrderDate)
        Me.uegbpBNSearch.Controls.Add(Me.lblSOrderDate)
        Me.uegbpBNSearch.Controls.Add(Me.btnShowAll)
        Me.uegbpBNSearch.Controls.Add(Me.btnSearch)
        Me.uegbpBNSearch.Controls.Add(Me.lblSOrderNo)
        Me.uegbpBNSearch.Controls.Add(Me.txtSOrderNo)
        Me.uegbpBNSearch.Location = New System.Drawing.Point(-10000, -10000)
        Me.uegbpBNSearch.Name = "uegbpBNSearch"
        Me.uegbpBNSearch.Size = New System.Drawing.Size(248, 158)
        Me.uegbpBNSearch.TabIndex = 0
        Me.uegbpBNSearch.Visible = False
        '
        'cboSProduct
        '
        Me.cboSProduct.ForeColor = System.Drawing.Color.Black
        Me.cboSProduct.FormattingEnabled = True
        Me.cboSProduct.Location = New System.Drawing.Point(71, 85)
        Me.cboSProduct.Name = "cboSProduct"
        Me.cboSProduct.Size = New System.Drawing.Size(157, 21)
        Me.cboSProduct.TabIndex = 16
        '
        'lblProduct
        '
        Me.lblProduct.AutoSize = True
        Me.lblProduct.BackColor = System.Drawing.Color.Transparent
        Me.lblProduct.Location = New System.Drawing.Point(3, 88)
        Me.lblProduct.Name = "lblProduct"
        Me.lblProduct.Size = New System.Drawing.Size(44, 13)
        Me.lblProduct.TabIndex = 29
        Me.lblProduct.Text = "Product"
        '
        'dtpSOrderDate
        '
        Me.dtpSOrderDate.Checked = False
        Me.dtpSOrderDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpSOrderDate.Location = New System.Drawing.Point(71, 50)
        Me.dtpSOrderDate.Name = "dtpSOrderDate"
        Me.dtpSOrderDate.ShowCheckBox = True
        Me.dtpSOrderDate.Size = New System.Drawing.Size(98, 21)
        Me.dtpSOrderDate.TabIndex = 15
        '
        'lblSOrderDate
        '
        Me.lblSOrderDate.AutoSize = True
        Me.lblSOrderDate.BackColor = System.Drawing.Color.Transparent
        Me.lblSOrderDate.Location = New System.Drawing.Point(3, 54)
        Me.lblSOrderDate.Name = "lblSOrderDate"
        Me.lblSOrderDate.Size = New System.Drawing.Size(61, 13)
        Me.lblSOrderDate.TabIndex = 27
        Me.lblSOrderDate.Text = "Order Date"
        '
        'btnShowAll
        '
        Me.btnShowAll.Location = New System.Drawing.Point(153, 127)
        Me.btnShowAll.Name = "btnShowAll"
        Me.btnShowAll.Size = New System.Drawing.Size(75, 23)
        Me.btnShowAll.TabIndex = 18
        Me.btnShowAll.Text = "Show All"
        Me.btnShowAll.UseVisualStyleBackColor = True
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(71, 127)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(75, 23)
        Me.btnSearch.TabIndex = 17
        Me.btnSearch.Text = "Search"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'lblSOrderNo
        '
        Me.lblSOrderNo.AutoSize = True
        Me.lblSOrderNo.BackColor = System.Drawing.Color.Transparent
        Me.lblSOrderNo.Location = New System.Drawing.Point(3, 18)
        Me.lblSOrderNo.Name = "lblSOrderNo"
        Me.lblSOrderNo.Size = New System.Drawing.Size(55, 13)
        Me.lblSOrderNo.TabIndex = 22
        Me.lblSOrderNo.Text = "Order No."
        '
        'txtSOrderNo
        '
        Me.txtSOrderNo.ForeColor = System.Drawing.Color.Black
        Me.txtSOrderNo.Location = New System.Drawing.Point(71, 15)
        Me.txtSOrderNo.MaxLength = 20
        Me.txtSOrderNo.Name = "txtSOrderNo"
        Me.txtSOrderNo.Size = New System.Drawing.Size(101, 21)
        Me.txtSOrderNo.TabIndex = 14
        '
        'ugbDetails
        '
        Appearance30.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(177, Byte), Integer))
        Appearance30.BackColor2 = System.Drawing.Color.White
        Appearance30.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop50Percent
        Me.ugbDetails.Appearance = Appearance30
        Me.ugbDetails.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RoundedSoftCorners
        Me.ugbDetails.Controls.Add(Me.lblDisplay)
        Me.ugbDetails.Controls.Add(Me.lblProDet)
        Me.ugbDetails.Controls.Add(Me.lblEmo)
        Me.ugbDetails.Dock = System.Windows.Forms.DockStyle.Top
        Appearance29.BackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ugbDetails.HeaderAppearance = Appearance29
        Me.ugbDetails.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.Etched
        Me.ugbDetails.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.BottomLeft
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
        Me.lblProDet.Location = New System.Drawing.Point(148, 11)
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
        Me.lblEmo.Size = New System.Drawing.Size(144, 32)
        Me.lblEmo.TabIndex = 664
        Me.lblEmo.Text = "Receiving"
        '
        'frmStockMaintainance_Receiving
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1028, 746)
        Me.Controls.Add(Me.ugbDetails)
        Me.Controls.Add(Me.uegbBNSearch)
        Me.Controls.Add(Me.btnReceived)
        Me.Controls.Add(Me.grdSMReceiving)
        Me.Controls.Add(Me.tsSMReceiving)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Name = "frmStockMaintainance_Receiving"
        Me.ShowInTaskbar = False
        Me.Text = "Stock Maintenance - Receiving"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.epSMReceiving, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tsSMReceiving.ResumeLayout(False)
        Me.tsSMReceiving.PerformLayout()
        CType(Me.grdSMReceiving, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uegbBNSearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uegbBNSearch.ResumeLayout(False)
        Me.uegbpBNSearch.ResumeLayout(False)
        Me.uegbpBNSearch.PerformLayout()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbDetails.ResumeLayout(False)
        Me.ugbDetails.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents epSMReceiving As System.Windows.Forms.ErrorProvider
    Friend WithEvents tsSMReceiving As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssNew As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssSave As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents grdSMReceiving As System.Windows.Forms.DataGridView
    Friend WithEvents btnReceived As System.Windows.Forms.Button
    Friend WithEvents uegbBNSearch As Infragistics.Win.Misc.UltraExpandableGroupBox
    Friend WithEvents uegbpBNSearch As Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
    Friend WithEvents btnShowAll As System.Windows.Forms.Button
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents lblSOrderNo As System.Windows.Forms.Label
    Friend WithEvents txtSOrderNo As System.Windows.Forms.TextBox
    Friend WithEvents dtpSOrderDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblSOrderDate As System.Windows.Forms.Label
    Friend WithEvents cboSProduct As System.Windows.Forms.ComboBox
    Friend WithEvents lblProduct As System.Windows.Forms.Label
    Friend WithEvents ugbDetails As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lblDisplay As System.Windows.Forms.Label
    Friend WithEvents lblProDet As System.Windows.Forms.Label
    Friend WithEvents lblEmo As System.Windows.Forms.Label
End Class
End Namespace
