' Stand-in for Infragistics.Win.Misc (UltraGroupBox, UltraExpandableGroupBox and its panel) of the
' Infragistics WinForms controls. The group box is a WinForms GroupBox that holds its children.
' The expandable box draws a header (its Text, and the expansion indicator image when one is set);
' collapsed it is only as high as the header, expanded it takes ExpandedSize and shows its panel
' below the header. A click on the header toggles it when HeaderClickAction is ToggleExpansion.
' The appearance and style settings are only kept. Enum numbers: see Appearance.vb.
Imports System.ComponentModel

Namespace Infragistics.Win.Misc

    Public Class UltraGroupBox
        Inherits GroupBox
        Implements ISupportInitialize

        Public Property Appearance As Appearance
        ''' <summary>
        ''' BorderStyle and HeaderPosition are only kept here. The box draws as a plain WinForms
        ''' GroupBox with its caption at the top left, whatever they hold, whereas UltraGroupBox
        ''' moves and styles its header by them.
        ''' </summary>
        Public Property BorderStyle As GroupBoxBorderStyle
        Public Property HeaderAppearance As Appearance
        Public Property HeaderBorderStyle As UIElementBorderStyle
        Public Property HeaderPosition As GroupBoxHeaderPosition

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class UltraExpandableGroupBoxPanel
        Inherits Panel
    End Class

    Public Class UltraExpandableGroupBox
        Inherits Control
        Implements ISupportInitialize

        ' The designers size a collapsed box 28 pixels high: that is the header.
        Private Const HeaderHeight As Integer = 28

        Private wb_Expanded As Boolean = True
        Private wo_ExpandedSize As Size

        Public Property Appearance As Appearance
        Public Property ContentAreaAppearance As Appearance
        Public Property ExpansionIndicatorCollapsed As Image
        Public Property ExpansionIndicatorExpanded As Image
        Public Property HeaderAppearance As Appearance
        Public Property HeaderBorderStyle As UIElementBorderStyle
        Public Property HeaderClickAction As GroupBoxHeaderClickAction = GroupBoxHeaderClickAction.ToggleExpansion
        Public Property HeaderCollapsedAppearance As Appearance
        Public Property HeaderExpandedAppearance As Appearance
        Public Property HeaderHotTrackingAppearance As Appearance
        Public Property ViewStyle As GroupBoxViewStyle

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint, True)
            wo_ExpandedSize = Size
        End Sub

        Public Property Expanded As Boolean
            Get
                Return wb_Expanded
            End Get
            Set(ByVal value As Boolean)
                ' Changing Expanded raises no event in this stub, whereas UltraExpandableGroupBox
                ' raises ExpandedStateChanging and ExpandedStateChanged around the change.
                If value = wb_Expanded Then Return
                If value Then
                    wb_Expanded = True
                    Size = wo_ExpandedSize
                Else
                    wo_ExpandedSize = Size
                    wb_Expanded = False
                    Height = HeaderHeight
                End If
                ShowPanel()
                Invalidate()
            End Set
        End Property

        ''' <summary>The size the box takes when expanded; an expanded box takes it at once.</summary>
        Public Property ExpandedSize As Size
            Get
                Return If(wb_Expanded, Size, wo_ExpandedSize)
            End Get
            Set(ByVal value As Size)
                wo_ExpandedSize = value
                If wb_Expanded Then Size = value
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            ShowPanel()
        End Sub

        Private Sub ShowPanel()
            For Each lo_Child As Control In Controls
                If TypeOf lo_Child Is UltraExpandableGroupBoxPanel Then
                    If wb_Expanded Then
                        lo_Child.Bounds = New Rectangle(3, HeaderHeight, Math.Max(0, Width - 6), Math.Max(0, Height - HeaderHeight - 3))
                    End If
                    lo_Child.Visible = wb_Expanded
                End If
            Next
        End Sub

        Protected Overrides Sub OnLayout(ByVal levent As LayoutEventArgs)
            MyBase.OnLayout(levent)
            ShowPanel()
        End Sub

        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            MyBase.OnTextChanged(e)
            Invalidate()
        End Sub

        Protected Overrides Sub OnMouseClick(ByVal e As MouseEventArgs)
            MyBase.OnMouseClick(e)
            If e.Y < HeaderHeight AndAlso HeaderClickAction = GroupBoxHeaderClickAction.ToggleExpansion Then
                Expanded = Not Expanded
            End If
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim lo_Header As New Rectangle(0, 0, Width - 1, HeaderHeight - 1)
            e.Graphics.FillRectangle(SystemBrushes.ControlDark, lo_Header)
            Dim li_TextLeft As Integer = 6
            Dim lo_Indicator As Image = If(wb_Expanded, ExpansionIndicatorExpanded, ExpansionIndicatorCollapsed)
            If lo_Indicator IsNot Nothing Then
                Dim li_Side As Integer = Math.Min(lo_Indicator.Height, HeaderHeight - 6)
                e.Graphics.DrawImage(lo_Indicator, 4, (HeaderHeight - li_Side) \ 2, li_Side, li_Side)
                li_TextLeft += li_Side + 4
            Else
                TextRenderer.DrawText(e.Graphics, If(wb_Expanded, "-", "+"), Font, New Rectangle(4, 0, 12, HeaderHeight), SystemColors.ControlLightLight, TextFormatFlags.VerticalCenter)
                li_TextLeft += 12
            End If
            TextRenderer.DrawText(e.Graphics, Text, Font, New Rectangle(li_TextLeft, 0, Width - li_TextLeft, HeaderHeight), SystemColors.ControlLightLight, TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis)
            e.Graphics.DrawRectangle(SystemPens.ControlDark, 0, 0, Width - 1, Height - 1)
        End Sub
    End Class

    Public Enum GroupBoxBorderStyle
        [Default] = 0
        Rectangular = 1
        Rectangular3D = 2
        RectangularAlternate = 3
        RectangularSolid = 4
        RectangularEtched = 5
        RectangularRaised = 6
        RaisedOuter = 7
        Compact = 8
        Heading2 = 9
        RoundedSoftCorners = 10
        RoundedSolid1 = 11
        WindowsVista = 12
    End Enum

    Public Enum GroupBoxHeaderPosition
        TopRight = 1
        TopLeftOutsideBorder = 2
        MiddleLeft = 3
        BottomLeft = 4
        BottomRight = 5
        BottomOutside = 6
        BottomOutsideBorder = 7
        LeftOutsideBorder = 9
    End Enum

    Public Enum GroupBoxViewStyle
        XP = 1
        Excel = 2
        Office2003 = 3
        Office2007 = 4
        ListBar = 5
    End Enum

    Public Enum GroupBoxHeaderClickAction
        ToggleExpansion = 2
    End Enum

End Namespace
