Namespace Organizer
Partial Class frmReports
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DockAreaPane1 As Infragistics.Win.UltraWinDock.DockAreaPane = New Infragistics.Win.UltraWinDock.DockAreaPane(Infragistics.Win.UltraWinDock.DockedLocation.DockedLeft, New System.Guid("c48eb1c7-03f0-4635-aabc-297b04c615c3"))
        Dim DockableControlPane1 As Infragistics.Win.UltraWinDock.DockableControlPane = New Infragistics.Win.UltraWinDock.DockableControlPane(New System.Guid("dd8ca152-f3d8-4a53-b6a1-76ed3db90495"), New System.Guid("00000000-0000-0000-0000-000000000000"), -1, New System.Guid("c48eb1c7-03f0-4635-aabc-297b04c615c3"), -1)
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.tvtreeReport = New System.Windows.Forms.TreeView
        Me.btnEtExcel = New System.Windows.Forms.Button
        Me.tsReports = New System.Windows.Forms.ToolStrip
        Me.tsbClose = New System.Windows.Forms.ToolStripButton
        Me.tsbexporttoexcel = New System.Windows.Forms.ToolStripButton
        Me.tsmiOptions = New System.Windows.Forms.ToolStripSplitButton
        Me.tsmiFilter = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiGroup = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiAggregate = New System.Windows.Forms.ToolStripMenuItem
        Me.tsbFieldChooser = New System.Windows.Forms.ToolStripButton
        Me.grpFilter = New System.Windows.Forms.GroupBox
        Me.rbFilter = New System.Windows.Forms.RadioButton
        Me.rbShowAll = New System.Windows.Forms.RadioButton
        Me.btnGetReport = New System.Windows.Forms.Button
        Me.dtpToDate = New System.Windows.Forms.DateTimePicker
        Me.dtpFromDate = New System.Windows.Forms.DateTimePicker
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblTo = New System.Windows.Forms.Label
        Me.lblFrom = New System.Windows.Forms.Label
        Me.txtToNo = New System.Windows.Forms.TextBox
        Me.txtFromNo = New System.Windows.Forms.TextBox
        Me.rbDate = New System.Windows.Forms.RadioButton
        Me.rbNumber = New System.Windows.Forms.RadioButton
        Me.ugrdReports = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.ExcelReports = New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter(Me.components)
        Me.udreports = New Infragistics.Win.UltraWinDock.UltraDockManager(Me.components)
        Me._frmReportsUnpinnedTabAreaLeft = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
        Me._frmReportsUnpinnedTabAreaRight = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
        Me._frmReportsUnpinnedTabAreaTop = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
        Me._frmReportsUnpinnedTabAreaBottom = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
        Me._frmReportsAutoHideControl = New Infragistics.Win.UltraWinDock.AutoHideControl
        Me.WindowDockingArea1 = New Infragistics.Win.UltraWinDock.WindowDockingArea
        Me.DockableWindow1 = New Infragistics.Win.UltraWinDock.DockableWindow
        Me.ugbDetails = New Infragistics.Win.Misc.UltraGroupBox
        Me.lblDisplay = New System.Windows.Forms.Label
        Me.lblEmo = New System.Windows.Forms.Label
        Me.btnDates = New System.Windows.Forms.Button
        Me.Cmsquickdates = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmithisweek = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiLastWeek = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiThisMonth = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiLastMonth = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiThisYear = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiLastYear = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiAll = New System.Windows.Forms.ToolStripMenuItem
        Me.tsReports.SuspendLayout()
        Me.grpFilter.SuspendLayout()
        CType(Me.ugrdReports, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udreports, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WindowDockingArea1.SuspendLayout()
        Me.DockableWindow1.SuspendLayout()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbDetails.SuspendLayout()
        Me.Cmsquickdates.SuspendLayout()
        Me.SuspendLayout()
        '
        'tvtreeReport
        '
        Me.tvtreeReport.ForeColor = System.Drawing.Color.Black
        Me.tvtreeReport.HideSelection = False
        Me.tvtreeReport.Location = New System.Drawing.Point(0, 19)
        Me.tvtreeReport.Name = "tvtreeReport"
        Me.tvtreeReport.Size = New System.Drawing.Size(231, 691)
        Me.tvtreeReport.TabIndex = 1
        '
        'btnEtExcel
        '
        Me.btnEtExcel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEtExcel.ForeColor = System.Drawing.Color.Black
        Me.btnEtExcel.Location = New System.Drawing.Point(833, 0)
        Me.btnEtExcel.Name = "btnEtExcel"
        Me.btnEtExcel.Size = New System.Drawing.Size(109, 28)
        Me.btnEtExcel.TabIndex = 500
        Me.btnEtExcel.TabStop = False
        Me.btnEtExcel.Text = "Export To Excel"
        Me.btnEtExcel.UseVisualStyleBackColor = True
        Me.btnEtExcel.Visible = False
        '
        'tsReports
        '
        Me.tsReports.BackColor = System.Drawing.Color.White
        Me.tsReports.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsReports.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbClose, Me.tsbexporttoexcel, Me.tsmiOptions, Me.tsbFieldChooser})
        Me.tsReports.Location = New System.Drawing.Point(0, 0)
        Me.tsReports.Name = "tsReports"
        Me.tsReports.Size = New System.Drawing.Size(1028, 36)
        Me.tsReports.TabIndex = 10
        Me.tsReports.Text = "Parameter"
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
        'tsbexporttoexcel
        '
        Me.tsbexporttoexcel.Image = My.Resources.Resources.excel
        Me.tsbexporttoexcel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbexporttoexcel.Name = "tsbexporttoexcel"
        Me.tsbexporttoexcel.Size = New System.Drawing.Size(84, 33)
        Me.tsbexporttoexcel.Text = "Export to excel"
        Me.tsbexporttoexcel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tsmiOptions
        '
        Me.tsmiOptions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiFilter, Me.tsmiGroup, Me.tsmiAggregate})
        Me.tsmiOptions.Image = My.Resources.Resources.gear
        Me.tsmiOptions.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsmiOptions.Name = "tsmiOptions"
        Me.tsmiOptions.Size = New System.Drawing.Size(60, 33)
        Me.tsmiOptions.Text = "Options"
        Me.tsmiOptions.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tsmiFilter
        '
        Me.tsmiFilter.BackColor = System.Drawing.Color.White
        Me.tsmiFilter.Name = "tsmiFilter"
        Me.tsmiFilter.Size = New System.Drawing.Size(136, 22)
        Me.tsmiFilter.Text = "Filter"
        '
        'tsmiGroup
        '
        Me.tsmiGroup.BackColor = System.Drawing.Color.White
        Me.tsmiGroup.Name = "tsmiGroup"
        Me.tsmiGroup.Size = New System.Drawing.Size(136, 22)
        Me.tsmiGroup.Text = "Group"
        '
        'tsmiAggregate
        '
        Me.tsmiAggregate.BackColor = System.Drawing.Color.White
        Me.tsmiAggregate.Name = "tsmiAggregate"
        Me.tsmiAggregate.Size = New System.Drawing.Size(136, 22)
        Me.tsmiAggregate.Text = "Aggregate"
        '
        'tsbFieldChooser
        '
        Me.tsbFieldChooser.Image = My.Resources.Resources.checkbox
        Me.tsbFieldChooser.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbFieldChooser.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbFieldChooser.Name = "tsbFieldChooser"
        Me.tsbFieldChooser.Size = New System.Drawing.Size(76, 33)
        Me.tsbFieldChooser.Text = "Field Chooser"
        Me.tsbFieldChooser.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsbFieldChooser.Visible = False
        '
        'grpFilter
        '
        Me.grpFilter.BackColor = System.Drawing.Color.Transparent
        Me.grpFilter.Controls.Add(Me.rbFilter)
        Me.grpFilter.Controls.Add(Me.rbShowAll)
        Me.grpFilter.Location = New System.Drawing.Point(833, 105)
        Me.grpFilter.Name = "grpFilter"
        Me.grpFilter.Size = New System.Drawing.Size(162, 39)
        Me.grpFilter.TabIndex = 250
        Me.grpFilter.TabStop = False
        Me.grpFilter.Visible = False
        '
        'rbFilter
        '
        Me.rbFilter.AutoSize = True
        Me.rbFilter.Location = New System.Drawing.Point(94, 16)
        Me.rbFilter.Name = "rbFilter"
        Me.rbFilter.Size = New System.Drawing.Size(49, 17)
        Me.rbFilter.TabIndex = 252
        Me.rbFilter.Text = "Filter"
        Me.rbFilter.UseVisualStyleBackColor = True
        '
        'rbShowAll
        '
        Me.rbShowAll.AutoSize = True
        Me.rbShowAll.Checked = True
        Me.rbShowAll.Location = New System.Drawing.Point(6, 16)
        Me.rbShowAll.Name = "rbShowAll"
        Me.rbShowAll.Size = New System.Drawing.Size(65, 17)
        Me.rbShowAll.TabIndex = 251
        Me.rbShowAll.TabStop = True
        Me.rbShowAll.Text = "Show All"
        Me.rbShowAll.UseVisualStyleBackColor = True
        '
        'btnGetReport
        '
        Me.btnGetReport.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(177, Byte), Integer))
        Me.btnGetReport.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnGetReport.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGetReport.Location = New System.Drawing.Point(755, 119)
        Me.btnGetReport.Name = "btnGetReport"
        Me.btnGetReport.Size = New System.Drawing.Size(37, 23)
        Me.btnGetReport.TabIndex = 253
        Me.btnGetReport.Text = "Go"
        Me.btnGetReport.UseVisualStyleBackColor = False
        '
        'dtpToDate
        '
        Me.dtpToDate.Checked = False
        Me.dtpToDate.CustomFormat = ""
        Me.dtpToDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpToDate.Location = New System.Drawing.Point(629, 121)
        Me.dtpToDate.Name = "dtpToDate"
        Me.dtpToDate.Size = New System.Drawing.Size(88, 21)
        Me.dtpToDate.TabIndex = 9
        '
        'dtpFromDate
        '
        Me.dtpFromDate.Checked = False
        Me.dtpFromDate.CustomFormat = ""
        Me.dtpFromDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFromDate.Location = New System.Drawing.Point(522, 121)
        Me.dtpFromDate.Name = "dtpFromDate"
        Me.dtpFromDate.Size = New System.Drawing.Size(85, 21)
        Me.dtpFromDate.TabIndex = 8
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(609, 125)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(19, 13)
        Me.Label3.TabIndex = 213
        Me.Label3.Text = "To"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(485, 125)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(31, 13)
        Me.Label2.TabIndex = 212
        Me.Label2.Text = "From"
        '
        'lblTo
        '
        Me.lblTo.AutoSize = True
        Me.lblTo.Location = New System.Drawing.Point(361, 125)
        Me.lblTo.Name = "lblTo"
        Me.lblTo.Size = New System.Drawing.Size(19, 13)
        Me.lblTo.TabIndex = 212
        Me.lblTo.Text = "To"
        '
        'lblFrom
        '
        Me.lblFrom.AutoSize = True
        Me.lblFrom.Location = New System.Drawing.Point(239, 125)
        Me.lblFrom.Name = "lblFrom"
        Me.lblFrom.Size = New System.Drawing.Size(31, 13)
        Me.lblFrom.TabIndex = 211
        Me.lblFrom.Text = "From"
        '
        'txtToNo
        '
        Me.txtToNo.Location = New System.Drawing.Point(391, 122)
        Me.txtToNo.MaxLength = 8
        Me.txtToNo.Name = "txtToNo"
        Me.txtToNo.Size = New System.Drawing.Size(75, 21)
        Me.txtToNo.TabIndex = 6
        '
        'txtFromNo
        '
        Me.txtFromNo.Location = New System.Drawing.Point(276, 122)
        Me.txtFromNo.MaxLength = 8
        Me.txtFromNo.Name = "txtFromNo"
        Me.txtFromNo.Size = New System.Drawing.Size(75, 21)
        Me.txtFromNo.TabIndex = 5
        '
        'rbDate
        '
        Me.rbDate.AutoSize = True
        Me.rbDate.Location = New System.Drawing.Point(522, 101)
        Me.rbDate.Name = "rbDate"
        Me.rbDate.Size = New System.Drawing.Size(48, 17)
        Me.rbDate.TabIndex = 7
        Me.rbDate.TabStop = True
        Me.rbDate.Text = "Date"
        Me.rbDate.UseVisualStyleBackColor = True
        '
        'rbNumber
        '
        Me.rbNumber.AutoSize = True
        Me.rbNumber.Checked = True
        Me.rbNumber.Location = New System.Drawing.Point(276, 101)
        Me.rbNumber.Name = "rbNumber"
        Me.rbNumber.Size = New System.Drawing.Size(62, 17)
        Me.rbNumber.TabIndex = 4
        Me.rbNumber.TabStop = True
        Me.rbNumber.Text = "Number"
        Me.rbNumber.UseVisualStyleBackColor = True
        '
        'ugrdReports
        '
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.White
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ugrdReports.DisplayLayout.Appearance = Appearance1
        Me.ugrdReports.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance14.ForeColor = System.Drawing.Color.Black
        Me.ugrdReports.DisplayLayout.CaptionAppearance = Appearance14
        Appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        Appearance2.BorderColor = System.Drawing.SystemColors.Window
        Me.ugrdReports.DisplayLayout.GroupByBox.Appearance = Appearance2
        Appearance15.ForeColor = System.Drawing.Color.Black
        Me.ugrdReports.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance15
        Me.ugrdReports.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance16.BackColor = System.Drawing.Color.White
        Appearance16.BackColor2 = System.Drawing.Color.Gray
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop20
        Appearance16.ForeColor = System.Drawing.Color.DimGray
        Me.ugrdReports.DisplayLayout.GroupByBox.PromptAppearance = Appearance16
        Me.ugrdReports.DisplayLayout.MaxColScrollRegions = 1
        Me.ugrdReports.DisplayLayout.MaxRowScrollRegions = 1
        Appearance10.BackColor = System.Drawing.SystemColors.Window
        Appearance10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ugrdReports.DisplayLayout.Override.ActiveCellAppearance = Appearance10
        Appearance25.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Appearance25.ForeColor = System.Drawing.Color.Black
        Me.ugrdReports.DisplayLayout.Override.ActiveRowAppearance = Appearance25
        Me.ugrdReports.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[False]
        Me.ugrdReports.DisplayLayout.Override.AllowRowSummaries = Infragistics.Win.UltraWinGrid.AllowRowSummaries.[True]
        Me.ugrdReports.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[False]
        Me.ugrdReports.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.ugrdReports.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance9.BackColor = System.Drawing.Color.LightSteelBlue
        Appearance9.BackColor2 = System.Drawing.Color.White
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Me.ugrdReports.DisplayLayout.Override.CardAreaAppearance = Appearance9
        Appearance37.BorderColor = System.Drawing.Color.Silver
        Appearance37.TextTrimming = Infragistics.Win.TextTrimming.Word
        Me.ugrdReports.DisplayLayout.Override.CellAppearance = Appearance37
        Me.ugrdReports.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.ugrdReports.DisplayLayout.Override.CellPadding = 0
        Me.ugrdReports.DisplayLayout.Override.FilterUIType = Infragistics.Win.UltraWinGrid.FilterUIType.FilterRow
        Appearance8.BackColor = System.Drawing.Color.White
        Appearance8.BackColor2 = System.Drawing.Color.Gray
        Appearance8.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop20
        Appearance8.BorderColor = System.Drawing.SystemColors.Window
        Me.ugrdReports.DisplayLayout.Override.GroupByRowAppearance = Appearance8
        Appearance28.BackColor = System.Drawing.Color.FromArgb(CType(CType(117, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(117, Byte), Integer))
        Appearance28.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        Appearance28.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance28.FontData.SizeInPoints = 9.0!
        Appearance28.ForeColor = System.Drawing.Color.White
        Appearance28.TextHAlignAsString = "Left"
        Me.ugrdReports.DisplayLayout.Override.HeaderAppearance = Appearance28
        Me.ugrdReports.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.ugrdReports.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance5.BackColor = System.Drawing.Color.White
        Appearance5.BorderColor = System.Drawing.Color.Silver
        Me.ugrdReports.DisplayLayout.Override.RowAppearance = Appearance5
        Appearance19.BackColor = System.Drawing.Color.Silver
        Appearance19.BackColor2 = System.Drawing.Color.White
        Appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.ugrdReports.DisplayLayout.Override.RowSelectorAppearance = Appearance19
        Me.ugrdReports.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance27.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ugrdReports.DisplayLayout.Override.TemplateAddRowAppearance = Appearance27
        Me.ugrdReports.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.ugrdReports.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.ugrdReports.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ugrdReports.Location = New System.Drawing.Point(232, 150)
        Me.ugrdReports.Name = "ugrdReports"
        Me.ugrdReports.Size = New System.Drawing.Size(796, 535)
        Me.ugrdReports.TabIndex = 255
        '
        'udreports
        '
        Me.udreports.CaptionButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.udreports.CaptionStyle = Infragistics.Win.UltraWinDock.CaptionStyle.VisualStudio2005
        DockableControlPane1.Control = Me.tvtreeReport
        DockableControlPane1.OriginalControlBounds = New System.Drawing.Rectangle(4, 39, 229, 638)
        Appearance7.BackColor = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance7.BackColor2 = System.Drawing.Color.White
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance7.FontData.Name = "Verdana"
        Appearance7.FontData.SizeInPoints = 9.0!
        Appearance7.ForeColor = System.Drawing.Color.White
        DockableControlPane1.Settings.ActiveCaptionAppearance = Appearance7
        Appearance36.BackColor = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance36.BackColor2 = System.Drawing.Color.White
        Appearance36.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance36.FontData.Name = "Verdana"
        Appearance36.FontData.SizeInPoints = 9.0!
        Appearance36.ForeColor = System.Drawing.Color.White
        DockableControlPane1.Settings.Appearance = Appearance36
        Appearance35.BackColor = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance35.BackColor2 = System.Drawing.Color.White
        Appearance35.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance35.FontData.BoldAsString = "True"
        Appearance35.ForeColor = System.Drawing.Color.White
        DockableControlPane1.Settings.CaptionAppearance = Appearance35
        DockableControlPane1.Size = New System.Drawing.Size(100, 100)
        DockableControlPane1.Text = "Reports"
        DockAreaPane1.Panes.AddRange(New Infragistics.Win.UltraWinDock.DockablePaneBase() {DockableControlPane1})
        DockAreaPane1.Size = New System.Drawing.Size(231, 710)
        Me.udreports.DockAreas.AddRange(New Infragistics.Win.UltraWinDock.DockAreaPane() {DockAreaPane1})
        Me.udreports.HostControl = Me
        Me.udreports.ShowCloseButton = False
        Me.udreports.ShowPinButton = False
        Me.udreports.SplitterBarWidth = 1
        Appearance6.BackColor = System.Drawing.Color.Silver
        Me.udreports.UnpinnedTabAreaAppearance = Appearance6
        Me.udreports.UseDefaultContextMenus = False
        '
        '_frmReportsUnpinnedTabAreaLeft
        '
        Me._frmReportsUnpinnedTabAreaLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me._frmReportsUnpinnedTabAreaLeft.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmReportsUnpinnedTabAreaLeft.Location = New System.Drawing.Point(0, 36)
        Me._frmReportsUnpinnedTabAreaLeft.Name = "_frmReportsUnpinnedTabAreaLeft"
        Me._frmReportsUnpinnedTabAreaLeft.Owner = Me.udreports
        Me._frmReportsUnpinnedTabAreaLeft.Size = New System.Drawing.Size(0, 710)
        Me._frmReportsUnpinnedTabAreaLeft.TabIndex = 212
        '
        '_frmReportsUnpinnedTabAreaRight
        '
        Me._frmReportsUnpinnedTabAreaRight.Dock = System.Windows.Forms.DockStyle.Right
        Me._frmReportsUnpinnedTabAreaRight.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmReportsUnpinnedTabAreaRight.Location = New System.Drawing.Point(1028, 36)
        Me._frmReportsUnpinnedTabAreaRight.Name = "_frmReportsUnpinnedTabAreaRight"
        Me._frmReportsUnpinnedTabAreaRight.Owner = Me.udreports
        Me._frmReportsUnpinnedTabAreaRight.Size = New System.Drawing.Size(0, 710)
        Me._frmReportsUnpinnedTabAreaRight.TabIndex = 213
        '
        '_frmReportsUnpinnedTabAreaTop
        '
        Me._frmReportsUnpinnedTabAreaTop.Dock = System.Windows.Forms.DockStyle.Top
        Me._frmReportsUnpinnedTabAreaTop.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmReportsUnpinnedTabAreaTop.Location = New System.Drawing.Point(0, 36)
        Me._frmReportsUnpinnedTabAreaTop.Name = "_frmReportsUnpinnedTabAreaTop"
        Me._frmReportsUnpinnedTabAreaTop.Owner = Me.udreports
        Me._frmReportsUnpinnedTabAreaTop.Size = New System.Drawing.Size(1028, 0)
        Me._frmReportsUnpinnedTabAreaTop.TabIndex = 214
        '
        '_frmReportsUnpinnedTabAreaBottom
        '
        Me._frmReportsUnpinnedTabAreaBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me._frmReportsUnpinnedTabAreaBottom.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmReportsUnpinnedTabAreaBottom.Location = New System.Drawing.Point(0, 746)
        Me._frmReportsUnpinnedTabAreaBottom.Name = "_frmReportsUnpinnedTabAreaBottom"
        Me._frmReportsUnpinnedTabAreaBottom.Owner = Me.udreports
        Me._frmReportsUnpinnedTabAreaBottom.Size = New System.Drawing.Size(1028, 0)
        Me._frmReportsUnpinnedTabAreaBottom.TabIndex = 215
        '
        '_frmReportsAutoHideControl
        '
        Me._frmReportsAutoHideControl.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmReportsAutoHideControl.Location = New System.Drawing.Point(0, 0)
        Me._frmReportsAutoHideControl.Name = "_frmReportsAutoHideControl"
        Me._frmReportsAutoHideControl.Owner = Me.udreports
        Me._frmReportsAutoHideControl.Size = New System.Drawing.Size(0, 0)
        Me._frmReportsAutoHideControl.TabIndex = 216
        '
        'WindowDockingArea1
        '
        Me.WindowDockingArea1.Controls.Add(Me.DockableWindow1)
        Me.WindowDockingArea1.Dock = System.Windows.Forms.DockStyle.Left
        Me.WindowDockingArea1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WindowDockingArea1.Location = New System.Drawing.Point(0, 36)
        Me.WindowDockingArea1.Name = "WindowDockingArea1"
        Me.WindowDockingArea1.Owner = Me.udreports
        Me.WindowDockingArea1.Size = New System.Drawing.Size(232, 710)
        Me.WindowDockingArea1.TabIndex = 217
        '
        'DockableWindow1
        '
        Me.DockableWindow1.Controls.Add(Me.tvtreeReport)
        Me.DockableWindow1.Location = New System.Drawing.Point(0, 0)
        Me.DockableWindow1.Name = "DockableWindow1"
        Me.DockableWindow1.Owner = Me.udreports
        Me.DockableWindow1.Size = New System.Drawing.Size(231, 710)
        Me.DockableWindow1.TabIndex = 1006
        '
        'ugbDetails
        '
        Appearance17.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(177, Byte), Integer))
        Appearance17.BackColor2 = System.Drawing.Color.White
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.GlassBottom50
        Me.ugbDetails.Appearance = Appearance17
        Me.ugbDetails.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RectangularSolid
        Me.ugbDetails.Controls.Add(Me.lblDisplay)
        Me.ugbDetails.Controls.Add(Me.lblEmo)
        Me.ugbDetails.Dock = System.Windows.Forms.DockStyle.Top
        Appearance18.BackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ugbDetails.HeaderAppearance = Appearance18
        Me.ugbDetails.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded1
        Me.ugbDetails.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.LeftOutsideBorder
        Me.ugbDetails.Location = New System.Drawing.Point(232, 36)
        Me.ugbDetails.Name = "ugbDetails"
        Me.ugbDetails.Size = New System.Drawing.Size(796, 58)
        Me.ugbDetails.TabIndex = 1004
        '
        'lblDisplay
        '
        Me.lblDisplay.AutoEllipsis = True
        Me.lblDisplay.BackColor = System.Drawing.Color.Transparent
        Me.lblDisplay.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDisplay.ForeColor = System.Drawing.Color.Black
        Me.lblDisplay.Location = New System.Drawing.Point(458, 25)
        Me.lblDisplay.Name = "lblDisplay"
        Me.lblDisplay.Size = New System.Drawing.Size(334, 18)
        Me.lblDisplay.TabIndex = 672
        Me.lblDisplay.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblEmo
        '
        Me.lblEmo.AutoSize = True
        Me.lblEmo.BackColor = System.Drawing.Color.Transparent
        Me.lblEmo.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmo.ForeColor = System.Drawing.Color.Black
        Me.lblEmo.Location = New System.Drawing.Point(9, 11)
        Me.lblEmo.Name = "lblEmo"
        Me.lblEmo.Size = New System.Drawing.Size(106, 32)
        Me.lblEmo.TabIndex = 664
        Me.lblEmo.Text = "Report"
        '
        'btnDates
        '
        Me.btnDates.ContextMenuStrip = Me.Cmsquickdates
        Me.btnDates.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDates.ForeColor = System.Drawing.Color.Black
        Me.btnDates.Location = New System.Drawing.Point(723, 120)
        Me.btnDates.Name = "btnDates"
        Me.btnDates.Size = New System.Drawing.Size(22, 22)
        Me.btnDates.TabIndex = 1005
        Me.btnDates.Text = "Q"
        Me.btnDates.UseVisualStyleBackColor = True
        '
        'Cmsquickdates
        '
        Me.Cmsquickdates.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmithisweek, Me.tsmiLastWeek, Me.tsmiThisMonth, Me.tsmiLastMonth, Me.tsmiThisYear, Me.tsmiLastYear, Me.tsmiAll})
        Me.Cmsquickdates.Name = "Cmsquickdates"
        Me.Cmsquickdates.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.Cmsquickdates.Size = New System.Drawing.Size(139, 158)
        '
        'tsmithisweek
        '
        Me.tsmithisweek.Name = "tsmithisweek"
        Me.tsmithisweek.Size = New System.Drawing.Size(138, 22)
        Me.tsmithisweek.Text = "This Week"
        '
        'tsmiLastWeek
        '
        Me.tsmiLastWeek.Name = "tsmiLastWeek"
        Me.tsmiLastWeek.Size = New System.Drawing.Size(138, 22)
        Me.tsmiLastWeek.Text = "Lask Week"
        '
        'tsmiThisMonth
        '
        Me.tsmiThisMonth.Name = "tsmiThisMonth"
        Me.tsmiThisMonth.Size = New System.Drawing.Size(138, 22)
        Me.tsmiThisMonth.Text = "This Month"
        '
        'tsmiLastMonth
        '
        Me.tsmiLastMonth.Name = "tsmiLastMonth"
        Me.tsmiLastMonth.Size = New System.Drawing.Size(138, 22)
        Me.tsmiLastMonth.Text = "Last Month"
        '
        'tsmiThisYear
        '
        Me.tsmiThisYear.Name = "tsmiThisYear"
        Me.tsmiThisYear.Size = New System.Drawing.Size(138, 22)
        Me.tsmiThisYear.Text = "This Year"
        '
        'tsmiLastYear
        '
        Me.tsmiLastYear.Name = "tsmiLastYear"
        Me.tsmiLastYear.Size = New System.Drawing.Size(138, 22)
        Me.tsmiLastYear.Text = "Last Year"
        '
        'tsmiAll
        '
        Me.tsmiAll.Name = "tsmiAll"
        Me.tsmiAll.Size = New System.Drawing.Size(138, 22)
        Me.tsmiAll.Text = "All"
        '
        'frmReports
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1028, 746)
        Me.Controls.Add(Me._frmReportsAutoHideControl)
        Me.Controls.Add(Me.btnDates)
        Me.Controls.Add(Me.ugbDetails)
        Me.Controls.Add(Me.dtpToDate)
        Me.Controls.Add(Me.btnGetReport)
        Me.Controls.Add(Me.dtpFromDate)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.grpFilter)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblTo)
        Me.Controls.Add(Me.lblFrom)
        Me.Controls.Add(Me.ugrdReports)
        Me.Controls.Add(Me.txtToNo)
        Me.Controls.Add(Me.btnEtExcel)
        Me.Controls.Add(Me.txtFromNo)
        Me.Controls.Add(Me.rbDate)
        Me.Controls.Add(Me.rbNumber)
        Me.Controls.Add(Me._frmReportsUnpinnedTabAreaLeft)
        Me.Controls.Add(Me._frmReportsUnpinnedTabAreaTop)
        Me.Controls.Add(Me._frmReportsUnpinnedTabAreaBottom)
        Me.Controls.Add(Me._frmReportsUnpinnedTabAreaRight)
        Me.Controls.Add(Me.WindowDockingArea1)
        Me.Controls.Add(Me.tsReports)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Name = "frmReports"
        Me.Text = "Reports"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.tsReports.ResumeLayout(False)
        Me.tsReports.PerformLayout()
        Me.grpFilter.ResumeLayout(False)
        Me.grpFilter.PerformLayout()
        CType(Me.ugrdReports, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udreports, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WindowDockingArea1.ResumeLayout(False)
        Me.DockableWindow1.ResumeLayout(False)
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbDetails.ResumeLayout(False)
        Me.ugbDetails.PerformLayout()
        Me.Cmsquickdates.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
