Public Class Krankengeschichte

    Public Property Patientnr As Integer

    Public Sub Refresh_KG()
    End Sub

End Class
