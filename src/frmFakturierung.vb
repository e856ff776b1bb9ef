''' <summary>Rechnungen: alle aktiven Rechnungen (faktura) mit Patient, die neueste zuoberst.</summary>
Public Class frmFakturierung

    Private Sub frmFakturierung_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim db As New clsDB
        ' The left join keeps invoices without a matching patient row. Sorting is by invoice
        ' number, highest first, not by datum.
        db.Get_Tabledata("Faktura", "", "select f.nrfaktura, f.nrbehandlung, f.datum, p.name, p.vorname, f.betrag, f.rate, f.status " &
                         "from faktura f left join privat p on p.nrprivat=f.nrpatient where f.aktiv=true order by f.nrfaktura desc", "", False, Nothing)
        grdRechnungen.DataSource = db.dsDaten.Tables(0)
        db.Dispose()
    End Sub

End Class
