''' <summary>Rechnungskopien: wählt eine Rechnung und druckt ihre Kopie über Rg_Funktionen.Rechnungskopie.</summary>
Public Class frmRechnungskopien

    ''' <summary>
    ''' Lists active invoices whose status is not 9, newest number first; the left join keeps
    ''' invoices without a matching privat row, with empty name fields.
    ''' </summary>
    Private Sub frmRechnungskopien_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim db As New clsDB
        db.Get_Tabledata("Faktura", "", "select f.nrfaktura, f.nrbehandlung, f.datum, p.name, p.vorname, f.betrag " &
                         "from faktura f left join privat p on p.nrprivat=f.nrpatient where f.aktiv=true and f.status<>9 order by f.nrfaktura desc", "", False, Nothing)
        grdRechnungen.DataSource = db.dsDaten.Tables(0)
        db.Dispose()
    End Sub

    ''' <summary>
    ''' One handler serves both buttons; comparing the sender decides whether the copy goes to PDF
    ''' or to print.
    ''' </summary>
    Private Sub tsbtnKopie_Click(sender As Object, e As EventArgs) Handles tsbtnKopie.Click, tsbtnKopiePDF.Click
        ' Without a selected row there is nothing to copy.
        If grdRechnungen.CurrentRow Is Nothing Then Exit Sub
        Rg_Funktionen.Rechnungskopie(grdRechnungen.CurrentRow.Cells("nrbehandlung").Value.ToString, False, sender Is tsbtnKopiePDF, False)
    End Sub

End Class
