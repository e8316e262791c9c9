' Stand-in for Krypton.Toolkit (not served by any registry here): the style enums and style objects the designers set (kept as plain values).
Namespace Krypton.Toolkit
    <Flags>
    Public Enum PaletteDrawBorders
        None = 0
        Top = 1
        Bottom = 2
        Left = 4
        Right = 8
    End Enum

    Public Enum PaletteRelativeAlign
        Near
        Center
        Far
    End Enum

    Public Enum LabelStyle
        TitleControl
        BoldControl
        BoldPanel
        BoldMediumTextPanel
        AlternateControl
    End Enum

    Public Enum PaletteBackStyle
        PanelClient
        GridBackgroundSheet
    End Enum

    Public Enum SeparatorStyle
        HighProfile
    End Enum

    Public Enum InheritBool
        [True]
    End Enum

    Public Enum ButtonStyle
        Alternate
    End Enum

    ''' <summary>Content text style: alignment and font (plain values).</summary>
    Public Class PaletteContentText
        Public Property TextH As PaletteRelativeAlign
        Public Property Font As Font
    End Class

    ''' <summary>Content image style: alignment (plain values).</summary>
    Public Class PaletteContentImage
        Public Property ImageH As PaletteRelativeAlign
        Public Property ImageV As PaletteRelativeAlign
    End Class

    ''' <summary>Border style of a group (plain values).</summary>
    Public Class PaletteBorder
        Public Property DrawBorders As PaletteDrawBorders
        Public Property Rounding As Single
    End Class
End Namespace
