Public Class Recall

    Public Property Patientnr As Integer

    Public Sub SetValues(datum As Date, patient As Integer, behandler As Integer)
    End Sub

End Class
