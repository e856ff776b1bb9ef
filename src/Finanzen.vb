''' <summary>
''' Finanzen des Patienten: die Rechnungen (faktura) seiner Behandlungen und die Zahlungen darauf.
''' </summary>
Public Class Finanzen
    Private m_patientnr As Integer

    ''' <summary>Setzen lädt die Rechnungen und Zahlungen dieses Patienten.</summary>
    Public Property Patientnr As Integer
        Get
            Return m_patientnr
        End Get
        Set(value As Integer)
            m_patientnr = value
            Refresh_Data()
        End Set
    End Property

    Public Sub Refresh_Data()
        Dim db As New clsDB
        db.Get_Tabledata("Faktura", "", "select f.nrfaktura, f.nrbehandlung, f.datum, f.betrag, f.status from faktura f join behandlu b on b.nrbehandlung=f.nrbehandlung " &
                         "where b.nrpatient=@p1 and f.aktiv=true order by f.datum desc, f.nrfaktura desc", "", False, m_patientnr)
        c1Rechnungen.DataSource = db.dsDaten.Tables(0)

        ' Zahlungen hängen an der Rechnung oder, als Vorauszahlung, an der Behandlung.
        db.Get_Tabledata("Zahlung", "", "select z.nrzahlung, z.nrfaktura, z.datum, z.betrag, z.vorauszahlung from zahlung z where z.aktiv=true and z.status<>9 and " &
                         "(z.nrbehandlung in (select nrbehandlung from behandlu where nrpatient=@p1) or " &
                         "z.nrfaktura in (select f.nrfaktura from faktura f join behandlu b on b.nrbehandlung=f.nrbehandlung where b.nrpatient=@p1)) " &
                         "order by z.datum desc, z.nrzahlung desc", "", False, m_patientnr)
        c1Zahlungen.DataSource = db.dsDaten.Tables(0)
        db.Dispose()
    End Sub

    ' Die Spalten entstehen erst beim Binden, auf einem verborgenen Reiter erst, wenn er angezeigt wird.
    Private Sub c1Rechnungen_DataBindingComplete(sender As Object, e As DataGridViewBindingCompleteEventArgs) Handles c1Rechnungen.DataBindingComplete
        Dim spaltentitel As New Tabellenspalte
        spaltentitel.Spaltentitel_aktualisieren(c1Rechnungen, "Faktura", c1Rechnungen.DataSource, True)
    End Sub

    Private Sub c1Zahlungen_DataBindingComplete(sender As Object, e As DataGridViewBindingCompleteEventArgs) Handles c1Zahlungen.DataBindingComplete
        Dim spaltentitel As New Tabellenspalte
        spaltentitel.Spaltentitel_aktualisieren(c1Zahlungen, "Zahlung", c1Zahlungen.DataSource, True)
    End Sub

End Class
