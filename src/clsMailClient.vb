Public Class clsMailClient
    Public Enum EmpfangerFrom
        Behandlung
    End Enum
End Class
