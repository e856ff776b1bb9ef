' Stand-in for DevComponents DotNetBar enums (not available here): only the values the designer files use.
Namespace DevComponents.DotNetBar

    Public Enum eCornerType
        Square
    End Enum

    Public Enum eShortcut
        AltDown
    End Enum

    Public Enum eColorSchemePart
        BarBackground
        BarBackground2
        BarDockedBorder
        PanelBackground
        PanelBackground2
    End Enum

    Public Enum eStyleBorderType
        Solid
    End Enum

    Public Enum eDotNetBarStyle
        Office2007
    End Enum

End Namespace
