Public Class clsFakturierung
    Public Function Verrechnet(nrbehandlung As Object) As Integer
        Return 0
    End Function

    Public Sub Storno(nrbehandlung As Object)
    End Sub
End Class
