' Stand-in for DevComponents.DotNetBar, a commercial control suite that NuGet does not serve: the
' enumerations the program's designers set. Only the members they use are here.
Namespace DevComponents.DotNetBar

    Public Enum eBarType
        StatusBar
    End Enum

    <Flags>
    Public Enum eBorderSide
        Left = 1
        Right = 2
        Bottom = 8
    End Enum

    Public Enum eBorderType
        SingleLine
    End Enum

    Public Enum eButtonColor
        Blue
    End Enum

    Public Enum eButtonStyle
        ImageAndText
    End Enum

    Public Enum eColorSchemePart
        PanelBackground
        PanelBackground2
        PanelBorder
        PanelText
    End Enum

    Public Enum eCornerType
        Square
    End Enum

    Public Enum eDotNetBarStyle
        StyleManagerControlled
        Metro
    End Enum

    Public Enum eMenuVisibility
        VisibleAlways
    End Enum

    Public Enum eOrientation
        Horizontal
        Vertical
    End Enum

    Public Enum eStyle
        Windows7Blue
    End Enum

    Public Enum eSuperTabLayoutType
        MultiLine
    End Enum

    Public Enum eSymbolSet
        Material
    End Enum

    Public Enum eTabLayoutType
        FixedWithNavigationBox
    End Enum

    Public Enum eTabStripStyle
        Office2007Dock
    End Enum

End Namespace
