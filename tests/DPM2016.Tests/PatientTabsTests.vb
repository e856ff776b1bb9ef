''' <summary>Reiter Finanzen, Recall, Dokumente und Journal des Patientenfensters (Patienten 94001/94002).</summary>
Public Class PatientTabsTests

    ''' <summary>
    ''' The column data is loaded into the global Spaltendaten before any patient window is built.
    ''' </summary>
    Public Sub New()
        Verbinden()
        Using db As New clsDB
            db.Get_Spaltendata()
            Spaltendaten = db.dsDaten.Tables(0)
        End Using
        ActUser = 1
    End Sub

    ''' <summary>Zwei Patienten mit je einer Behandlung, Rechnung, Zahlung, Recall, Journal-Eintrag und Dokument.</summary>
    Private Sub Daten_anlegen()
        ' Dependent rows are deleted before behandlu and privat, so each test starts with exactly
        ' two patients.
        Ausfuehren("delete from zahlung where nrfaktura between 94001 and 94002; delete from faktura where nrfaktura between 94001 and 94002; " &
                   "delete from behandlu where nrbehandlung between 94001 and 94002; delete from recall where nrpatient between 94001 and 94002; " &
                   "delete from krankengeschichte where nrpatient between 94001 and 94002; delete from dms_dokument where nrpatient between 94001 and 94002; " &
                   "delete from privat where nrprivat between 94001 and 94002")
        For Each nr As Integer In {94001, 94002}
            ' Each number is used as patient, treatment, invoice, amount and in the text fields. A
            ' value such as "R94001" in a grid therefore shows which patient the row belongs to.
            Ausfuehren(String.Format("insert into privat (nrprivat, name, vorname) values ({0}, 'Tab', 'P{0}'); " &
                "insert into behandlu (nrbehandlung, nrpatient) values ({0}, {0}); " &
                "insert into faktura (nrfaktura, nrhauptfaktura, nrbehandlung, nrpatient, datum, betrag) values ({0}, {0}, {0}, {0}, '2025-01-01', {0}); " &
                "insert into zahlung (nrfaktura, nrbehandlung, datum, betrag) values ({0}, {0}, '2025-02-01', {0}); " &
                "insert into recall (nrpatient, datum, nrbehandler, bemerkung) values ({0}, '2026-06-01', 1, 'R{0}'); " &
                "insert into krankengeschichte (nrpatient, datum, eintrag, mutierer) values ({0}, '2025-01-01', 'K{0}', 1); " &
                "insert into dms_dokument (nrpatient, titel, dateiname, erstellt_am, aktiv) values ({0}, 'D{0}', 'D{0}.txt', '2025-01-01', true)", nr))
        Next
    End Sub

    ''' <summary>Werte einer Spalte in der Reihenfolge des Grids.</summary>
    Private Function Spalte(grid As DataGridView, name As String) As String()
        ' Cells are read by column name in display order. A DBNull cell becomes an empty string.
        Return grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(name).Value.ToString).ToArray
    End Function

    <Fact>
    Public Sub Jeder_Reiter_zeigt_nur_seinen_Patienten()
        Daten_anlegen()
        License.DMS = True
        Try
            Using p As New Patient
                p.Show()
                p.PatientNr = 94001
                ' die Reiter waren beim Laden verborgen; ihre Grids binden erst beim Anzeigen (Recall ohne neues Laden)
                p.SuperTabControl1.SelectedTab = p.SuperTabControl1.Tabs.Item("Finanzen")
                ' 94002 has the same kinds of rows, so a single 94001 value shows that the grid
                ' filters by patient.
                Assert.Equal({"94001"}, Spalte(p.Finanzen1.c1Rechnungen, "nrfaktura"))
                Assert.Equal({"94001"}, Spalte(p.Finanzen1.c1Zahlungen, "nrfaktura"))
                p.SuperTabControl1.SelectedTab = p.SuperTabControl1.Tabs.Item("Recall")
                Assert.Equal({"R94001"}, Spalte(p.Recall1.c1Recall, "bemerkung"))
                Assert.Equal("Recall-Datum", CType(p.Recall1.c1Recall, DataGridView).Columns("datum").HeaderText)
                p.SuperTabControl1.SelectedTab = p.SuperTabControl1.Tabs.Item("Dokumente")
                Assert.Equal({"D94001"}, Spalte(p.ClsDokumente1.c1Dokumente, "titel"))
                p.SuperTabControl1.SelectedTab = p.SuperTabControl1.Tabs.Item("Krankengeschichte")
                Assert.Equal({"K94001"}, Spalte(p.Krankengeschichte1.c1Journal, "eintrag"))
                ' The journal's id column is present but hidden.
                Assert.False(CType(p.Krankengeschichte1.c1Journal, DataGridView).Columns("id").Visible)
                p.PatientNr = 94002     ' der offene Journal-Reiter folgt dem Patientenwechsel
                ' Changing PatientNr while the journal tab is open reloads its grid at once.
                Assert.Equal({"K94002"}, Spalte(p.Krankengeschichte1.c1Journal, "eintrag"))
            End Using
        Finally
            License.DMS = False
        End Try
    End Sub

    <Fact>
    Public Sub Recall_nach_Abschluss_landet_im_Recall_Reiter()
        Daten_anlegen()
        Ausfuehren("update privat set zazrecall=6 where nrprivat=94002")
        Using p As New Patient
            p.Show()
            p.PatientNr = 94002
            p.SuperTabControl1.SelectedTab = p.SuperTabControl1.Tabs.Item("Behandlungen")
            ' der Abschluss einer Behandlung schlägt den Recall in zazrecall Monaten vor
            p.Behandlung1.Do_Show_Recall()
            Assert.Equal("Recall", p.SuperTabControl1.SelectedTab.Name)
            Assert.Equal(Now.AddMonths(6).Date, p.Recall1.dtpDatum.Value.Date)
            Assert.Equal(1, CInt(p.Recall1.cbBehandler.SelectedValue))
            p.Recall1.btnSpeichern.PerformClick()
            ' The date is passed as parameter @p1, so only the new row saved through the button is
            ' counted.
            Assert.Equal("1", Wert("select count(*) from recall where nrpatient=94002 and nrbehandler=1 and datum=@p1", Now.AddMonths(6).Date))
            ' The saved recall shows up in the grid without a new load, with an empty remark,
            ' before R94002.
            Assert.Equal({"", "R94002"}, Spalte(p.Recall1.c1Recall, "bemerkung"))
        End Using
    End Sub

    ''' <summary>frmMain, dessen Schliessen-Abfrage ohne Anzeige des Fensters ausgelöst wird.</summary>
    Private Class Hauptfenster
        Inherits frmMain
        ''' <summary>
        ''' OnClosing is protected, so this subclass calls it with its own CancelEventArgs and
        ''' returns Cancel. That tests the close question without showing the window.
        ''' </summary>
        Public Function Schliessen_abgebrochen() As Boolean
            Dim e As New CancelEventArgs
            OnClosing(e)
            Return e.Cancel
        End Function
    End Class

    <Fact>
    Public Sub Dokument_in_Bearbeitung_haelt_das_Beenden_auf()
        Daten_anlegen()
        License.DMS = True
        ' The archive setting is changed for this test and restored in Finally.
        Dim archiv As String = DPM2016.My.MySettings.Default.DocArchivPath
        Try
            ' die Vorgabe, relativ zum Arbeitsverzeichnis
            DPM2016.My.MySettings.Default.DocArchivPath = "Demo\Archiv"
            Dim quelle As String = IO.Path.Combine(IO.Path.GetTempPath, "Befund.txt")
            IO.File.WriteAllText(quelle, "alt")
            Using p As New Patient, haupt As New Hauptfenster
                p.Show()
                Assert.True(p.SuperTabControl1.Tabs.Item("Dokumente").Visible)
                p.PatientNr = 94001
                p.SuperTabControl1.SelectedTab = p.SuperTabControl1.Tabs.Item("Dokumente")
                Dim d As clsDokumente = p.ClsDokumente1
                d.Dokument_Hinzufuegen(quelle)
                ' The new document takes its title from the file name without extension and comes
                ' before D94001.
                Assert.Equal({"Befund", "D94001"}, Spalte(d.c1Dokumente, "titel"))
                d.c1Dokumente.Bookmark = 0
                ' Checking out selects the first row and returns the path of the working copy.
                ' Filecollection then holds one entry.
                Dim kopie As String = d.Dokument_Auschecken()
                Assert.Equal(1, Filemanagement.Filecollection.Count)
                Using klicker As New DialogKlicker("No")
                    Assert.True(haupt.Schliessen_abgebrochen())
                    ' While a file is checked out, closing asks a question. Answering No cancels
                    ' the close, and exactly one dialog was clicked.
                    Assert.Equal(1, klicker.Geklickt)
                End Using
                IO.File.WriteAllText(kopie, "neu")
                d.Dokument_Zurueckspeichern()
                ' Checking in clears Filecollection, and closing is no longer held up.
                Assert.Equal(0, Filemanagement.Filecollection.Count)
                Assert.False(haupt.Schliessen_abgebrochen())
                ' The archived file of the current row now holds the changed content.
                Assert.Equal("neu", IO.File.ReadAllText(d.c1Dokumente.Columns("dateiname").Value.ToString))
                Using New DialogKlicker("Yes")
                    ' The delete asks for confirmation, and Yes leaves only D94001 in the grid.
                    d.tsbtnLoeschen.PerformClick()
                End Using
                Assert.Equal({"D94001"}, Spalte(d.c1Dokumente, "titel"))
            End Using
        Finally
            License.DMS = False
            DPM2016.My.MySettings.Default.DocArchivPath = archiv
        End Try
    End Sub

    <Fact>
    Public Sub Neuer_Journaleintrag_steht_zuoberst()
        Daten_anlegen()
        Dim k As New Krankengeschichte
        Using frm As New Form
            frm.Controls.Add(k)
            frm.Show()
            k.Patientnr = 94001
            k.txtEintrag.Text = "Kontrolle ok"
            k.btnHinzufuegen.PerformClick()
            ' The new entry is listed above the seeded one.
            Assert.Equal({"Kontrolle ok", "K94001"}, Spalte(k.c1Journal, "eintrag"))
            ' The journal shows the user's name, "Administrator", for ActUser 1 set in the
            ' constructor.
            Assert.Equal("Administrator", k.c1Journal.Columns("benutzer").Value.ToString)
        End Using
    End Sub

End Class
