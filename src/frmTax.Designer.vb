Namespace Organizer
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTax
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
        Me.tsTax = New System.Windows.Forms.ToolStrip
        Me.tsbNew = New System.Windows.Forms.ToolStripButton
        Me.tssNew = New System.Windows.Forms.ToolStripSeparator
        Me.tsbSave = New System.Windows.Forms.ToolStripButton
        Me.tssSave = New System.Windows.Forms.ToolStripSeparator
        Me.tsbDelete = New System.Windows.Forms.ToolStripButton
        Me.tssDelete = New System.Windows.Forms.ToolStripSeparator
        Me.tsbClose = New System.Windows.Forms.ToolStripButton
        Me.grdTax = New System.Windows.Forms.DataGridView
        Me.epTax = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.ttTax = New System.Windows.Forms.ToolTip(Me.components)
        Me.ugbDetails = New Infragistics.Win.Misc.UltraGroupBox
        Me.lblDisplay = New System.Windows.Forms.Label
        Me.lblProDet = New System.Windows.Forms.Label
        Me.lblHead = New System.Windows.Forms.Label
        Me.uegbTaxSearch = New Infragistics.Win.Misc.UltraExpandableGroupBox
        Me.uegbpTax = New Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
        Me.btnShowAll = New System.Windows.Forms.Button
        Me.btnSearch = New System.Windows.Forms.Button
        Me.txtSearchName = New System.Windows.Forms.TextBox
        Me.lblNameSearch = New System.Windows.Forms.Label
        Me.ugbGeneral = New Infragistics.Win.Misc.UltraGroupBox
        Me.txtName = New System.Windows.Forms.TextBox
        Me.lblTaxName = New System.Windows.Forms.Label
        Me.txtPercentage = New System.Windows.Forms.TextBox
        Me.lblPercentage = New System.Windows.Forms.Label
        Me.txtAmount = New System.Windows.Forms.TextBox
        Me.lblAmount = New System.Windows.Forms.Label
        Me.chkIsActive = New System.Windows.Forms.CheckBox
        Me.optAdd = New System.Windows.Forms.RadioButton
        Me.optDeduct = New System.Windows.Forms.RadioButton
        Me.tsTax.SuspendLayout()
        CType(Me.grdTax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.epTax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbDetails.SuspendLayout()
        CType(Me.uegbTaxSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uegbTaxSearch.SuspendLayout()
        Me.uegbpTax.SuspendLayout()
        CType(Me.ugbGeneral, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbGeneral.SuspendLayout()
        Me.SuspendLayout()
        '
        'tsTax
        '
        Me.tsTax.BackColor = System.Drawing.Color.White
        Me.tsTax.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsTax.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbNew, Me.tssNew, Me.tsbSave, Me.tssSave, Me.tsbDelete, Me.tssDelete, Me.tsbClose})
        Me.tsTax.Location = New System.Drawing.Point(0, 0)
        Me.tsTax.Name = "tsTax"
        Me.tsTax.Size = New System.Drawing.Size(1028, 36)
        Me.tsTax.TabIndex = 0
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
        'grdTax
        '
        Me.grdTax.AllowUserToAddRows = False
        Me.grdTax.AllowUserToDeleteRows = False
        Me.grdTax.AllowUserToOrderColumns = True
        Me.grdTax.AllowUserToResizeRows = False
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.grdTax.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdTax.BackgroundColor = System.Drawing.Color.White
        Me.grdTax.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdTax.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdTax.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdTax.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grdTax.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdTax.EnableHeadersVisualStyles = False
        Me.grdTax.GridColor = System.Drawing.Color.Gray
        Me.grdTax.Location = New System.Drawing.Point(15, 120)
        Me.grdTax.MultiSelect = False
        Me.grdTax.Name = "grdTax"
        Me.grdTax.ReadOnly = True
        Me.grdTax.RowHeadersVisible = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        Me.grdTax.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.grdTax.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdTax.Size = New System.Drawing.Size(661, 275)
        Me.grdTax.StandardTab = True
        Me.grdTax.TabIndex = 1
        Me.grdTax.TabStop = False
        '
        'epTax
        '
        Me.epTax.ContainerControl = Me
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
        Me.lblHead.Size = New System.Drawing.Size(65, 32)
        Me.lblHead.TabIndex = 664
        Me.lblHead.Text = "Tax"
        '
        'lblProDet
        '
        Me.lblProDet.AutoSize = True
        Me.lblProDet.BackColor = System.Drawing.Color.Transparent
        Me.lblProDet.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProDet.ForeColor = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblProDet.Location = New System.Drawing.Point(68, 11)
        Me.lblProDet.Name = "lblProDet"
        Me.lblProDet.Size = New System.Drawing.Size(62, 32)
        Me.lblProDet.TabIndex = 670
        Me.lblProDet.Text = "List"
        '
        'uegbTaxSearch
        '
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BorderColor = System.Drawing.Color.Silver
        Me.uegbTaxSearch.ContentAreaAppearance = Appearance3
        Me.uegbTaxSearch.Controls.Add(Me.uegbpTax)
        Me.uegbTaxSearch.Expanded = False
        Me.uegbTaxSearch.ExpandedSize = New System.Drawing.Size(285, 122)
        Me.uegbTaxSearch.ExpansionIndicatorCollapsed = My.Resources.Resources.search
        Me.uegbTaxSearch.ExpansionIndicatorExpanded = My.Resources.Resources.search
        Appearance4.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        Appearance4.ForeColor = System.Drawing.Color.White
        Me.uegbTaxSearch.HeaderCollapsedAppearance = Appearance4
        Appearance5.BackColor = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance5.ForeColor = System.Drawing.Color.White
        Me.uegbTaxSearch.HeaderExpandedAppearance = Appearance5
        Me.uegbTaxSearch.HeaderClickAction = Infragistics.Win.Misc.GroupBoxHeaderClickAction.ToggleExpansion
        Me.uegbTaxSearch.Location = New System.Drawing.Point(684, 120)
        Me.uegbTaxSearch.Name = "uegbTaxSearch"
        Me.uegbTaxSearch.Size = New System.Drawing.Size(285, 28)
        Me.uegbTaxSearch.TabIndex = 19
        Me.uegbTaxSearch.Text = "Search"
        Me.uegbTaxSearch.ViewStyle = CType(3, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'uegbpTax
        '
        Me.uegbpTax.Controls.Add(Me.btnShowAll)
        Me.uegbpTax.Controls.Add(Me.btnSearch)
        Me.uegbpTax.Controls.Add(Me.lblNameSearch)
        Me.uegbpTax.Controls.Add(Me.txtSearchName)
        Me.uegbpTax.Location = New System.Drawing.Point(-10000, -10000)
        Me.uegbpTax.Name = "uegbpTax"
        Me.uegbpTax.Size = New System.Drawing.Size(279, 97)
        Me.uegbpTax.TabIndex = 0
        Me.uegbpTax.Visible = False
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
        Me.ugbGeneral.Controls.Add(Me.lblTaxName)
        Me.ugbGeneral.Controls.Add(Me.txtName)
        Me.ugbGeneral.Controls.Add(Me.lblPercentage)
        Me.ugbGeneral.Controls.Add(Me.txtPercentage)
        Me.ugbGeneral.Controls.Add(Me.lblAmount)
        Me.ugbGeneral.Controls.Add(Me.txtAmount)
        Me.ugbGeneral.Controls.Add(Me.chkIsActive)
        Me.ugbGeneral.Controls.Add(Me.optAdd)
        Me.ugbGeneral.Controls.Add(Me.optDeduct)
        Me.ugbGeneral.Location = New System.Drawing.Point(15, 405)
        Me.ugbGeneral.Name = "ugbGeneral"
        Me.ugbGeneral.Size = New System.Drawing.Size(803, 174)
        Me.ugbGeneral.TabIndex = 1004
        Me.ugbGeneral.Text = "General"
        '
        'lblTaxName
        '
        Me.lblTaxName.AutoSize = True
        Me.lblTaxName.BackColor = System.Drawing.Color.Transparent
        Me.lblTaxName.ForeColor = System.Drawing.Color.Black
        Me.lblTaxName.Location = New System.Drawing.Point(18, 29)
        Me.lblTaxName.Name = "lblTaxName"
        Me.lblTaxName.TabIndex = 40
        Me.lblTaxName.Text = "Name *"
        '
        'txtName
        '
        Me.txtName.ForeColor = System.Drawing.Color.Black
        Me.txtName.MaxLength = 50
        Me.txtName.Location = New System.Drawing.Point(111, 26)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(228, 21)
        Me.txtName.TabIndex = 1
        Me.ttTax.SetToolTip(Me.txtName, "Enter Tax name")
        '
        'lblPercentage
        '
        Me.lblPercentage.AutoSize = True
        Me.lblPercentage.BackColor = System.Drawing.Color.Transparent
        Me.lblPercentage.ForeColor = System.Drawing.Color.Black
        Me.lblPercentage.Location = New System.Drawing.Point(18, 65)
        Me.lblPercentage.Name = "lblPercentage"
        Me.lblPercentage.TabIndex = 41
        Me.lblPercentage.Text = "Percentage"
        '
        'txtPercentage
        '
        Me.txtPercentage.ForeColor = System.Drawing.Color.Black
        Me.txtPercentage.MaxLength = 10
        Me.txtPercentage.Location = New System.Drawing.Point(111, 62)
        Me.txtPercentage.Name = "txtPercentage"
        Me.txtPercentage.Size = New System.Drawing.Size(120, 21)
        Me.txtPercentage.TabIndex = 2
        '
        'lblAmount
        '
        Me.lblAmount.AutoSize = True
        Me.lblAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblAmount.ForeColor = System.Drawing.Color.Black
        Me.lblAmount.Location = New System.Drawing.Point(18, 101)
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.TabIndex = 42
        Me.lblAmount.Text = "Amount"
        '
        'txtAmount
        '
        Me.txtAmount.ForeColor = System.Drawing.Color.Black
        Me.txtAmount.MaxLength = 15
        Me.txtAmount.Location = New System.Drawing.Point(111, 98)
        Me.txtAmount.Name = "txtAmount"
        Me.txtAmount.Size = New System.Drawing.Size(120, 21)
        Me.txtAmount.TabIndex = 3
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
        Me.chkIsActive.TabIndex = 4
        '
        'optAdd
        '
        Me.optAdd.BackColor = System.Drawing.Color.Transparent
        Me.optAdd.Text = "Add"
        Me.optAdd.UseVisualStyleBackColor = False
        Me.optAdd.Checked = True
        Me.optAdd.Location = New System.Drawing.Point(363, 26)
        Me.optAdd.Name = "optAdd"
        Me.optAdd.Size = New System.Drawing.Size(80, 17)
        Me.optAdd.TabIndex = 5
        '
        'optDeduct
        '
        Me.optDeduct.BackColor = System.Drawing.Color.Transparent
        Me.optDeduct.Text = "Deduct"
        Me.optDeduct.UseVisualStyleBackColor = False
        Me.optDeduct.Location = New System.Drawing.Point(460, 26)
        Me.optDeduct.Name = "optDeduct"
        Me.optDeduct.Size = New System.Drawing.Size(80, 17)
        Me.optDeduct.TabIndex = 6
        '
        'frmTax
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1028, 746)
        Me.Controls.Add(Me.ugbGeneral)
        Me.Controls.Add(Me.ugbDetails)
        Me.Controls.Add(Me.uegbTaxSearch)
        Me.Controls.Add(Me.grdTax)
        Me.Controls.Add(Me.tsTax)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Name = "frmTax"
        Me.ShowInTaskbar = False
        Me.Text = "Tax"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.tsTax.ResumeLayout(False)
        Me.tsTax.PerformLayout()
        CType(Me.grdTax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.epTax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbDetails.ResumeLayout(False)
        Me.ugbDetails.PerformLayout()
        CType(Me.uegbTaxSearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uegbTaxSearch.ResumeLayout(False)
        Me.uegbpTax.ResumeLayout(False)
        Me.uegbpTax.PerformLayout()
        CType(Me.ugbGeneral, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbGeneral.ResumeLayout(False)
        Me.ugbGeneral.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tsTax As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssNew As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssSave As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssDelete As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents grdTax As System.Windows.Forms.DataGridView
    Friend WithEvents epTax As System.Windows.Forms.ErrorProvider
    Friend WithEvents ttTax As System.Windows.Forms.ToolTip
    Friend WithEvents ugbDetails As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lblDisplay As System.Windows.Forms.Label
    Friend WithEvents lblProDet As System.Windows.Forms.Label
    Friend WithEvents lblHead As System.Windows.Forms.Label
    Friend WithEvents uegbTaxSearch As Infragistics.Win.Misc.UltraExpandableGroupBox
    Friend WithEvents uegbpTax As Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
    Friend WithEvents btnShowAll As System.Windows.Forms.Button
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents txtSearchName As System.Windows.Forms.TextBox
    Friend WithEvents lblNameSearch As System.Windows.Forms.Label
    Friend WithEvents ugbGeneral As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents lblTaxName As System.Windows.Forms.Label
    Friend WithEvents txtPercentage As System.Windows.Forms.TextBox
    Friend WithEvents lblPercentage As System.Windows.Forms.Label
    Friend WithEvents txtAmount As System.Windows.Forms.TextBox
    Friend WithEvents lblAmount As System.Windows.Forms.Label
    Friend WithEvents chkIsActive As System.Windows.Forms.CheckBox
    Friend WithEvents optAdd As System.Windows.Forms.RadioButton
    Friend WithEvents optDeduct As System.Windows.Forms.RadioButton

End Class
End Namespace
