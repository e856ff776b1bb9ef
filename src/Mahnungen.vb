''' <summary>Offene Mahnungen (View_Offene_Mahnungen); druckt für die gewählte Rechnung die fällige Mahnstufe.</summary>
Public Class Mahnungen

    Private Sub Mahnungen_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Refresh_Mahnungen()
    End Sub

    Private Sub Refresh_Mahnungen()
        Dim db As New clsDB
        ' Each refresh runs a new query, sorted by datum ascending, so the earliest open dunning
        ' is listed first.
        db.Get_Tabledata("Mahnung", "", "Select * from View_Offene_Mahnungen order by datum", "", False, Nothing)
        grdMahnungen.DataSource = db.dsDaten.Tables(0)
        db.Dispose()
    End Sub

    Private Sub tsbtnDrucken_Click(sender As Object, e As EventArgs) Handles tsbtnDrucken.Click
        If grdMahnungen.CurrentRow Is Nothing Then Exit Sub
        Dim row As DataGridViewRow = grdMahnungen.CurrentRow
        ' The mahnstufe cell value is converted implicitly to Integer, and both alsPDF and alsMail
        ' are passed as False.
        Rg_Funktionen.Mahnung(row.Cells("nrfaktura").Value.ToString, row.Cells("mahnstufe").Value, False, False, False, False)
        ' Reload so the grid reflects the mahnung row that Mahnung has just inserted.
        Refresh_Mahnungen()
    End Sub

End Class
