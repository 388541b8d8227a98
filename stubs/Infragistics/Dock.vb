' Stand-in for Infragistics.Win.UltraWinDock (UltraDockManager and the docking controls its designer
' code creates) of the Infragistics WinForms controls. The designer already puts the docked control
' into a DockableWindow inside a WindowDockingArea docked to a side of the form; here those are
' panels, the DockableWindow filling its area and drawing the caption (the pane's Text) above the
' docked control, which EndInit makes fill the rest. Nothing is unpinned, floated or dragged: the
' unpinned-tab areas and the auto-hide control stay empty. Button, caption and appearance settings
' are only kept.
Imports System.ComponentModel

Namespace Infragistics.Win.UltraWinDock

    Public Class UltraDockManager
        Inherits Component
        Implements ISupportInitialize

        Public Property CaptionButtonStyle As UIElementButtonStyle
        Public Property CaptionStyle As CaptionStyle
        Public ReadOnly Property DockAreas As New DockAreasCollection
        Public Property HostControl As Control
        Public Property ShowCloseButton As Boolean = True
        Public Property ShowPinButton As Boolean = True
        Public Property SplitterBarWidth As Integer
        Public Property UnpinnedTabAreaAppearance As Appearance
        Public Property UseDefaultContextMenus As Boolean = True

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        ''' <summary>The pane whose docked control sits in the given window, or Nothing.</summary>
        Friend Function PaneIn(ByVal ao_Window As DockableWindow) As DockableControlPane
            For Each lo_Area As DockAreaPane In DockAreas
                For Each lo_Pane As DockablePaneBase In lo_Area.Panes
                    Dim lo_ControlPane As DockableControlPane = TryCast(lo_Pane, DockableControlPane)
                    If lo_ControlPane IsNot Nothing AndAlso lo_ControlPane.Control IsNot Nothing AndAlso lo_ControlPane.Control.Parent Is ao_Window Then Return lo_ControlPane
                Next
            Next
            Return Nothing
        End Function

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            For Each lo_Area As DockAreaPane In DockAreas
                For Each lo_Pane As DockablePaneBase In lo_Area.Panes
                    Dim lo_ControlPane As DockableControlPane = TryCast(lo_Pane, DockableControlPane)
                    If lo_ControlPane IsNot Nothing AndAlso lo_ControlPane.Control IsNot Nothing Then lo_ControlPane.Control.Dock = DockStyle.Fill
                Next
            Next
        End Sub
    End Class

    Public Class DockAreasCollection
        Inherits List(Of DockAreaPane)
    End Class

    Public MustInherit Class DockablePaneBase
        Public Property Size As Size
    End Class

    Public Class DockAreaPane
        Inherits DockablePaneBase

        Public ReadOnly Property Panes As New List(Of DockablePaneBase)

        Public Sub New(ByVal dockedLocation As DockedLocation, ByVal id As Guid)
        End Sub
    End Class

    Public Class DockableControlPane
        Inherits DockablePaneBase

        Public Property Control As Control
        Public Property OriginalControlBounds As Rectangle
        Public ReadOnly Property Settings As New DockablePaneSettings
        Public Property Text As String = ""

        Public Sub New(ByVal id As Guid, ByVal floatingParentId As Guid, ByVal floatingIndex As Integer, ByVal dockedParentId As Guid, ByVal dockedIndex As Integer)
        End Sub
    End Class

    Public Class DockablePaneSettings
        Public Property ActiveCaptionAppearance As Appearance
        Public Property Appearance As Appearance
        Public Property CaptionAppearance As Appearance
    End Class

    Public Class WindowDockingArea
        Inherits Panel

        Public Property Owner As UltraDockManager
    End Class

    Public Class DockableWindow
        Inherits Panel

        ' The designer places the docked control 19 pixels down, under the caption.
        Private Const CaptionHeight As Integer = 19

        Public Property Owner As UltraDockManager

        Public Sub New()
            Dock = DockStyle.Fill
            Padding = New Padding(0, CaptionHeight, 0, 0)
            ResizeRedraw = True
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim lo_Pane As DockableControlPane = If(Owner Is Nothing, Nothing, Owner.PaneIn(Me))
            Dim lo_Caption As New Rectangle(0, 0, Width, CaptionHeight)
            e.Graphics.FillRectangle(SystemBrushes.ActiveCaption, lo_Caption)
            If lo_Pane IsNot Nothing Then
                TextRenderer.DrawText(e.Graphics, lo_Pane.Text, Font, lo_Caption, SystemColors.ActiveCaptionText, TextFormatFlags.VerticalCenter Or TextFormatFlags.Left)
            End If
        End Sub
    End Class

    Public Class UnpinnedTabArea
        Inherits Control

        Public Property Owner As UltraDockManager
    End Class

    Public Class AutoHideControl
        Inherits Control

        Public Property Owner As UltraDockManager
    End Class

    Public Enum DockedLocation
        DockedLeft = 1
    End Enum

    Public Enum CaptionStyle
        VisualStudio2005 = 1
    End Enum

End Namespace
