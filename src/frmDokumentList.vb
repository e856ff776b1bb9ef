''' <summary>Dokumente: alle aktiven DMS-Dokumente (dms_dokument) mit ihrem Patienten.</summary>
Public Class frmDokumentList

    Private Sub frmDokumentList_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim db As New clsDB
        ' The left join keeps documents whose nrpatient has no privat row; those appear without
        ' name and vorname. Newest erstellt_am comes first.
        db.Get_Tabledata("dms_dokument", "", "select d.nrdokument, d.erstellt_am, p.name, p.vorname, d.nrbehandlung, d.nrfaktura, d.titel, d.dateiname " &
                         "from dms_dokument d left join privat p on p.nrprivat=d.nrpatient where d.aktiv=true order by d.erstellt_am desc", "", False, Nothing)
        grdDokumente.DataSource = db.dsDaten.Tables(0)
        db.Dispose()
    End Sub

End Class
