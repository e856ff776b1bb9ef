' Stand-in for DevComponents DotNetBar ElementStyle (not available here): a Component that only keeps
' the style settings the designer assigns (used for the BackgroundStyle chains of DateTimeInput).
Namespace DevComponents.DotNetBar

    Public Class ElementStyle
        Inherits Component

        Public Property [Class] As String = ""
        Public Property CornerType As eCornerType
        Public Property BackColorSchemePart As eColorSchemePart
        Public Property BackColor2SchemePart As eColorSchemePart
        Public Property BackColorGradientAngle As Integer
        Public Property BorderTop As eStyleBorderType
        Public Property BorderTopColorSchemePart As eColorSchemePart
        Public Property BorderTopWidth As Integer
    End Class

End Namespace
