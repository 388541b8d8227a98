Namespace Organizer
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDashBoard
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
        Dim ucSalesChart_Fill_3 As Infragistics.UltraChart.Resources.Appearance.PaintElement = New Infragistics.UltraChart.Resources.Appearance.PaintElement
        Dim ucSalesChart_Effect_3 As Infragistics.UltraChart.Resources.Appearance.GradientEffect = New Infragistics.UltraChart.Resources.Appearance.GradientEffect
        Dim ucChartService_Fill_3 As Infragistics.UltraChart.Resources.Appearance.PaintElement = New Infragistics.UltraChart.Resources.Appearance.PaintElement
        Dim ucChartService_Effect_5 As Infragistics.UltraChart.Resources.Appearance.GradientEffect = New Infragistics.UltraChart.Resources.Appearance.GradientEffect
        Me.grpSales = New System.Windows.Forms.GroupBox
        Me.btnBreakChart = New System.Windows.Forms.Button
        Me.btnGetSalesChart = New System.Windows.Forms.Button
        Me.lblTo = New System.Windows.Forms.Label
        Me.lblFrom = New System.Windows.Forms.Label
        Me.dtpSalesToDate = New System.Windows.Forms.DateTimePicker
        Me.dtpSalesFromDate = New System.Windows.Forms.DateTimePicker
        Me.ucSalesChart = New Infragistics.Win.UltraWinChart.UltraChart
        Me.grpServiceChart = New System.Windows.Forms.GroupBox
        Me.dtpGetSerChart = New System.Windows.Forms.Button
        Me.lblserTo = New System.Windows.Forms.Label
        Me.lblSerFrom = New System.Windows.Forms.Label
        Me.dtpSerTo = New System.Windows.Forms.DateTimePicker
        Me.dtpSerFrom = New System.Windows.Forms.DateTimePicker
        Me.ucChartService = New Infragistics.Win.UltraWinChart.UltraChart
        Me.grpSales.SuspendLayout()
        CType(Me.ucSalesChart, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpServiceChart.SuspendLayout()
        CType(Me.ucChartService, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpSales
        '
        Me.grpSales.Controls.Add(Me.btnBreakChart)
        Me.grpSales.Controls.Add(Me.btnGetSalesChart)
        Me.grpSales.Controls.Add(Me.lblTo)
        Me.grpSales.Controls.Add(Me.lblFrom)
        Me.grpSales.Controls.Add(Me.dtpSalesToDate)
        Me.grpSales.Controls.Add(Me.dtpSalesFromDate)
        Me.grpSales.Controls.Add(Me.ucSalesChart)
        Me.grpSales.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpSales.Location = New System.Drawing.Point(12, 10)
        Me.grpSales.Name = "grpSales"
        Me.grpSales.Size = New System.Drawing.Size(495, 675)
        Me.grpSales.TabIndex = 0
        Me.grpSales.TabStop = False
        Me.grpSales.Text = "Sales Chart"
        '
        'btnBreakChart
        '
        Me.btnBreakChart.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBreakChart.Location = New System.Drawing.Point(410, 20)
        Me.btnBreakChart.Name = "btnBreakChart"
        Me.btnBreakChart.Size = New System.Drawing.Size(68, 23)
        Me.btnBreakChart.TabIndex = 8
        Me.btnBreakChart.Text = "Break"
        Me.btnBreakChart.UseVisualStyleBackColor = True
        '
        'btnGetSalesChart
        '
        Me.btnGetSalesChart.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGetSalesChart.Location = New System.Drawing.Point(290, 20)
        Me.btnGetSalesChart.Name = "btnGetSalesChart"
        Me.btnGetSalesChart.Size = New System.Drawing.Size(114, 23)
        Me.btnGetSalesChart.TabIndex = 7
        Me.btnGetSalesChart.Text = "Get Sales Chart"
        Me.btnGetSalesChart.UseVisualStyleBackColor = True
        '
        'lblTo
        '
        Me.lblTo.AutoSize = True
        Me.lblTo.BackColor = System.Drawing.Color.Transparent
        Me.lblTo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTo.ForeColor = System.Drawing.Color.Black
        Me.lblTo.Location = New System.Drawing.Point(161, 26)
        Me.lblTo.Name = "lblTo"
        Me.lblTo.Size = New System.Drawing.Size(19, 13)
        Me.lblTo.TabIndex = 6
        Me.lblTo.Text = "To"
        '
        'lblFrom
        '
        Me.lblFrom.AutoSize = True
        Me.lblFrom.BackColor = System.Drawing.Color.Transparent
        Me.lblFrom.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFrom.ForeColor = System.Drawing.Color.Black
        Me.lblFrom.Location = New System.Drawing.Point(6, 26)
        Me.lblFrom.Name = "lblFrom"
        Me.lblFrom.Size = New System.Drawing.Size(31, 13)
        Me.lblFrom.TabIndex = 5
        Me.lblFrom.Text = "From"
        '
        'dtpSalesToDate
        '
        Me.dtpSalesToDate.Checked = False
        Me.dtpSalesToDate.CustomFormat = ""
        Me.dtpSalesToDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpSalesToDate.Format = System.Windows.Forms.DateTimePickerFormat.[Custom]
        Me.dtpSalesToDate.Location = New System.Drawing.Point(183, 21)
        Me.dtpSalesToDate.Name = "dtpSalesToDate"
        Me.dtpSalesToDate.Size = New System.Drawing.Size(101, 21)
        Me.dtpSalesToDate.TabIndex = 4
        '
        'dtpSalesFromDate
        '
        Me.dtpSalesFromDate.Checked = False
        Me.dtpSalesFromDate.CustomFormat = ""
        Me.dtpSalesFromDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpSalesFromDate.Format = System.Windows.Forms.DateTimePickerFormat.[Custom]
        Me.dtpSalesFromDate.Location = New System.Drawing.Point(43, 21)
        Me.dtpSalesFromDate.Name = "dtpSalesFromDate"
        Me.dtpSalesFromDate.Size = New System.Drawing.Size(101, 21)
        Me.dtpSalesFromDate.TabIndex = 3
        '
        'ucSalesChart
        '
        Me.ucSalesChart.ChartType = Infragistics.UltraChart.Shared.Styles.ChartType.PieChart3D
        Me.ucSalesChart.Axis.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(220, Byte), Integer))
        ucSalesChart_Fill_3.ElementType = Infragistics.UltraChart.Shared.Styles.PaintElementType.None
        ucSalesChart_Fill_3.Fill = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.ucSalesChart.Axis.PE = ucSalesChart_Fill_3
        Me.ucSalesChart.Axis.X.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucSalesChart.Axis.X.Labels.FontColor = System.Drawing.Color.DimGray
        Me.ucSalesChart.Axis.X.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucSalesChart.Axis.X.Labels.ItemFormatString = "<ITEM_LABEL>"
        Me.ucSalesChart.Axis.X.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucSalesChart.Axis.X.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucSalesChart.Axis.X.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucSalesChart.Axis.X.Labels.SeriesLabels.FontColor = System.Drawing.Color.DimGray
        Me.ucSalesChart.Axis.X.Labels.SeriesLabels.FormatString = ""
        Me.ucSalesChart.Axis.X.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucSalesChart.Axis.X.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucSalesChart.Axis.X.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucSalesChart.Axis.X.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucSalesChart.Axis.X.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucSalesChart.Axis.X.LineThickness = 1
        Me.ucSalesChart.Axis.X.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucSalesChart.Axis.X.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucSalesChart.Axis.X.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucSalesChart.Axis.X.MajorGridLines.Visible = True
        Me.ucSalesChart.Axis.X.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucSalesChart.Axis.X.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucSalesChart.Axis.X.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucSalesChart.Axis.X.MinorGridLines.Visible = False
        Me.ucSalesChart.Axis.X.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucSalesChart.Axis.X.Visible = False
        Me.ucSalesChart.Axis.X2.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucSalesChart.Axis.X2.Labels.FontColor = System.Drawing.Color.Gray
        Me.ucSalesChart.Axis.X2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Far
        Me.ucSalesChart.Axis.X2.Labels.ItemFormatString = ""
        Me.ucSalesChart.Axis.X2.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucSalesChart.Axis.X2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucSalesChart.Axis.X2.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucSalesChart.Axis.X2.Labels.SeriesLabels.FontColor = System.Drawing.Color.Gray
        Me.ucSalesChart.Axis.X2.Labels.SeriesLabels.FormatString = ""
        Me.ucSalesChart.Axis.X2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Far
        Me.ucSalesChart.Axis.X2.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucSalesChart.Axis.X2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucSalesChart.Axis.X2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucSalesChart.Axis.X2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucSalesChart.Axis.X2.LineThickness = 1
        Me.ucSalesChart.Axis.X2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucSalesChart.Axis.X2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucSalesChart.Axis.X2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucSalesChart.Axis.X2.MajorGridLines.Visible = True
        Me.ucSalesChart.Axis.X2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucSalesChart.Axis.X2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucSalesChart.Axis.X2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucSalesChart.Axis.X2.MinorGridLines.Visible = False
        Me.ucSalesChart.Axis.X2.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucSalesChart.Axis.X2.Visible = False
        Me.ucSalesChart.Axis.Y.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucSalesChart.Axis.Y.Labels.FontColor = System.Drawing.Color.DimGray
        Me.ucSalesChart.Axis.Y.Labels.HorizontalAlign = System.Drawing.StringAlignment.Far
        Me.ucSalesChart.Axis.Y.Labels.ItemFormatString = "<DATA_VALUE:00.##>"
        Me.ucSalesChart.Axis.Y.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucSalesChart.Axis.Y.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucSalesChart.Axis.Y.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucSalesChart.Axis.Y.Labels.SeriesLabels.FontColor = System.Drawing.Color.DimGray
        Me.ucSalesChart.Axis.Y.Labels.SeriesLabels.FormatString = ""
        Me.ucSalesChart.Axis.Y.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Far
        Me.ucSalesChart.Axis.Y.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucSalesChart.Axis.Y.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucSalesChart.Axis.Y.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucSalesChart.Axis.Y.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucSalesChart.Axis.Y.LineThickness = 1
        Me.ucSalesChart.Axis.Y.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucSalesChart.Axis.Y.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucSalesChart.Axis.Y.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucSalesChart.Axis.Y.MajorGridLines.Visible = True
        Me.ucSalesChart.Axis.Y.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucSalesChart.Axis.Y.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucSalesChart.Axis.Y.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucSalesChart.Axis.Y.MinorGridLines.Visible = False
        Me.ucSalesChart.Axis.Y.TickmarkInterval = 40.0R
        Me.ucSalesChart.Axis.Y.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucSalesChart.Axis.Y.Visible = False
        Me.ucSalesChart.Axis.Y2.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucSalesChart.Axis.Y2.Labels.FontColor = System.Drawing.Color.Gray
        Me.ucSalesChart.Axis.Y2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucSalesChart.Axis.Y2.Labels.ItemFormatString = ""
        Me.ucSalesChart.Axis.Y2.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucSalesChart.Axis.Y2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucSalesChart.Axis.Y2.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucSalesChart.Axis.Y2.Labels.SeriesLabels.FontColor = System.Drawing.Color.Gray
        Me.ucSalesChart.Axis.Y2.Labels.SeriesLabels.FormatString = ""
        Me.ucSalesChart.Axis.Y2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucSalesChart.Axis.Y2.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucSalesChart.Axis.Y2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucSalesChart.Axis.Y2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucSalesChart.Axis.Y2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucSalesChart.Axis.Y2.LineThickness = 1
        Me.ucSalesChart.Axis.Y2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucSalesChart.Axis.Y2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucSalesChart.Axis.Y2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucSalesChart.Axis.Y2.MajorGridLines.Visible = True
        Me.ucSalesChart.Axis.Y2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucSalesChart.Axis.Y2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucSalesChart.Axis.Y2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucSalesChart.Axis.Y2.MinorGridLines.Visible = False
        Me.ucSalesChart.Axis.Y2.TickmarkInterval = 40.0R
        Me.ucSalesChart.Axis.Y2.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucSalesChart.Axis.Y2.Visible = False
        Me.ucSalesChart.Axis.Z.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucSalesChart.Axis.Z.Labels.FontColor = System.Drawing.Color.DimGray
        Me.ucSalesChart.Axis.Z.Labels.HorizontalAlign = System.Drawing.StringAlignment.Far
        Me.ucSalesChart.Axis.Z.Labels.ItemFormatString = ""
        Me.ucSalesChart.Axis.Z.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucSalesChart.Axis.Z.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucSalesChart.Axis.Z.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucSalesChart.Axis.Z.Labels.SeriesLabels.FontColor = System.Drawing.Color.DimGray
        Me.ucSalesChart.Axis.Z.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Far
        Me.ucSalesChart.Axis.Z.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucSalesChart.Axis.Z.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucSalesChart.Axis.Z.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucSalesChart.Axis.Z.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucSalesChart.Axis.Z.LineThickness = 1
        Me.ucSalesChart.Axis.Z.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucSalesChart.Axis.Z.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucSalesChart.Axis.Z.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucSalesChart.Axis.Z.MajorGridLines.Visible = True
        Me.ucSalesChart.Axis.Z.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucSalesChart.Axis.Z.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucSalesChart.Axis.Z.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucSalesChart.Axis.Z.MinorGridLines.Visible = False
        Me.ucSalesChart.Axis.Z.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucSalesChart.Axis.Z.Visible = False
        Me.ucSalesChart.Axis.Z2.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucSalesChart.Axis.Z2.Labels.FontColor = System.Drawing.Color.Gray
        Me.ucSalesChart.Axis.Z2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucSalesChart.Axis.Z2.Labels.ItemFormatString = ""
        Me.ucSalesChart.Axis.Z2.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucSalesChart.Axis.Z2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucSalesChart.Axis.Z2.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucSalesChart.Axis.Z2.Labels.SeriesLabels.FontColor = System.Drawing.Color.Gray
        Me.ucSalesChart.Axis.Z2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucSalesChart.Axis.Z2.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucSalesChart.Axis.Z2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucSalesChart.Axis.Z2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucSalesChart.Axis.Z2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucSalesChart.Axis.Z2.LineThickness = 1
        Me.ucSalesChart.Axis.Z2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucSalesChart.Axis.Z2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucSalesChart.Axis.Z2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucSalesChart.Axis.Z2.MajorGridLines.Visible = True
        Me.ucSalesChart.Axis.Z2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucSalesChart.Axis.Z2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucSalesChart.Axis.Z2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucSalesChart.Axis.Z2.MinorGridLines.Visible = False
        Me.ucSalesChart.Axis.Z2.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucSalesChart.Axis.Z2.Visible = False
        Me.ucSalesChart.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ucSalesChart.ColorModel.AlphaLevel = CType(255, Byte)
        Me.ucSalesChart.Effects.Effects.Add(ucSalesChart_Effect_3)
        Me.ucSalesChart.Location = New System.Drawing.Point(4, 56)
        Me.ucSalesChart.Name = "ucSalesChart"
        Me.ucSalesChart.Size = New System.Drawing.Size(488, 613)
        Me.ucSalesChart.TabIndex = 0
        Me.ucSalesChart.TitleBottom.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucSalesChart.TitleBottom.Text = "www.vendor.example"
        Me.ucSalesChart.TitleTop.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucSalesChart.TitleTop.Text = "Sales Chart"
        Me.ucSalesChart.Tooltips.HighlightFillColor = System.Drawing.Color.DimGray
        Me.ucSalesChart.Tooltips.HighlightOutlineColor = System.Drawing.Color.DarkGray
        Dim transform3D1 As Infragistics.UltraChart.Resources.Appearance.View3DAppearance = New Infragistics.UltraChart.Resources.Appearance.View3DAppearance
        transform3D1.Scale = 80
        transform3D1.XRotation = 150
        transform3D1.YRotation = -157
        Me.ucSalesChart.Transform3D = transform3D1
        '
        'grpServiceChart
        '
        Me.grpServiceChart.Controls.Add(Me.dtpGetSerChart)
        Me.grpServiceChart.Controls.Add(Me.lblserTo)
        Me.grpServiceChart.Controls.Add(Me.lblSerFrom)
        Me.grpServiceChart.Controls.Add(Me.dtpSerTo)
        Me.grpServiceChart.Controls.Add(Me.dtpSerFrom)
        Me.grpServiceChart.Controls.Add(Me.ucChartService)
        Me.grpServiceChart.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpServiceChart.Location = New System.Drawing.Point(510, 10)
        Me.grpServiceChart.Name = "grpServiceChart"
        Me.grpServiceChart.Size = New System.Drawing.Size(495, 675)
        Me.grpServiceChart.TabIndex = 1
        Me.grpServiceChart.TabStop = False
        Me.grpServiceChart.Text = "Service Chart"
        '
        'dtpGetSerChart
        '
        Me.dtpGetSerChart.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpGetSerChart.Location = New System.Drawing.Point(290, 20)
        Me.dtpGetSerChart.Name = "dtpGetSerChart"
        Me.dtpGetSerChart.Size = New System.Drawing.Size(114, 23)
        Me.dtpGetSerChart.TabIndex = 7
        Me.dtpGetSerChart.Text = "Get Service Chart"
        Me.dtpGetSerChart.UseVisualStyleBackColor = True
        '
        'lblserTo
        '
        Me.lblserTo.AutoSize = True
        Me.lblserTo.BackColor = System.Drawing.Color.Transparent
        Me.lblserTo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblserTo.ForeColor = System.Drawing.Color.Black
        Me.lblserTo.Location = New System.Drawing.Point(161, 26)
        Me.lblserTo.Name = "lblserTo"
        Me.lblserTo.Size = New System.Drawing.Size(19, 13)
        Me.lblserTo.TabIndex = 6
        Me.lblserTo.Text = "To"
        '
        'lblSerFrom
        '
        Me.lblSerFrom.AutoSize = True
        Me.lblSerFrom.BackColor = System.Drawing.Color.Transparent
        Me.lblSerFrom.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSerFrom.ForeColor = System.Drawing.Color.Black
        Me.lblSerFrom.Location = New System.Drawing.Point(6, 26)
        Me.lblSerFrom.Name = "lblSerFrom"
        Me.lblSerFrom.Size = New System.Drawing.Size(31, 13)
        Me.lblSerFrom.TabIndex = 5
        Me.lblSerFrom.Text = "From"
        '
        'dtpSerTo
        '
        Me.dtpSerTo.Checked = False
        Me.dtpSerTo.CustomFormat = ""
        Me.dtpSerTo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpSerTo.Format = System.Windows.Forms.DateTimePickerFormat.[Custom]
        Me.dtpSerTo.Location = New System.Drawing.Point(183, 21)
        Me.dtpSerTo.Name = "dtpSerTo"
        Me.dtpSerTo.Size = New System.Drawing.Size(101, 21)
        Me.dtpSerTo.TabIndex = 4
        '
        'dtpSerFrom
        '
        Me.dtpSerFrom.Checked = False
        Me.dtpSerFrom.CustomFormat = ""
        Me.dtpSerFrom.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpSerFrom.Format = System.Windows.Forms.DateTimePickerFormat.[Custom]
        Me.dtpSerFrom.Location = New System.Drawing.Point(43, 21)
        Me.dtpSerFrom.Name = "dtpSerFrom"
        Me.dtpSerFrom.Size = New System.Drawing.Size(101, 21)
        Me.dtpSerFrom.TabIndex = 3
        '
        'ucChartService
        '
        Me.ucChartService.Axis.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(220, Byte), Integer))
        ucChartService_Fill_3.ElementType = Infragistics.UltraChart.Shared.Styles.PaintElementType.None
        ucChartService_Fill_3.Fill = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.ucChartService.Axis.PE = ucChartService_Fill_3
        Me.ucChartService.Axis.X.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucChartService.Axis.X.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucChartService.Axis.X.Labels.ItemFormatString = "<ITEM_LABEL>"
        Me.ucChartService.Axis.X.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucChartService.Axis.X.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.ucChartService.Axis.X.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucChartService.Axis.X.Labels.SeriesLabels.FontColor = System.Drawing.Color.DimGray
        Me.ucChartService.Axis.X.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Center
        Me.ucChartService.Axis.X.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucChartService.Axis.X.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucChartService.Axis.X.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucChartService.Axis.X.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucChartService.Axis.X.LineThickness = 1
        Me.ucChartService.Axis.X.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucChartService.Axis.X.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucChartService.Axis.X.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucChartService.Axis.X.MajorGridLines.Visible = True
        Me.ucChartService.Axis.X.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucChartService.Axis.X.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucChartService.Axis.X.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucChartService.Axis.X.MinorGridLines.Visible = False
        Me.ucChartService.Axis.X.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucChartService.Axis.X.Visible = True
        Me.ucChartService.Axis.X2.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucChartService.Axis.X2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Far
        Me.ucChartService.Axis.X2.Labels.ItemFormatString = "<ITEM_LABEL>"
        Me.ucChartService.Axis.X2.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucChartService.Axis.X2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.ucChartService.Axis.X2.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucChartService.Axis.X2.Labels.SeriesLabels.FontColor = System.Drawing.Color.Gray
        Me.ucChartService.Axis.X2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Center
        Me.ucChartService.Axis.X2.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucChartService.Axis.X2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucChartService.Axis.X2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucChartService.Axis.X2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucChartService.Axis.X2.LineThickness = 1
        Me.ucChartService.Axis.X2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucChartService.Axis.X2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucChartService.Axis.X2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucChartService.Axis.X2.MajorGridLines.Visible = True
        Me.ucChartService.Axis.X2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucChartService.Axis.X2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucChartService.Axis.X2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucChartService.Axis.X2.MinorGridLines.Visible = False
        Me.ucChartService.Axis.X2.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucChartService.Axis.X2.Visible = False
        Me.ucChartService.Axis.Y.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucChartService.Axis.Y.Labels.HorizontalAlign = System.Drawing.StringAlignment.Far
        Me.ucChartService.Axis.Y.Labels.ItemFormatString = "<DATA_VALUE:00.##>"
        Me.ucChartService.Axis.Y.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucChartService.Axis.Y.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucChartService.Axis.Y.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucChartService.Axis.Y.Labels.SeriesLabels.FontColor = System.Drawing.Color.DimGray
        Me.ucChartService.Axis.Y.Labels.SeriesLabels.FormatString = ""
        Me.ucChartService.Axis.Y.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Far
        Me.ucChartService.Axis.Y.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucChartService.Axis.Y.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.ucChartService.Axis.Y.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucChartService.Axis.Y.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucChartService.Axis.Y.LineThickness = 1
        Me.ucChartService.Axis.Y.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucChartService.Axis.Y.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucChartService.Axis.Y.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucChartService.Axis.Y.MajorGridLines.Visible = True
        Me.ucChartService.Axis.Y.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucChartService.Axis.Y.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucChartService.Axis.Y.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucChartService.Axis.Y.MinorGridLines.Visible = False
        Me.ucChartService.Axis.Y.TickmarkInterval = 20.0R
        Me.ucChartService.Axis.Y.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucChartService.Axis.Y.Visible = True
        Me.ucChartService.Axis.Y2.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucChartService.Axis.Y2.Labels.FontColor = System.Drawing.Color.Gray
        Me.ucChartService.Axis.Y2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucChartService.Axis.Y2.Labels.ItemFormatString = "<DATA_VALUE:00.##>"
        Me.ucChartService.Axis.Y2.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucChartService.Axis.Y2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucChartService.Axis.Y2.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucChartService.Axis.Y2.Labels.SeriesLabels.FontColor = System.Drawing.Color.Gray
        Me.ucChartService.Axis.Y2.Labels.SeriesLabels.FormatString = ""
        Me.ucChartService.Axis.Y2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucChartService.Axis.Y2.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucChartService.Axis.Y2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.ucChartService.Axis.Y2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucChartService.Axis.Y2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucChartService.Axis.Y2.LineThickness = 1
        Me.ucChartService.Axis.Y2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucChartService.Axis.Y2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucChartService.Axis.Y2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucChartService.Axis.Y2.MajorGridLines.Visible = True
        Me.ucChartService.Axis.Y2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucChartService.Axis.Y2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucChartService.Axis.Y2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucChartService.Axis.Y2.MinorGridLines.Visible = False
        Me.ucChartService.Axis.Y2.TickmarkInterval = 20.0R
        Me.ucChartService.Axis.Y2.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucChartService.Axis.Y2.Visible = False
        Me.ucChartService.Axis.Z.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucChartService.Axis.Z.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucChartService.Axis.Z.Labels.ItemFormatString = "<ITEM_LABEL>"
        Me.ucChartService.Axis.Z.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucChartService.Axis.Z.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucChartService.Axis.Z.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucChartService.Axis.Z.Labels.SeriesLabels.FontColor = System.Drawing.Color.DimGray
        Me.ucChartService.Axis.Z.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucChartService.Axis.Z.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucChartService.Axis.Z.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucChartService.Axis.Z.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucChartService.Axis.Z.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucChartService.Axis.Z.LineThickness = 1
        Me.ucChartService.Axis.Z.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucChartService.Axis.Z.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucChartService.Axis.Z.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucChartService.Axis.Z.MajorGridLines.Visible = True
        Me.ucChartService.Axis.Z.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucChartService.Axis.Z.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucChartService.Axis.Z.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucChartService.Axis.Z.MinorGridLines.Visible = False
        Me.ucChartService.Axis.Z.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucChartService.Axis.Z.Visible = False
        Me.ucChartService.Axis.Z2.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucChartService.Axis.Z2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucChartService.Axis.Z2.Labels.ItemFormatString = ""
        Me.ucChartService.Axis.Z2.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucChartService.Axis.Z2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucChartService.Axis.Z2.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucChartService.Axis.Z2.Labels.SeriesLabels.FontColor = System.Drawing.Color.Gray
        Me.ucChartService.Axis.Z2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucChartService.Axis.Z2.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucChartService.Axis.Z2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucChartService.Axis.Z2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucChartService.Axis.Z2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucChartService.Axis.Z2.LineThickness = 1
        Me.ucChartService.Axis.Z2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucChartService.Axis.Z2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucChartService.Axis.Z2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucChartService.Axis.Z2.MajorGridLines.Visible = True
        Me.ucChartService.Axis.Z2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucChartService.Axis.Z2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucChartService.Axis.Z2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucChartService.Axis.Z2.MinorGridLines.Visible = False
        Me.ucChartService.Axis.Z2.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucChartService.Axis.Z2.Visible = False
        Me.ucChartService.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ucChartService.ColorModel.AlphaLevel = CType(150, Byte)
        Me.ucChartService.Effects.Effects.Add(ucChartService_Effect_5)
        Me.ucChartService.Location = New System.Drawing.Point(4, 56)
        Me.ucChartService.Name = "ucChartService"
        Me.ucChartService.Size = New System.Drawing.Size(488, 613)
        Me.ucChartService.TabIndex = 0
        Me.ucChartService.TitleBottom.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucChartService.TitleBottom.Text = "www.vendor.example"
        Me.ucChartService.TitleTop.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucChartService.TitleTop.Text = "Service Chart"
        Me.ucChartService.Tooltips.HighlightFillColor = System.Drawing.Color.DimGray
        Me.ucChartService.Tooltips.HighlightOutlineColor = System.Drawing.Color.DarkGray
        Dim transform3D4 As Infragistics.UltraChart.Resources.Appearance.View3DAppearance = New Infragistics.UltraChart.Resources.Appearance.View3DAppearance
        transform3D4.Scale = 80
        transform3D4.XRotation = 150
        transform3D4.YRotation = -157
        Me.ucChartService.Transform3D = transform3D4
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1028, 746)
        Me.Controls.Add(Me.grpServiceChart)
        Me.Controls.Add(Me.grpSales)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Name = "frmDashBoard"
        Me.ShowInTaskbar = False
        Me.Text = "Dashboard"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.grpSales.ResumeLayout(False)
        Me.grpSales.PerformLayout()
        CType(Me.ucSalesChart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpServiceChart.ResumeLayout(False)
        Me.grpServiceChart.PerformLayout()
        CType(Me.ucChartService, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpSales As System.Windows.Forms.GroupBox
    Private WithEvents ucSalesChart As Infragistics.Win.UltraWinChart.UltraChart
    Friend WithEvents btnBreakChart As System.Windows.Forms.Button
    Friend WithEvents btnGetSalesChart As System.Windows.Forms.Button
    Friend WithEvents lblTo As System.Windows.Forms.Label
    Friend WithEvents lblFrom As System.Windows.Forms.Label
    Friend WithEvents dtpSalesToDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpSalesFromDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents grpServiceChart As System.Windows.Forms.GroupBox
    Friend WithEvents dtpGetSerChart As System.Windows.Forms.Button
    Friend WithEvents lblserTo As System.Windows.Forms.Label
    Friend WithEvents lblSerFrom As System.Windows.Forms.Label
    Friend WithEvents dtpSerTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpSerFrom As System.Windows.Forms.DateTimePicker
    Private WithEvents ucChartService As Infragistics.Win.UltraWinChart.UltraChart
End Class
End Namespace
