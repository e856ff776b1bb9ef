Public Class Tabellenspalte
    Public Sub Spaltentitel_aktualisieren(grid As C1.Win.C1TrueDBGrid.C1TrueDBGrid, tabelle As String, daten As DataTable, aktualisieren As Boolean)
    End Sub
End Class
