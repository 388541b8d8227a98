' Stand-in for Infragistics.Win (the shared part of the Infragistics WinForms controls): the
' Appearance object and the enums that the program's designers set. An Appearance only keeps what
' is set on it; the stand-in controls draw plainly and do not paint gradients or rounded borders.
' Enum numbers: where a designer casts a number (CType(n, ...)), the member that sibling forms set by
' name for the same setting has that number; the other members are numbered freely.

Namespace Infragistics.Win

    Public MustInherit Class AppearanceBase
    End Class

    Public Class Appearance
        Inherits AppearanceBase

        Public Property BackColor As Color = Color.Empty
        Public Property BackColor2 As Color = Color.Empty
        Public Property BackGradientAlignment As GradientAlignment
        Public Property BackGradientStyle As GradientStyle
        Public Property BorderColor As Color = Color.Empty
        Public ReadOnly Property FontData As New FontData
        Public Property ForeColor As Color = Color.Empty
        Public Property TextHAlignAsString As String = ""
        Public Property TextTrimming As TextTrimming
    End Class

    Public Class FontData
        Public Property BoldAsString As String = ""
        Public Property Name As String = ""
        Public Property SizeInPoints As Single
    End Class

    Public Enum DefaultableBoolean
        [True] = 1
        [False] = 2
    End Enum

    Public Enum GradientStyle
        None = 1
        Vertical = 2
        Horizontal = 3
        BackwardDiagonal = 4
        ForwardDiagonal = 5
        Circular = 8
        VerticalBump = 9
        HorizontalBump = 10
        VerticalReverseBump = 11
        DiagonalLeft = 12
        GlassTop50 = 13
        GlassBottom20 = 14
        GlassTop20 = 15
        GlassTop20Bright = 16
        GlassTop37Bright = 17
        GlassTop50Bright = 18
        GlassTop50Percent = 19
        GlassBottom = 20
        GlassBottom50 = 21
        HorizontalWithCenterAligned = 22
        HorizontalWithTopReflection = 23
    End Enum

    Public Enum GradientAlignment
        Element = 1
    End Enum

    Public Enum UIElementBorderStyle
        [Default] = 0
        Solid = 2
        Dotted = 3
        Raised = 4
        RaisedSoft = 5
        Rounded2 = 6
        Rounded4 = 7
        Rounded4Thick = 8
        Rounded1Etched = 9
        Rounded1 = 10
        RoundedSoft = 11
        RoundedSolid = 12
        RoundedRectangle2 = 13
        WindowsVista = 14
        Etched = 15
    End Enum

    Public Enum UIElementButtonStyle
        WindowsVistaButton = 1
    End Enum

    Public Enum HeaderStyle
        WindowsXPCommand = 1
    End Enum

    Public Enum TextTrimming
        Word = 1
    End Enum

End Namespace
