' Stand-in for DevComponents AdvTree NodeConnector (not available here): only declared by the code,
' so an empty Component.
Namespace DevComponents.AdvTree

    Public Class NodeConnector
        Inherits Component
    End Class

End Namespace
