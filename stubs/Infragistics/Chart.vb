' Stand-in for the Infragistics chart (Infragistics.Win.UltraWinChart.UltraChart, with the appearance
' objects of Infragistics.UltraChart.Resources.Appearance and the enums of
' Infragistics.UltraChart.Shared.Styles). DataBind keeps the table set as DataSource (DataTable or
' DataView); the chart draws it plainly, in 2D, with TitleTop above and TitleBottom below:
' - ChartType PieChart3D: a pie of the first numeric column, one slice per row, with a legend line
'   per row from PieChart3D.Labels.FormatString (<ITEM_LABEL>, <DATA_VALUE:fmt>,
'   <PERCENT_VALUE:fmt>); BreakAllSlices pulls the slices apart.
' - otherwise (column chart): one group per row, labelled by its first text column, with a bar per
'   numeric column, scaled to the larger of the data maximum and Axis.Y.RangeMax; a legend names the
'   numeric columns.
' ColorModel.AlphaLevel is the fills' opacity. Axis, tooltip, effect and 3D settings are only kept.
Imports System.ComponentModel
Imports System.Text.RegularExpressions
Imports Infragistics.UltraChart.Resources.Appearance
Imports Infragistics.UltraChart.Shared.Styles

Namespace Infragistics.Win.UltraWinChart

    Public Class UltraChart
        Inherits Control
        Implements ISupportInitialize

        Private Shared ReadOnly wo_Palette() As Color = {Color.SteelBlue, Color.IndianRed, Color.SeaGreen, Color.Goldenrod, Color.MediumPurple, Color.Chocolate, Color.CadetBlue, Color.OliveDrab}
        Private wo_Bound As DataTable

        Public ReadOnly Property Axis As New AxisAppearance
        Public Property ChartType As ChartType = ChartType.ColumnChart
        Public ReadOnly Property ColorModel As New ColorAppearance
        Public ReadOnly Property ColumnChart As New ColumnChartAppearance
        Public ReadOnly Property Data As DataAppearance
        Public ReadOnly Property Effects As New EffectsAppearance
        Public ReadOnly Property PieChart3D As PieChart3DAppearance
        Public ReadOnly Property TitleBottom As TitleAppearance
        Public ReadOnly Property TitleTop As TitleAppearance
        Public ReadOnly Property Tooltips As New TooltipsAppearance
        Public Property Transform3D As New View3DAppearance

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint, True)
            BackColor = Color.White
            Data = New DataAppearance(Me)
            PieChart3D = New PieChart3DAppearance(Me)
            TitleBottom = New TitleAppearance(Me)
            TitleTop = New TitleAppearance(Me)
        End Sub

        Public Property DataSource As Object
            Get
                Return Data.DataSource
            End Get
            Set(ByVal value As Object)
                Data.DataSource = value
            End Set
        End Property

        Public Sub DataBind()
            If TypeOf Data.DataSource Is DataView Then
                wo_Bound = CType(Data.DataSource, DataView).ToTable()
            Else
                ' Any other source, such as an array or another IList, leaves wo_Bound Nothing
                ' here, so only the titles are drawn; the Infragistics UltraChart also binds to
                ' those sources.
                wo_Bound = TryCast(Data.DataSource, DataTable)
            End If
            Invalidate()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim lo_Area As New Rectangle(8, 8, Width - 16, Height - 16)
            lo_Area = DrawTitle(e.Graphics, TitleTop, lo_Area, True)
            lo_Area = DrawTitle(e.Graphics, TitleBottom, lo_Area, False)
            If wo_Bound Is Nothing OrElse lo_Area.Width < 20 OrElse lo_Area.Height < 20 Then Return
            Dim lo_Values As List(Of DataColumn) = wo_Bound.Columns.Cast(Of DataColumn)().Where(Function(c) IsValueColumn(c)).ToList()
            If lo_Values.Count = 0 Then Return
            If ChartType = ChartType.PieChart3D Then
                DrawPie(e.Graphics, lo_Area, lo_Values(0))
            Else
                DrawColumns(e.Graphics, lo_Area, lo_Values)
            End If
        End Sub

        Private Function DrawTitle(ByVal ao_Graphics As Graphics, ByVal ao_Title As TitleAppearance, ByVal ao_Area As Rectangle, ByVal ab_Top As Boolean) As Rectangle
            If String.IsNullOrEmpty(ao_Title.Text) Then Return ao_Area
            Dim lo_Font As Font = If(ao_Title.Font, Font)
            Dim li_Height As Integer = lo_Font.Height + 6
            Dim li_Top As Integer = If(ab_Top, ao_Area.Top, ao_Area.Bottom - li_Height)
            TextRenderer.DrawText(ao_Graphics, ao_Title.Text, lo_Font, New Rectangle(ao_Area.Left, li_Top, ao_Area.Width, li_Height), ForeColor, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.WordBreak)
            Return New Rectangle(ao_Area.Left, If(ab_Top, ao_Area.Top + li_Height, ao_Area.Top), ao_Area.Width, ao_Area.Height - li_Height)
        End Function

        Private Function Fill(ByVal ai_Index As Integer) As SolidBrush
            Return New SolidBrush(Color.FromArgb(ColorModel.AlphaLevel, wo_Palette(ai_Index Mod wo_Palette.Length)))
        End Function

        Private Function ItemLabel(ByVal ao_Row As DataRow) As String
            For Each lo_Column As DataColumn In wo_Bound.Columns
                If lo_Column.DataType Is GetType(String) Then Return Convert.ToString(ao_Row(lo_Column))
            Next
            Return CStr(wo_Bound.Rows.IndexOf(ao_Row) + 1)
        End Function

        Private Shared Function IsValueColumn(ByVal ao_Column As DataColumn) As Boolean
            Select Case Type.GetTypeCode(ao_Column.DataType)
                Case TypeCode.Byte, TypeCode.Int16, TypeCode.Int32, TypeCode.Int64, TypeCode.Single, TypeCode.Double, TypeCode.Decimal
                    Return True
            End Select
            Return False
        End Function

        Private Shared Function Value(ByVal ao_Row As DataRow, ByVal ao_Column As DataColumn) As Double
            Return If(ao_Row.IsNull(ao_Column), 0, Convert.ToDouble(ao_Row(ao_Column)))
        End Function

        Private Shared Function FormatLabel(ByVal as_Format As String, ByVal as_Label As String, ByVal ad_Value As Double, ByVal ad_Percent As Double) As String
            If String.IsNullOrEmpty(as_Format) Then as_Format = "<ITEM_LABEL>: <DATA_VALUE>"
            Return Regex.Replace(as_Format, "<(ITEM_LABEL|DATA_VALUE|PERCENT_VALUE)(?::([^>]*))?>",
                Function(m As Match)
                    If m.Groups(1).Value = "ITEM_LABEL" Then Return as_Label
                    Dim ld_Number As Double = If(m.Groups(1).Value = "DATA_VALUE", ad_Value, ad_Percent)
                    Dim ls_Text As String = ld_Number.ToString(m.Groups(2).Value)
                    Return If(ls_Text = "", "0", ls_Text)
                End Function)
        End Function

        Private Sub DrawPie(ByVal ao_Graphics As Graphics, ByVal ao_Area As Rectangle, ByVal ao_Column As DataColumn)
            Dim ld_Total As Double = wo_Bound.Rows.Cast(Of DataRow)().Sum(Function(r) Math.Max(0, Value(r, ao_Column)))
            Dim li_LineHeight As Integer = If(PieChart3D.Labels.Font, Font).Height + 2
            Dim li_LegendHeight As Integer = Math.Min(ao_Area.Height \ 2, wo_Bound.Rows.Count * li_LineHeight)
            Dim li_Side As Integer = Math.Min(ao_Area.Width, ao_Area.Height - li_LegendHeight) - 20
            If li_Side < 10 Then Return
            Dim lo_Pie As New Rectangle(ao_Area.Left + (ao_Area.Width - li_Side) \ 2, ao_Area.Top + 10, li_Side, li_Side)
            Dim ld_Start As Double = -90
            Dim li_Top As Integer = lo_Pie.Bottom + 10
            ao_Graphics.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            For li_Row As Integer = 0 To wo_Bound.Rows.Count - 1
                Dim lo_Row As DataRow = wo_Bound.Rows(li_Row)
                Dim ld_Value As Double = Math.Max(0, Value(lo_Row, ao_Column))
                Dim ld_Sweep As Double = If(ld_Total > 0, ld_Value / ld_Total * 360, 0)
                Using lo_Brush As SolidBrush = Fill(li_Row)
                    If ld_Sweep > 0 Then
                        Dim lo_Slice As Rectangle = lo_Pie
                        If PieChart3D.BreakAllSlices Then
                            Dim ld_Middle As Double = (ld_Start + ld_Sweep / 2) * Math.PI / 180
                            lo_Slice.Offset(CInt(Math.Cos(ld_Middle) * 8), CInt(Math.Sin(ld_Middle) * 8))
                        End If
                        ao_Graphics.FillPie(lo_Brush, lo_Slice, CSng(ld_Start), CSng(ld_Sweep))
                    End If
                    If li_Top + li_LineHeight <= ao_Area.Bottom Then
                        ao_Graphics.FillRectangle(lo_Brush, ao_Area.Left, li_Top + 2, li_LineHeight - 4, li_LineHeight - 4)
                        Dim ls_Text As String = FormatLabel(PieChart3D.Labels.FormatString, ItemLabel(lo_Row), ld_Value, If(ld_Total > 0, ld_Value / ld_Total * 100, 0))
                        TextRenderer.DrawText(ao_Graphics, ls_Text, If(PieChart3D.Labels.Font, Font), New Point(ao_Area.Left + li_LineHeight, li_Top), ForeColor)
                        li_Top += li_LineHeight
                    End If
                End Using
                ld_Start += ld_Sweep
            Next
        End Sub

        Private Sub DrawColumns(ByVal ao_Graphics As Graphics, ByVal ao_Area As Rectangle, ByVal ao_Columns As List(Of DataColumn))
            Dim li_LineHeight As Integer = Font.Height + 2
            Dim lo_Plot As New Rectangle(ao_Area.Left + 30, ao_Area.Top, ao_Area.Width - 30, ao_Area.Height - 2 * li_LineHeight - 4)
            If lo_Plot.Height < 10 OrElse wo_Bound.Rows.Count = 0 Then Return
            ' RangeMax here can only raise the top of the scale, and RangeMin is never read; the
            ' Infragistics chart applies RangeMin and RangeMax only when the axis RangeType is
            ' Custom, and otherwise scales to the data.
            Dim ld_Max As Double = Axis.Y.RangeMax
            For Each lo_Row As DataRow In wo_Bound.Rows
                For Each lo_Column As DataColumn In ao_Columns
                    ld_Max = Math.Max(ld_Max, Value(lo_Row, lo_Column))
                Next
            Next
            If ld_Max <= 0 Then ld_Max = 1
            ao_Graphics.DrawLine(Pens.Gray, lo_Plot.Left, lo_Plot.Top, lo_Plot.Left, lo_Plot.Bottom)
            ao_Graphics.DrawLine(Pens.Gray, lo_Plot.Left, lo_Plot.Bottom, lo_Plot.Right, lo_Plot.Bottom)
            TextRenderer.DrawText(ao_Graphics, ld_Max.ToString("0.##"), Font, New Rectangle(ao_Area.Left, lo_Plot.Top, 28, li_LineHeight), ForeColor, TextFormatFlags.Right)
            TextRenderer.DrawText(ao_Graphics, "0", Font, New Rectangle(ao_Area.Left, lo_Plot.Bottom - li_LineHeight, 28, li_LineHeight), ForeColor, TextFormatFlags.Right)
            Dim li_GroupWidth As Integer = lo_Plot.Width \ wo_Bound.Rows.Count
            Dim li_BarWidth As Integer = Math.Max(1, (li_GroupWidth - 2 * ColumnChart.SeriesSpacing - 8) \ ao_Columns.Count - ColumnChart.ColumnSpacing)
            For li_Row As Integer = 0 To wo_Bound.Rows.Count - 1
                Dim lo_Row As DataRow = wo_Bound.Rows(li_Row)
                Dim li_Left As Integer = lo_Plot.Left + li_Row * li_GroupWidth + 4 + ColumnChart.SeriesSpacing
                For li_Column As Integer = 0 To ao_Columns.Count - 1
                    Dim li_Height As Integer = CInt(Math.Max(0, Value(lo_Row, ao_Columns(li_Column))) / ld_Max * lo_Plot.Height)
                    Using lo_Brush As SolidBrush = Fill(li_Column)
                        ao_Graphics.FillRectangle(lo_Brush, li_Left, lo_Plot.Bottom - li_Height, li_BarWidth, li_Height)
                    End Using
                    li_Left += li_BarWidth + ColumnChart.ColumnSpacing
                Next
                TextRenderer.DrawText(ao_Graphics, ItemLabel(lo_Row), Font, New Rectangle(lo_Plot.Left + li_Row * li_GroupWidth, lo_Plot.Bottom + 2, li_GroupWidth, li_LineHeight), ForeColor, TextFormatFlags.HorizontalCenter Or TextFormatFlags.EndEllipsis)
            Next
            Dim li_LegendLeft As Integer = lo_Plot.Left
            Dim li_LegendTop As Integer = lo_Plot.Bottom + li_LineHeight + 4
            For li_Column As Integer = 0 To ao_Columns.Count - 1
                Using lo_Brush As SolidBrush = Fill(li_Column)
                    ao_Graphics.FillRectangle(lo_Brush, li_LegendLeft, li_LegendTop + 2, li_LineHeight - 4, li_LineHeight - 4)
                End Using
                TextRenderer.DrawText(ao_Graphics, ao_Columns(li_Column).ColumnName, Font, New Point(li_LegendLeft + li_LineHeight, li_LegendTop), ForeColor)
                li_LegendLeft += li_LineHeight + TextRenderer.MeasureText(ao_Columns(li_Column).ColumnName, Font).Width + 12
            Next
        End Sub
    End Class

End Namespace

Namespace Infragistics.UltraChart.Resources.Appearance

    ''' <summary>Chart.Data: DataSource and DataBind are those of the chart.</summary>
    Public Class DataAppearance
        Private ReadOnly wo_Chart As Infragistics.Win.UltraWinChart.UltraChart

        Public Property DataSource As Object

        Friend Sub New(ByVal ao_Chart As Infragistics.Win.UltraWinChart.UltraChart)
            wo_Chart = ao_Chart
        End Sub

        Public Sub DataBind()
            wo_Chart.DataBind()
        End Sub
    End Class

    Public Class TitleAppearance
        Private ReadOnly wo_Chart As Control
        Private ws_Text As String = ""

        Public Property Font As Font

        Friend Sub New(ByVal ao_Chart As Control)
            wo_Chart = ao_Chart
        End Sub

        Public Property Text As String
            Get
                Return ws_Text
            End Get
            Set(ByVal value As String)
                ws_Text = value
                wo_Chart.Invalidate()
            End Set
        End Property
    End Class

    Public Class PieChart3DAppearance
        Private ReadOnly wo_Chart As Control
        Private wb_BreakAllSlices As Boolean

        Public ReadOnly Property Labels As New PieLabelAppearance
        Public Property PieThickness As Integer

        Friend Sub New(ByVal ao_Chart As Control)
            wo_Chart = ao_Chart
        End Sub

        Public Property BreakAllSlices As Boolean
            Get
                Return wb_BreakAllSlices
            End Get
            Set(ByVal value As Boolean)
                wb_BreakAllSlices = value
                wo_Chart.Invalidate()
            End Set
        End Property
    End Class

    Public Class PieLabelAppearance
        Public Property Font As Font
        Public Property FormatString As String = ""
    End Class

    Public Class ColumnChartAppearance
        Public Property ColumnSpacing As Integer
        Public Property SeriesSpacing As Integer = 1
    End Class

    Public Class ColorAppearance
        Public Property AlphaLevel As Byte = 255
    End Class

    Public Class TooltipsAppearance
        Public Property Format As TooltipStyle
        Public Property FormatString As String = ""
        Public Property HighlightFillColor As Color
        Public Property HighlightOutlineColor As Color
    End Class

    Public Class View3DAppearance
        Public Property Scale As Single
        Public Property XRotation As Single
        Public Property YRotation As Single
    End Class

    Public Class PaintElement
        Public Property ElementType As PaintElementType
        Public Property Fill As Color
    End Class

    Public MustInherit Class Effect
    End Class

    Public Class GradientEffect
        Inherits Effect

        Public Property Coloring As GradientColoringStyle
        Public Property Style As GradientStyle
    End Class

    Public Class ShadowEffect
        Inherits Effect

        Public Property Angle As Integer
        Public Property Color As Color
    End Class

    Public Class EffectsAppearance
        Public ReadOnly Property Effects As New List(Of Effect)

        Public Sub Add(ByVal effect As Effect)
            Effects.Add(effect)
        End Sub
    End Class

    Public Class AxisAppearance
        Public Property BackColor As Color
        Public Property PE As PaintElement
        Public ReadOnly Property X As New AxisItem
        Public ReadOnly Property X2 As New AxisItem
        Public ReadOnly Property Y As New AxisItem
        Public ReadOnly Property Y2 As New AxisItem
        Public ReadOnly Property Z As New AxisItem
        Public ReadOnly Property Z2 As New AxisItem
    End Class

    Public Class AxisItem
        Public Property Extent As Integer
        Public ReadOnly Property Labels As New AxisLabelAppearance
        Public Property LineThickness As Integer
        Public ReadOnly Property MajorGridLines As New GridLinesAppearance
        Public ReadOnly Property MinorGridLines As New GridLinesAppearance
        Public Property NumericAxisType As NumericAxisType
        Public Property RangeMax As Double
        Public Property RangeMin As Double
        Public Property TickmarkInterval As Double
        Public Property TickmarkStyle As AxisTickStyle
        Public ReadOnly Property TimeAxisStyle As New TimeAxisStyleAppearance
        Public Property Visible As Boolean = True
    End Class

    Public Class TimeAxisStyleAppearance
        Public Property TimeAxisStyle As RulerGenre
    End Class

    Public Class GridLinesAppearance
        Public Property AlphaLevel As Byte
        Public Property Color As Color
        Public Property DrawStyle As LineDrawStyle
        Public Property Visible As Boolean
    End Class

    Public Class LabelLayoutAppearance
        Public Property Behavior As AxisLabelLayoutBehaviors
    End Class

    Public Class SeriesLabelsAppearance
        Public Property Font As Font
        Public Property FontColor As Color
        Public Property FormatString As String = ""
        Public Property HorizontalAlign As StringAlignment
        Public ReadOnly Property Layout As New LabelLayoutAppearance
        Public Property Orientation As TextOrientation
        Public Property VerticalAlign As StringAlignment
    End Class

    Public Class AxisLabelAppearance
        Public Property Font As Font
        Public Property FontColor As Color
        Public Property HorizontalAlign As StringAlignment
        Public Property ItemFormatString As String = ""
        Public ReadOnly Property Layout As New LabelLayoutAppearance
        Public Property Orientation As TextOrientation
        Public ReadOnly Property SeriesLabels As New SeriesLabelsAppearance
        Public Property VerticalAlign As StringAlignment
    End Class

End Namespace

Namespace Infragistics.UltraChart.[Shared].Styles

    Public Enum ChartType
        ColumnChart = 0
        PieChart3D = 1
    End Enum

    Public Enum PaintElementType
        None = 0
    End Enum

    Public Enum AxisLabelLayoutBehaviors
        Auto = 1
    End Enum

    Public Enum TextOrientation
        Horizontal = 0
        VerticalLeftFacing = 1
    End Enum

    Public Enum LineDrawStyle
        Dot = 1
    End Enum

    Public Enum AxisTickStyle
        Smart = 1
    End Enum

    Public Enum TooltipStyle
        Custom = 1
    End Enum

    Public Enum GradientColoringStyle
        Darken = 1
    End Enum

    Public Enum GradientStyle
        Horizontal = 1
    End Enum

    Public Enum RulerGenre
        Discrete = 1
    End Enum

    Public Enum NumericAxisType
        Linear = 0
    End Enum

End Namespace
