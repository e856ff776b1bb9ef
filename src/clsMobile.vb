Public Class clsMobile
    Public Sub Transfer_Patientenstamm()
    End Sub
End Class
