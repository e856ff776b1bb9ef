' Stand-in for DevComponents DotNetBar LocalizationKeys (not available here): only the Shared
' LocalizeString event that the main window subscribes to; no stand-in control shows vendor texts,
' so nothing raises it.
Namespace DevComponents.DotNetBar

    Public NotInheritable Class LocalizationKeys
        Private Sub New()
        End Sub

        Public Shared Event LocalizeString(sender As Object, e As LocalizeEventArgs)
    End Class

End Namespace
