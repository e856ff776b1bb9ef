''' <summary>Auswertungen: Liste der Auswertungen; die gewählte zeigt frmReportView als Vorschau.</summary>
Public Class frmAuswertung

    Private Sub frmAuswertung_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim db As New clsDB
        db.Get_Tabledata("Auswertung", "", "select auswertungnr, bezeichnung from auswertung where aktiv=true order by bezeichnung", "", False, Nothing)
        grdAuswertungen.DataSource = db.dsDaten.Tables(0)
        db.Dispose()
    End Sub

    ''' <summary>
    ''' Handles both the toolbar button and a double-click on any grid cell.
    ''' </summary>
    Private Sub tsbtnAnzeigen_Click(sender As Object, e As EventArgs) Handles tsbtnAnzeigen.Click, grdAuswertungen.CellDoubleClick
        If grdAuswertungen.CurrentRow Is Nothing Then Exit Sub
        Dim row As DataGridViewRow = grdAuswertungen.CurrentRow
        Dim RV As New frmReportView(row.Cells("auswertungnr").Value, True, row.Cells("bezeichnung").Value.ToString, "", "", False)
        RV.Show()
        ' The report form is shown, Print_Rechnung runs with false flags and zero numbers, and the
        ' form is closed as soon as that call returns.
        RV.Print_Rechnung(False, False, 0, 0, 0, "")
        RV.Close()
    End Sub

End Class
