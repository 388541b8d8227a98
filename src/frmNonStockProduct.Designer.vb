Namespace Organizer
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNonStockProduct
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
        Me.tsNonStockProduct = New System.Windows.Forms.ToolStrip
        Me.tsbNew = New System.Windows.Forms.ToolStripButton
        Me.tssNew = New System.Windows.Forms.ToolStripSeparator
        Me.tsbSave = New System.Windows.Forms.ToolStripButton
        Me.tssSave = New System.Windows.Forms.ToolStripSeparator
        Me.tsbDelete = New System.Windows.Forms.ToolStripButton
        Me.tssDelete = New System.Windows.Forms.ToolStripSeparator
        Me.tsbClose = New System.Windows.Forms.ToolStripButton
        Me.grdNonStockProduct = New System.Windows.Forms.DataGridView
        Me.epNonStockProduct = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.ttNonStockProduct = New System.Windows.Forms.ToolTip(Me.components)
        Me.ugbDetails = New Infragistics.Win.Misc.UltraGroupBox
        Me.lblDisplay = New System.Windows.Forms.Label
        Me.lblProDet = New System.Windows.Forms.Label
        Me.lblHead = New System.Windows.Forms.Label
        Me.uegbNonStockProductSearch = New Infragistics.Win.Misc.UltraExpandableGroupBox
        Me.uegbpNonStockProduct = New Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
        Me.btnShowAll = New System.Windows.Forms.Button
        Me.btnSearch = New System.Windows.Forms.Button
        Me.txtSearchName = New System.Windows.Forms.TextBox
        Me.lblNameSearch = New System.Windows.Forms.Label
        Me.ugbGeneral = New Infragistics.Win.Misc.UltraGroupBox
        Me.txtName = New System.Windows.Forms.TextBox
        Me.lblNProName = New System.Windows.Forms.Label
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.lblDescription = New System.Windows.Forms.Label
        Me.chkIsActive = New System.Windows.Forms.CheckBox
        Me.txtRate = New System.Windows.Forms.TextBox
        Me.lblRate = New System.Windows.Forms.Label
        Me.tsNonStockProduct.SuspendLayout()
        CType(Me.grdNonStockProduct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.epNonStockProduct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbDetails.SuspendLayout()
        CType(Me.uegbNonStockProductSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uegbNonStockProductSearch.SuspendLayout()
        Me.uegbpNonStockProduct.SuspendLayout()
        CType(Me.ugbGeneral, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbGeneral.SuspendLayout()
        Me.SuspendLayout()
        '
        'tsNonStockProduct
        '
        Me.tsNonStockProduct.BackColor = System.Drawing.Color.White
        Me.tsNonStockProduct.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsNonStockProduct.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbNew, Me.tssNew, Me.tsbSave, Me.tssSave, Me.tsbDelete, Me.tssDelete, Me.tsbClose})
        Me.tsNonStockProduct.Location = New System.Drawing.Point(0, 0)
        Me.tsNonStockProduct.Name = "tsNonStockProduct"
        Me.tsNonStockProduct.Size = New System.Drawing.Size(1028, 36)
        Me.tsNonStockProduct.TabIndex = 0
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
        'grdNonStockProduct
        '
        Me.grdNonStockProduct.AllowUserToAddRows = False
        Me.grdNonStockProduct.AllowUserToDeleteRows = False
        Me.grdNonStockProduct.AllowUserToOrderColumns = True
        Me.grdNonStockProduct.AllowUserToResizeRows = False
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.grdNonStockProduct.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdNonStockProduct.BackgroundColor = System.Drawing.Color.White
        Me.grdNonStockProduct.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdNonStockProduct.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdNonStockProduct.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdNonStockProduct.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grdNonStockProduct.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdNonStockProduct.EnableHeadersVisualStyles = False
        Me.grdNonStockProduct.GridColor = System.Drawing.Color.Gray
        Me.grdNonStockProduct.Location = New System.Drawing.Point(15, 120)
        Me.grdNonStockProduct.MultiSelect = False
        Me.grdNonStockProduct.Name = "grdNonStockProduct"
        Me.grdNonStockProduct.ReadOnly = True
        Me.grdNonStockProduct.RowHeadersVisible = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        Me.grdNonStockProduct.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.grdNonStockProduct.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdNonStockProduct.Size = New System.Drawing.Size(661, 275)
        Me.grdNonStockProduct.StandardTab = True
        Me.grdNonStockProduct.TabIndex = 1
        Me.grdNonStockProduct.TabStop = False
        '
        'epNonStockProduct
        '
        Me.epNonStockProduct.ContainerControl = Me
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
        Me.lblHead.Size = New System.Drawing.Size(275, 32)
        Me.lblHead.TabIndex = 664
        Me.lblHead.Text = "Non-Stock Product"
        '
        'lblProDet
        '
        Me.lblProDet.AutoSize = True
        Me.lblProDet.BackColor = System.Drawing.Color.Transparent
        Me.lblProDet.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProDet.ForeColor = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblProDet.Location = New System.Drawing.Point(278, 11)
        Me.lblProDet.Name = "lblProDet"
        Me.lblProDet.Size = New System.Drawing.Size(62, 32)
        Me.lblProDet.TabIndex = 670
        Me.lblProDet.Text = "List"
        '
        'uegbNonStockProductSearch
        '
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BorderColor = System.Drawing.Color.Silver
        Me.uegbNonStockProductSearch.ContentAreaAppearance = Appearance3
        Me.uegbNonStockProductSearch.Controls.Add(Me.uegbpNonStockProduct)
        Me.uegbNonStockProductSearch.Expanded = False
        Me.uegbNonStockProductSearch.ExpandedSize = New System.Drawing.Size(285, 122)
        Me.uegbNonStockProductSearch.ExpansionIndicatorCollapsed = My.Resources.Resources.search
        Me.uegbNonStockProductSearch.ExpansionIndicatorExpanded = My.Resources.Resources.search
        Appearance4.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        Appearance4.ForeColor = System.Drawing.Color.White
        Me.uegbNonStockProductSearch.HeaderCollapsedAppearance = Appearance4
        Appearance5.BackColor = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance5.ForeColor = System.Drawing.Color.White
        Me.uegbNonStockProductSearch.HeaderExpandedAppearance = Appearance5
        Me.uegbNonStockProductSearch.HeaderClickAction = Infragistics.Win.Misc.GroupBoxHeaderClickAction.ToggleExpansion
        Me.uegbNonStockProductSearch.Location = New System.Drawing.Point(684, 120)
        Me.uegbNonStockProductSearch.Name = "uegbNonStockProductSearch"
        Me.uegbNonStockProductSearch.Size = New System.Drawing.Size(285, 28)
        Me.uegbNonStockProductSearch.TabIndex = 19
        Me.uegbNonStockProductSearch.Text = "Search"
        Me.uegbNonStockProductSearch.ViewStyle = CType(3, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'uegbpNonStockProduct
        '
        Me.uegbpNonStockProduct.Controls.Add(Me.btnShowAll)
        Me.uegbpNonStockProduct.Controls.Add(Me.btnSearch)
        Me.uegbpNonStockProduct.Controls.Add(Me.lblNameSearch)
        Me.uegbpNonStockProduct.Controls.Add(Me.txtSearchName)
        Me.uegbpNonStockProduct.Location = New System.Drawing.Point(-10000, -10000)
        Me.uegbpNonStockProduct.Name = "uegbpNonStockProduct"
        Me.uegbpNonStockProduct.Size = New System.Drawing.Size(279, 97)
        Me.uegbpNonStockProduct.TabIndex = 0
        Me.uegbpNonStockProduct.Visible = False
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
        Me.lblNameSearch.Text = "Name"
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
        Me.ugbGeneral.Controls.Add(Me.lblNProName)
        Me.ugbGeneral.Controls.Add(Me.txtName)
        Me.ugbGeneral.Controls.Add(Me.lblDescription)
        Me.ugbGeneral.Controls.Add(Me.txtDescription)
        Me.ugbGeneral.Controls.Add(Me.chkIsActive)
        Me.ugbGeneral.Controls.Add(Me.lblRate)
        Me.ugbGeneral.Controls.Add(Me.txtRate)
        Me.ugbGeneral.Location = New System.Drawing.Point(15, 405)
        Me.ugbGeneral.Name = "ugbGeneral"
        Me.ugbGeneral.Size = New System.Drawing.Size(803, 174)
        Me.ugbGeneral.TabIndex = 1004
        Me.ugbGeneral.Text = "General"
        '
        'lblNProName
        '
        Me.lblNProName.AutoSize = True
        Me.lblNProName.BackColor = System.Drawing.Color.Transparent
        Me.lblNProName.ForeColor = System.Drawing.Color.Black
        Me.lblNProName.Location = New System.Drawing.Point(18, 29)
        Me.lblNProName.Name = "lblNProName"
        Me.lblNProName.TabIndex = 40
        Me.lblNProName.Text = "Name *"
        '
        'txtName
        '
        Me.txtName.ForeColor = System.Drawing.Color.Black
        Me.txtName.MaxLength = 50
        Me.txtName.Location = New System.Drawing.Point(111, 26)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(228, 21)
        Me.txtName.TabIndex = 1
        Me.ttNonStockProduct.SetToolTip(Me.txtName, "Enter Product name")
        '
        'lblDescription
        '
        Me.lblDescription.AutoSize = True
        Me.lblDescription.BackColor = System.Drawing.Color.Transparent
        Me.lblDescription.ForeColor = System.Drawing.Color.Black
        Me.lblDescription.Location = New System.Drawing.Point(18, 65)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.TabIndex = 41
        Me.lblDescription.Text = "Description"
        '
        'txtDescription
        '
        Me.txtDescription.ForeColor = System.Drawing.Color.Black
        Me.txtDescription.MaxLength = 250
        Me.txtDescription.Multiline = True
        Me.txtDescription.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtDescription.Location = New System.Drawing.Point(111, 62)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(228, 57)
        Me.txtDescription.TabIndex = 2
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
        Me.chkIsActive.Location = New System.Drawing.Point(19, 134)
        Me.chkIsActive.Name = "chkIsActive"
        Me.chkIsActive.Size = New System.Drawing.Size(106, 16)
        Me.chkIsActive.TabIndex = 3
        '
        'lblRate
        '
        Me.lblRate.AutoSize = True
        Me.lblRate.BackColor = System.Drawing.Color.Transparent
        Me.lblRate.ForeColor = System.Drawing.Color.Black
        Me.lblRate.Location = New System.Drawing.Point(362, 29)
        Me.lblRate.Name = "lblRate"
        Me.lblRate.TabIndex = 43
        Me.lblRate.Text = "Rate"
        '
        'txtRate
        '
        Me.txtRate.ForeColor = System.Drawing.Color.Black
        Me.txtRate.MaxLength = 15
        Me.txtRate.Location = New System.Drawing.Point(455, 26)
        Me.txtRate.Name = "txtRate"
        Me.txtRate.Size = New System.Drawing.Size(120, 21)
        Me.txtRate.TabIndex = 4
        '
        'frmNonStockProduct
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1028, 746)
        Me.Controls.Add(Me.ugbGeneral)
        Me.Controls.Add(Me.ugbDetails)
        Me.Controls.Add(Me.uegbNonStockProductSearch)
        Me.Controls.Add(Me.grdNonStockProduct)
        Me.Controls.Add(Me.tsNonStockProduct)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Name = "frmNonStockProduct"
        Me.ShowInTaskbar = False
        Me.Text = "Non-Stock Product"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.tsNonStockProduct.ResumeLayout(False)
        Me.tsNonStockProduct.PerformLayout()
        CType(Me.grdNonStockProduct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.epNonStockProduct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbDetails.ResumeLayout(False)
        Me.ugbDetails.PerformLayout()
        CType(Me.uegbNonStockProductSearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uegbNonStockProductSearch.ResumeLayout(False)
        Me.uegbpNonStockProduct.ResumeLayout(False)
        Me.uegbpNonStockProduct.PerformLayout()
        CType(Me.ugbGeneral, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbGeneral.ResumeLayout(False)
        Me.ugbGeneral.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tsNonStockProduct As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssNew As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssSave As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssDelete As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents grdNonStockProduct As System.Windows.Forms.DataGridView
    Friend WithEvents epNonStockProduct As System.Windows.Forms.ErrorProvider
    Friend WithEvents ttNonStockProduct As System.Windows.Forms.ToolTip
    Friend WithEvents ugbDetails As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lblDisplay As System.Windows.Forms.Label
    Friend WithEvents lblProDet As System.Windows.Forms.Label
    Friend WithEvents lblHead As System.Windows.Forms.Label
    Friend WithEvents uegbNonStockProductSearch As Infragistics.Win.Misc.UltraExpandableGroupBox
    Friend WithEvents uegbpNonStockProduct As Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
    Friend WithEvents btnShowAll As System.Windows.Forms.Button
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents txtSearchName As System.Windows.Forms.TextBox
    Friend WithEvents lblNameSearch As System.Windows.Forms.Label
    Friend WithEvents ugbGeneral As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents lblNProName As System.Windows.Forms.Label
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents chkIsActive As System.Windows.Forms.CheckBox
    Friend WithEvents txtRate As System.Windows.Forms.TextBox
    Friend WithEvents lblRate As System.Windows.Forms.Label

End Class
End Namespace
