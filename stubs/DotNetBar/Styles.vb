' Stands in for DevComponents DotNetBar (a commercial library that can't be had): the enums, the style
' objects and ButtonX that the forms use. The style members only keep the values they are given.

Namespace DevComponents.DotNetBar

    Public Enum eTabStripStyle
        Metro
    End Enum

    Public Enum eTabLayoutType
        FixedWithNavigationBox
    End Enum

    Public Enum eDotNetBarStyle
        Metro
        StyleManagerControlled
    End Enum

    Public Enum eBorderType
        SingleLine
    End Enum

    <Flags>
    Public Enum eBorderSide
        Left = 1
        Right = 2
        Bottom = 4
    End Enum

    Public Enum eCornerType
        Square
    End Enum

    Public Enum eCollapseDirection
        TopToBottom
    End Enum

    Public Enum eColorSchemePart
        BarDockedBorder
        ItemText
        PanelBackground
        PanelBackground2
        PanelBorder
    End Enum

    Public Enum eButtonColor
        OrangeWithBackground
    End Enum

    ''' <summary>A colour given either directly or as a part of the colour scheme.</summary>
    Public Class StyleColor
        Public Property Color As Color
        Public Property ColorSchemePart As eColorSchemePart
    End Class

    ''' <summary>The one style class behind ElementStyle1, TabControlPanel.Style, ExpandablePanel.Style and
    ''' TitleStyle, and AdvTree.BackgroundStyle.</summary>
    Public Class ElementStyle
        Public ReadOnly Property BackColor1 As New StyleColor
        Public ReadOnly Property BackColor2 As New StyleColor
        Public ReadOnly Property BorderColor As New StyleColor
        Public ReadOnly Property ForeColor As New StyleColor
        Public Property Border As eBorderType
        Public Property BorderSide As eBorderSide
        Public Property GradientAngle As Integer
        Public Property Alignment As StringAlignment
        Public Property Font As Font
        Public Property [Class] As String = ""
        Public Property CornerType As eCornerType
        Public Property Name As String = ""
        Public Property TextColor As Color
    End Class

    ''' <summary>A plain push button; ColorTable and Style only keep their values.</summary>
    Public Class ButtonX
        Inherits Button

        Public Property ColorTable As eButtonColor
        Public Property Style As eDotNetBarStyle
    End Class

End Namespace
