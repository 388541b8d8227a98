Namespace Organizer
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDirectBilling_Receiving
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
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.tsDBReceiving = New System.Windows.Forms.ToolStrip
        Me.tsbNew = New System.Windows.Forms.ToolStripButton
        Me.tssNew = New System.Windows.Forms.ToolStripSeparator
        Me.tsbSave = New System.Windows.Forms.ToolStripButton
        Me.tssSave = New System.Windows.Forms.ToolStripSeparator
        Me.tsbDelete = New System.Windows.Forms.ToolStripButton
        Me.tsbClose = New System.Windows.Forms.ToolStripButton
        Me.grdDBReceiving = New System.Windows.Forms.DataGridView
        Me.btnReceived = New System.Windows.Forms.Button
        Me.uegbBNSearch = New Infragistics.Win.Misc.UltraExpandableGroupBox
        Me.uegbpBNSearch = New Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
        Me.btnShowAll = New System.Windows.Forms.Button
        Me.btnSearch = New System.Windows.Forms.Button
        Me.lblSBillingName = New System.Windows.Forms.Label
        Me.txtSBillingName = New System.Windows.Forms.TextBox
        Me.epDBReceiving = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.ugbDetails = New Infragistics.Win.Misc.UltraGroupBox
        Me.lblDisplay = New System.Windows.Forms.Label
        Me.lblProDet = New System.Windows.Forms.Label
        Me.lblEmo = New System.Windows.Forms.Label
        Me.tsDBReceiving.SuspendLayout()
        CType(Me.grdDBReceiving, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uegbBNSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uegbBNSearch.SuspendLayout()
        Me.uegbpBNSearch.SuspendLayout()
        CType(Me.epDBReceiving, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbDetails.SuspendLayout()
        Me.SuspendLayout()
        '
        'tsDBReceiving
        '
        Me.tsDBReceiving.BackColor = System.Drawing.Color.White
        Me.tsDBReceiving.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsDBReceiving.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbNew, Me.tssNew, Me.tsbSave, Me.tssSave, Me.tsbDelete, Me.tsbClose})
        Me.tsDBReceiving.Location = New System.Drawing.Point(0, 0)
        Me.tsDBReceiving.Name = "tsDBReceiving"
        Me.tsDBReceiving.Size = New System.Drawing.Size(1028, 36)
        Me.tsDBReceiving.TabIndex = 5
        Me.tsDBReceiving.Text = "Parameter"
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
        'grdDBReceiving
        '
        Me.grdDBReceiving.AllowUserToAddRows = False
        Me.grdDBReceiving.AllowUserToDeleteRows = False
        Me.grdDBReceiving.AllowUserToOrderColumns = True
        Me.grdDBReceiving.AllowUserToResizeRows = False
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.grdDBReceiving.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdDBReceiving.BackgroundColor = System.Drawing.Color.White
        Me.grdDBReceiving.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdDBReceiving.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdDBReceiving.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdDBReceiving.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grdDBReceiving.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdDBReceiving.EnableHeadersVisualStyles = False
        Me.grdDBReceiving.GridColor = System.Drawing.Color.Gray
        Me.grdDBReceiving.Location = New System.Drawing.Point(90, 120)
        Me.grdDBReceiving.MultiSelect = False
        Me.grdDBReceiving.Name = "grdDBReceiving"
        Me.grdDBReceiving.ReadOnly = True
        Me.grdDBReceiving.RowHeadersVisible = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        Me.grdDBReceiving.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.grdDBReceiving.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdDBReceiving.Size = New System.Drawing.Size(672, 548)
        Me.grdDBReceiving.StandardTab = True
        Me.grdDBReceiving.TabIndex = 2
        Me.grdDBReceiving.TabStop = False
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
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.White
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance1.BorderColor = System.Drawing.Color.Silver
        Me.uegbBNSearch.Appearance = Appearance1
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.White
        Appearance2.BorderColor = System.Drawing.Color.Silver
        Me.uegbBNSearch.ContentAreaAppearance = Appearance2
        Me.uegbBNSearch.Controls.Add(Me.uegbpBNSearch)
        Me.uegbBNSearch.Expanded = False
        Me.uegbBNSearch.ExpandedSize = New System.Drawing.Size(254, 127)
        Me.uegbBNSearch.ExpansionIndicatorCollapsed = My.Resources.Resources.search
        Me.uegbBNSearch.ExpansionIndicatorExpanded = My.Resources.Resources.search
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance8.BorderColor = System.Drawing.Color.DarkGray
        Appearance8.ForeColor = System.Drawing.Color.Black
        Me.uegbBNSearch.HeaderAppearance = Appearance8
        Me.uegbBNSearch.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.uegbBNSearch.HeaderClickAction = Infragistics.Win.Misc.GroupBoxHeaderClickAction.ToggleExpansion
        Appearance3.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        Appearance3.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance3.BorderColor = System.Drawing.Color.DarkGray
        Appearance3.FontData.BoldAsString = "False"
        Appearance3.ForeColor = System.Drawing.Color.White
        Me.uegbBNSearch.HeaderCollapsedAppearance = Appearance3
        Appearance6.BackColor = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance6.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(117, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.HorizontalBump
        Appearance6.BorderColor = System.Drawing.Color.DarkGray
        Appearance6.FontData.BoldAsString = "False"
        Appearance6.ForeColor = System.Drawing.Color.White
        Me.uegbBNSearch.HeaderExpandedAppearance = Appearance6
        Appearance7.ForeColor = System.Drawing.Color.Gainsboro
        Me.uegbBNSearch.HeaderHotTrackingAppearance = Appearance7
        Me.uegbBNSearch.Location = New System.Drawing.Point(764, 120)
        Me.uegbBNSearch.Name = "uegbBNSearch"
        Me.uegbBNSearch.Size = New System.Drawing.Size(254, 28)
        Me.uegbBNSearch.TabIndex = 23
        Me.uegbBNSearch.Text = "Search"
        Me.uegbBNSearch.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Excel
        '
        'uegbpBNSearch
        '
        Me.uegbpBNSearch.Controls.Add(Me.btnShowAll)
        Me.uegbpBNSearch.Controls.Add(Me.btnSearch)
        Me.uegbpBNSearch.Controls.Add(Me.lblSBillingName)
        Me.uegbpBNSearch.Controls.Add(Me.txtSBillingName)
        Me.uegbpBNSearch.Location = New System.Drawing.Point(-10000, -10000)
        Me.uegbpBNSearch.Name = "uegbpBNSearch"
        Me.uegbpBNSearch.Size = New System.Drawing.Size(254, 105)
        Me.uegbpBNSearch.TabIndex = 0
        Me.uegbpBNSearch.Visible = False
        '
        'btnShowAll
        '
        Me.btnShowAll.Location = New System.Drawing.Point(159, 57)
        Me.btnShowAll.Name = "btnShowAll"
        Me.btnShowAll.Size = New System.Drawing.Size(75, 23)
        Me.btnShowAll.TabIndex = 26
        Me.btnShowAll.Text = "Show All"
        Me.btnShowAll.UseVisualStyleBackColor = True
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(66, 57)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(75, 23)
        Me.btnSearch.TabIndex = 25
        Me.btnSearch.Text = "Search"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'lblSBillingName
        '
        Me.lblSBillingName.AutoSize = True
        Me.lblSBillingName.BackColor = System.Drawing.Color.Transparent
        Me.lblSBillingName.Location = New System.Drawing.Point(2, 18)
        Me.lblSBillingName.Name = "lblSBillingName"
        Me.lblSBillingName.Size = New System.Drawing.Size(63, 13)
        Me.lblSBillingName.TabIndex = 22
        Me.lblSBillingName.Text = "Billing Name"
        '
        'txtSBillingName
        '
        Me.txtSBillingName.ForeColor = System.Drawing.Color.Black
        Me.txtSBillingName.Location = New System.Drawing.Point(66, 15)
        Me.txtSBillingName.MaxLength = 20
        Me.txtSBillingName.Name = "txtSBillingName"
        Me.txtSBillingName.Size = New System.Drawing.Size(168, 21)
        Me.txtSBillingName.TabIndex = 19
        '
        'epDBReceiving
        '
        Me.epDBReceiving.ContainerControl = Me
        '
        'ugbDetails
        '
        Appearance4.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(177, Byte), Integer))
        Appearance4.BackColor2 = System.Drawing.Color.White
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Me.ugbDetails.Appearance = Appearance4
        Me.ugbDetails.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.Heading2
        Me.ugbDetails.Controls.Add(Me.lblDisplay)
        Me.ugbDetails.Controls.Add(Me.lblProDet)
        Me.ugbDetails.Controls.Add(Me.lblEmo)
        Me.ugbDetails.Dock = System.Windows.Forms.DockStyle.Top
        Appearance5.BackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ugbDetails.HeaderAppearance = Appearance5
        Me.ugbDetails.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded4
        Me.ugbDetails.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.BottomRight
        Me.ugbDetails.Location = New System.Drawing.Point(0, 36)
        Me.ugbDetails.Name = "ugbDetails"
        Me.ugbDetails.Size = New System.Drawing.Size(1028, 58)
        Me.ugbDetails.TabIndex = 1011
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
        'frmDirectBilling_Receiving
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1028, 746)
        Me.Controls.Add(Me.ugbDetails)
        Me.Controls.Add(Me.uegbBNSearch)
        Me.Controls.Add(Me.btnReceived)
        Me.Controls.Add(Me.grdDBReceiving)
        Me.Controls.Add(Me.tsDBReceiving)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Name = "frmDirectBilling_Receiving"
        Me.ShowInTaskbar = False
        Me.Text = "Direct Billing - Receiving"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.tsDBReceiving.ResumeLayout(False)
        Me.tsDBReceiving.PerformLayout()
        CType(Me.grdDBReceiving, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uegbBNSearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uegbBNSearch.ResumeLayout(False)
        Me.uegbpBNSearch.ResumeLayout(False)
        Me.uegbpBNSearch.PerformLayout()
        CType(Me.epDBReceiving, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbDetails.ResumeLayout(False)
        Me.ugbDetails.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tsDBReceiving As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssNew As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssSave As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents grdDBReceiving As System.Windows.Forms.DataGridView
    Friend WithEvents btnReceived As System.Windows.Forms.Button
    Friend WithEvents uegbBNSearch As Infragistics.Win.Misc.UltraExpandableGroupBox
    Friend WithEvents uegbpBNSearch As Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
    Friend WithEvents btnShowAll As System.Windows.Forms.Button
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents lblSBillingName As System.Windows.Forms.Label
    Friend WithEvents txtSBillingName As System.Windows.Forms.TextBox
    Friend WithEvents epDBReceiving As System.Windows.Forms.ErrorProvider
    Friend WithEvents ugbDetails As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lblDisplay As System.Windows.Forms.Label
    Friend WithEvents lblProDet As System.Windows.Forms.Label
    Friend WithEvents lblEmo As System.Windows.Forms.Label
End Class
End Namespace
