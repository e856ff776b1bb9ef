Partial Public Module Globals

    Public Class Rg_Funktionen
        Public Shared Sub Mahnung(nrfaktura As String, stufe As Integer, alsPDF As Boolean, alsMail As Boolean, p1 As Boolean, p2 As Boolean)
        End Sub

        Public Shared Sub Offerte_Auftragsbestaegitigung_Lieferschein(nrbehandlung As Integer, dokument As Integer, aktion As Integer, p1 As Boolean, typ As clspdfhelper.GetEmpfaengerType)
        End Sub

        Public Shared Sub Rechnungskopie(nrbehandlung As String, p1 As Boolean, alsPDF As Boolean, alsMail As Boolean)
        End Sub

        Public Shared Sub Vorschau_Rechnung(nrbehandlung As String)
        End Sub
    End Class

End Module
