Public Class PatientAbrechnung

    Public Property HasChanges As Boolean
    Public Property PatientNr As Integer

End Class
