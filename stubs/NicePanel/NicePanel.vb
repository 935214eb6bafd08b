' Stand-in for the panel control library PureComponents.NicePanel: a plain panel that holds its
' child controls, with the style settings the designers give it kept as plain values.
Namespace PureComponents.NicePanel

    Public Enum ImageClipArt
        None
        Brick
    End Enum

    Public Enum ContainerImageSize
        [Default]
    End Enum

    Public Enum BorderStyle
        FixRect
    End Enum

    Public Enum CaptionAlign
        FlowAlign
    End Enum

    Public Enum FillStyle
        [Default]
        VerticalGradientFromFadeColor
        VerticalGradientToFadeColor
    End Enum

    Public Enum Shape
        Oval
    End Enum

    Public Enum PanelHeaderSize
        Medium
        Large
    End Enum

    Public Class HeaderImage
        Public Property ClipArt As ImageClipArt
        Public Property Image As Image
    End Class

    Public Class ContainerImage
        Inherits HeaderImage
        Public Property Alignment As ContentAlignment
        Public Property Size As ContainerImageSize
        Public Property Transparency As Integer
    End Class

    Public Class ContainerStyle
        Public Property BackColor As Color
        Public Property BaseColor As Color
        Public Property BorderColor As Color
        Public Property BorderStyle As BorderStyle
        Public Property CaptionAlign As CaptionAlign
        Public Property FadeColor As Color
        Public Property FillStyle As FillStyle
        Public Property FlashItemBackColor As Color
        Public Property FocusItemBackColor As Color
        Public Property Font As Font
        Public Property ForeColor As Color
        Public Property Shape As Shape
    End Class

    Public Class PanelHeaderStyle
        Public Property BackColor As Color
        Public Property ButtonColor As Color
        Public Property FadeColor As Color
        Public Property FillStyle As FillStyle
        Public Property FlashBackColor As Color
        Public Property FlashFadeColor As Color
        Public Property FlashForeColor As Color
        Public Property Font As Font
        Public Property ForeColor As Color
        Public Property Size As PanelHeaderSize
    End Class

    Public Class PanelStyle
        Public Property ContainerStyle As ContainerStyle
        Public Property FooterStyle As PanelHeaderStyle
        Public Property HeaderStyle As PanelHeaderStyle
    End Class

    Public Class NicePanel
        Inherits Panel

        Public Property ContainerImage As ContainerImage
        Public Property FooterImage As HeaderImage
        Public Property FooterText As String
        Public Property FooterVisible As Boolean
        Public Property HeaderImage As HeaderImage
        Public Property HeaderText As String
        Public Property HeaderVisible As Boolean
        Public Property IsExpanded As Boolean
        Public Property OriginalFooterVisible As Boolean
        Public Property OriginalHeight As Integer
        Public Property Resizable As Boolean
        Public Property Style As PanelStyle
    End Class

End Namespace
