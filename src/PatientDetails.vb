Public Class PatientDetails

    Public Property HasChanges As Boolean
    Public Property PatientNr As Integer
    Public Property Patientname As String = ""

End Class
