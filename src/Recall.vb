''' <summary>
''' Recall-Termine des Patienten. Oben ein neuer Eintrag (Datum, Behandler, Bemerkung), den der
''' Benutzer speichert; SetValues füllt ihn mit dem Vorschlag nach dem Abschluss einer Behandlung.
''' </summary>
Public Class Recall
    Private m_patientnr As Integer

    ''' <summary>Setzen lädt die Recalls dieses Patienten.</summary>
    Public Property Patientnr As Integer
        Get
            Return m_patientnr
        End Get
        Set(value As Integer)
            m_patientnr = value
            Refresh_Data()
        End Set
    End Property

    ''' <summary>Füllt den neuen Eintrag; gespeichert wird er mit btnSpeichern.</summary>
    Public Sub SetValues(datum As Date, patient As Integer, behandler As Integer)
        Me.Patientnr = patient
        dtpDatum.Value = datum
        cbBehandler.SelectedValue = behandler
        txtBemerkung.Text = ""
        txtBemerkung.Focus()
    End Sub

    Private Sub Refresh_Data()
        Dim db As New clsDB
        If cbBehandler.DataSource Is Nothing Then
            db.Get_Tabledata("Behandler", "", db.Get_SQL(2), "", False, Nothing)
            cbBehandler.DisplayMember = "name"
            cbBehandler.ValueMember = "nrprivat"
            cbBehandler.DataSource = db.dsDaten.Tables(0)
        End If
        db.Get_Tabledata("Recall", "", "select r.id, r.datum, p.name+' '+p.vorname as behandler, r.bemerkung, r.erledigt from recall r " &
                         "left join privat p on p.nrprivat=r.nrbehandler where r.nrpatient=@p1 and r.aktiv=true order by r.datum desc, r.id desc", "", False, m_patientnr)
        c1Recall.DataSource = db.dsDaten.Tables(0)
        db.Dispose()
    End Sub

    Private Sub btnSpeichern_Click(sender As Object, e As EventArgs) Handles btnSpeichern.Click
        Dim db As New clsDB
        db.Get_Tabledata("Recall", "", "select * from recall where nrpatient=@p1", "", False, m_patientnr)
        Dim r As DataRow = db.dsDaten.Tables(0).NewRow
        r("nrpatient") = m_patientnr
        r("datum") = dtpDatum.Value.Date
        r("nrbehandler") = If(cbBehandler.SelectedValue, DBNull.Value)
        r("bemerkung") = txtBemerkung.Text
        r("erledigt") = False
        r("aktiv") = True
        db.dsDaten.Tables(0).Rows.Add(r)
        db.Update_Data()
        db.Dispose()
        txtBemerkung.Text = ""
        Refresh_Data()
    End Sub

    ' Die Spalten entstehen erst beim Binden, auf einem verborgenen Reiter erst, wenn er angezeigt wird.
    Private Sub c1Recall_DataBindingComplete(sender As Object, e As DataGridViewBindingCompleteEventArgs) Handles c1Recall.DataBindingComplete
        Dim spaltentitel As New Tabellenspalte
        spaltentitel.Spaltentitel_aktualisieren(c1Recall, "Recall", c1Recall.DataSource, True)
    End Sub

End Class
