''' <summary>Eine erzeugte oder angehängte Datei in pdfCollection mit der Rechnung, zu der sie gehört.</summary>
Public Class clspdfcollectionitem
    Public fakturanr As Integer
    Public dateiname As String

    Public Sub New(fakturanr As Integer, dateiname As String)
        Me.fakturanr = fakturanr
        Me.dateiname = dateiname
    End Sub
End Class
