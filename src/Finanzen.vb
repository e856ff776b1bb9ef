Public Class Finanzen

    Public Property Patientnr As Integer

    Public Sub Refresh_Data()
    End Sub

End Class
