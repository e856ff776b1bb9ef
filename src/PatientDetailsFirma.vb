''' <summary>
''' Stammdaten in der Projektabrechnung (Option 40000): dieselbe privat-Zeile und derselbe Code wie
''' PatientDetails (geerbt); der Name heisst hier "Name/Firma".
''' </summary>
Public Class PatientDetailsFirma

End Class
