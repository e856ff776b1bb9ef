''' <summary>
''' Spaltentitel eines Grids aus Globals.Spaltendaten (Tabelle spaltendaten: tabelle, spalte,
''' spaltentitel, sichtbar). Spalten ohne Eintrag behalten ihren Namen.
''' </summary>
Public Class Tabellenspalte
    Public Sub Spaltentitel_aktualisieren(grid As C1.Win.C1TrueDBGrid.C1TrueDBGrid, tabelle As String, daten As DataTable, aktualisieren As Boolean)
        Dim spalten As DataGridViewColumnCollection = CType(grid, DataGridView).Columns
        For Each c As DataColumn In daten.Columns
            ' Only columns present in both daten and the grid are touched.
            If Not spalten.Contains(c.ColumnName) Then Continue For
            ' For each column every Spaltendaten row is scanned case-insensitively, and a later
            ' match overrides an earlier one.
            For Each r As DataRow In Spaltendaten.Rows
                If String.Equals(r("tabelle").ToString, tabelle, StringComparison.OrdinalIgnoreCase) AndAlso
                   String.Equals(r("spalte").ToString, c.ColumnName, StringComparison.OrdinalIgnoreCase) Then
                    spalten(c.ColumnName).HeaderText = r("spaltentitel").ToString
                    ' Anything but the text False, including NULL, leaves the column visible.
                    spalten(c.ColumnName).Visible = r("sichtbar").ToString <> "False"
                End If
            Next
        Next
    End Sub
End Class
