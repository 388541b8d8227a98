' Stand-in for Infragistics.Win.UltraWinTabControl (UltraTabControl, UltraTab and the tab pages) of
' the Infragistics WinForms controls. The control draws a strip of tab headers; the page of the
' selected tab fills the rest and the other pages are hidden. A tab is selected by setting its
' Selected (the tab found by index or key), by a click on its header, or, when the tabs are added,
' the first one. The shared-controls page holds nothing here and stays hidden. Appearance and style
' settings are only kept. Enum numbers: see Appearance.vb.
Imports System.ComponentModel

Namespace Infragistics.Win.UltraWinTabControl

    Public Class UltraTabControl
        Inherits Control
        Implements ISupportInitialize

        ' The designers place a shown page 20 pixels down, under the tab headers.
        Private Const HeaderHeight As Integer = 20

        Private wo_SelectedTab As UltraTab

        Public Property ActiveTabAppearance As Appearance
        Public Property Appearance As Appearance
        Public Property ClientAreaAppearance As Appearance
        Public Property HotTrackAppearance As Appearance
        Public Property SelectedTabAppearance As Appearance
        Public Property SharedControlsPage As UltraTabSharedControlsPage
        Public Property Style As UltraTabControlStyle
        Public Property TabHeaderAreaAppearance As Appearance
        Public ReadOnly Property Tabs As UltraTabsCollection

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint, True)
            Tabs = New UltraTabsCollection(Me)
        End Sub

        Friend ReadOnly Property SelectedTab As UltraTab
            Get
                Return wo_SelectedTab
            End Get
        End Property

        ''' <summary>
        ''' Selecting a tab raises no event in this stub, whereas UltraTabControl raises
        ''' SelectedTabChanging and SelectedTabChanged.
        ''' </summary>
        Friend Sub SelectTab(ByVal ao_Tab As UltraTab)
            wo_SelectedTab = ao_Tab
            ShowPages()
            Invalidate()
        End Sub

        Private Sub ShowPages()
            For Each lo_Child As Control In Controls
                ' Every child other than the selected tab's page is hidden, including a
                ' SharedControlsPage placed in Controls. In UltraTabControl the controls on the
                ' shared page appear on every tab.
                Dim lb_Show As Boolean = wo_SelectedTab IsNot Nothing AndAlso lo_Child Is wo_SelectedTab.TabPage
                If lb_Show Then
                    lo_Child.Bounds = New Rectangle(1, HeaderHeight, Math.Max(0, Width - 2), Math.Max(0, Height - HeaderHeight - 1))
                End If
                lo_Child.Visible = lb_Show
            Next
        End Sub

        Private Function HeaderBounds(ByVal ai_Index As Integer) As Rectangle
            Dim li_Left As Integer = 2
            For li_Tab As Integer = 0 To ai_Index
                Dim li_Width As Integer = TextRenderer.MeasureText(Tabs(li_Tab).Text, Font).Width + 16
                If li_Tab = ai_Index Then Return New Rectangle(li_Left, 0, li_Width, HeaderHeight)
                li_Left += li_Width
            Next
            Return Rectangle.Empty
        End Function

        Protected Overrides Sub OnLayout(ByVal levent As LayoutEventArgs)
            MyBase.OnLayout(levent)
            ShowPages()
        End Sub

        Protected Overrides Sub OnMouseClick(ByVal e As MouseEventArgs)
            MyBase.OnMouseClick(e)
            For li_Tab As Integer = 0 To Tabs.Count - 1
                If HeaderBounds(li_Tab).Contains(e.Location) Then
                    Tabs(li_Tab).Selected = True
                    Exit For
                End If
            Next
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            e.Graphics.DrawRectangle(SystemPens.ControlDark, 0, HeaderHeight - 1, Width - 1, Height - HeaderHeight)
            For li_Tab As Integer = 0 To Tabs.Count - 1
                Dim lo_Header As Rectangle = HeaderBounds(li_Tab)
                Dim lb_Selected As Boolean = Tabs(li_Tab) Is wo_SelectedTab
                e.Graphics.FillRectangle(If(lb_Selected, SystemBrushes.Window, SystemBrushes.Control), lo_Header)
                e.Graphics.DrawRectangle(SystemPens.ControlDark, lo_Header.X, lo_Header.Y, lo_Header.Width, lo_Header.Height - 1)
                Using lo_Font As New Font(Font, If(lb_Selected, FontStyle.Bold, FontStyle.Regular))
                    TextRenderer.DrawText(e.Graphics, Tabs(li_Tab).Text, lo_Font, lo_Header, ForeColor, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
                End Using
            Next
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            ShowPages()
        End Sub
    End Class

    Public Class UltraTabsCollection
        Private ReadOnly wo_Owner As UltraTabControl
        Private ReadOnly wo_Tabs As New List(Of UltraTab)

        Friend Sub New(ByVal ao_Owner As UltraTabControl)
            wo_Owner = ao_Owner
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return wo_Tabs.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As UltraTab
            Get
                Return wo_Tabs(index)
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal key As String) As UltraTab
            Get
                For Each lo_Tab As UltraTab In wo_Tabs
                    If lo_Tab.Key = key Then Return lo_Tab
                Next
                Throw New ArgumentException("No tab has the key '" & key & "'.", "key")
            End Get
        End Property

        Public Sub AddRange(ByVal tabs() As UltraTab)
            For Each lo_Tab As UltraTab In tabs
                lo_Tab.Owner = wo_Owner
                wo_Tabs.Add(lo_Tab)
            Next
            If wo_Owner.SelectedTab Is Nothing AndAlso wo_Tabs.Count > 0 Then wo_Tabs(0).Selected = True
        End Sub
    End Class

    Public Class UltraTab
        Public Property Key As String = ""
        Public Property Text As String = ""
        Public Property TabPage As UltraTabPageControl
        Friend Property Owner As UltraTabControl

        ''' <summary>Setting it True shows this tab's page; setting it False does nothing (one tab stays selected).</summary>
        Public Property Selected As Boolean
            Get
                Return Owner IsNot Nothing AndAlso Owner.SelectedTab Is Me
            End Get
            Set(ByVal value As Boolean)
                If value AndAlso Owner IsNot Nothing Then Owner.SelectTab(Me)
            End Set
        End Property
    End Class

    Public Class UltraTabPageControl
        Inherits Panel
    End Class

    Public Class UltraTabSharedControlsPage
        Inherits Panel
    End Class

    Public Enum UltraTabControlStyle
        VisualStudio2005 = 12
    End Enum

End Namespace
