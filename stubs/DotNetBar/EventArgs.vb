' Stand-in for DevComponents DotNetBar event argument classes (not available here):
' SuperTabStripSelectedTabChangedEventArgs (no members are read) and LocalizeEventArgs.
Namespace DevComponents.DotNetBar

    Public Class SuperTabStripSelectedTabChangedEventArgs
        Inherits EventArgs
    End Class

    Public Class LocalizeEventArgs
        Inherits EventArgs

        Public Sub New(key As String)
            Me.Key = key
        End Sub

        Public ReadOnly Property Key As String
        Public Property LocalizedValue As String
        Public Property Handled As Boolean
    End Class

End Namespace
