''' <summary>Agenda: die Recall-Termine des im Kalender gewählten Tages.</summary>
Public Class frmAgenda

    Private Sub frmAgenda_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Refresh_Agenda()
    End Sub

    Private Sub MonthCalendar1_DateChanged(sender As Object, e As DateRangeEventArgs) Handles MonthCalendar1.DateChanged
        Refresh_Agenda()
    End Sub

    ''' <summary>
    ''' Called on load and on every calendar change. The range runs from midnight of the selected
    ''' day up to, but not including, the next midnight, so entries with a time of day still match.
    ''' </summary>
    Private Sub Refresh_Agenda()
        Dim db As New clsDB
        db.Get_Tabledata("Recall", "", "select r.datum, p.nrprivat, p.name, p.vorname, p.telp, r.bemerkung, r.erledigt from recall r " &
                         "join privat p on p.nrprivat=r.nrpatient where r.aktiv=true and r.datum>=@p1 and r.datum<@p2 order by r.datum, p.name",
                         "", False, New Object() {MonthCalendar1.SelectionStart.Date, MonthCalendar1.SelectionStart.Date.AddDays(1)})
        grdRecall.DataSource = db.dsDaten.Tables(0)
        db.Dispose()
    End Sub

End Class
