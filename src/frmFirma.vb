Public Class frmFirma

    Public Property Firmanr As Integer

End Class
