Public Class clsDokumente

    Public Property Patientnr As Integer

    Public Sub Refresh_Grid()
    End Sub

    Public Sub refreshdata()
    End Sub

End Class
