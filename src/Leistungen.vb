Public Class Leistungen

    Public Enum Taxpunkttyp
        Minmal = 1
        Privat = 2
        Suva = 3
        Dentotar = 4
    End Enum

    Public Property behandler As Integer
    Public Property Behandlungnr As Integer
    Public Property Behandlungsstatus As Integer
    Public Property Dentotar As Boolean
    Public Property Frankenwert As Double
    Public Property TaxPunkte As Taxpunkttyp

    Public Sub Recalc_Leistungen()
    End Sub

    Public Sub refresh_leistungen()
    End Sub

End Class
