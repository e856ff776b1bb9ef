''' <summary>Hauptfenster: Prüfziffer, Werkzeuge, Zahlungsdatei, Druckerprofile und die Fenster der Menüs.</summary>
Public Class HauptfensterTests

    Public Sub New()
        ' Only the connection is shared here. Each test creates and removes its own rows.
        Verbinden()
    End Sub

    <Fact>
    Public Sub Pruefziffer_bekannter_Nummern()
        Using main As New frmMain
            ' Known inputs with their expected check digits, trimmed before comparing. The same
            ' check digit 2 for 98003 makes up the valid reference 980032 in the payment file
            ' test.
            Assert.Equal("7", Trim(main.Pruefziffer("21000000000313947143000901")))
            Assert.Equal("2", Trim(main.Pruefziffer("98003")))
        End Using
    End Sub

    <Fact>
    Public Sub Encrypt_aendert_die_sechs_Felder_und_laesst_den_Rest()
        ' 98002 ohne Telefon: ein leeres Feld hält den Lauf nicht auf
        Ausfuehren("insert into privat (nrprivat, name, vorname, strasse, plz, ort, telp, mail, ahvnr) values (98001,'Krypt','Karl','Weg 1','8000','Zürich','044 1','k@example.ch','756.1'), " &
                   "(98002,'Krypt','Nora','Weg 2','8000','Zürich',null,null,null)")
        ' A copy of the whole privat table is taken before encrypting. The Finally block writes
        ' the six fields back from it for every row it holds, then drops the copy and deletes the
        ' two test patients.
        Ausfuehren("create table i8_privat as select * from privat")
        Try
            Using main As New frmMain
                main.EncryptToolStripMenuItem.PerformClick()
            End Using
            For Each feld As String In {"name", "vorname", "strasse", "plz", "ort", "telp"}
                ' For 98001 each of the six fields differs from the copy after the menu click.
                Assert.NotEqual(Wert("select " & feld & " from i8_privat where nrprivat=98001"), Wert("select " & feld & " from privat where nrprivat=98001"))
            Next
            ' Mail and AHV number are outside the six fields and stay as inserted.
            Assert.Equal("k@example.ch 756.1", Wert("select mail || ' ' || ahvnr from privat where nrprivat=98001"))
            ' The second row has null telephone, mail and AHV values, yet its first name still
            ' changes.
            Assert.NotEqual("Nora", Wert("select vorname from privat where nrprivat=98002"))
        Finally
            Ausfuehren("update privat p set name=k.name, vorname=k.vorname, strasse=k.strasse, plz=k.plz, ort=k.ort, telp=k.telp from i8_privat k where k.nrprivat=p.nrprivat")
            Ausfuehren("drop table i8_privat")
            Ausfuehren("delete from privat where nrprivat in (98001, 98002)")
        End Try
    End Sub

    <Fact>
    Public Sub Generate_SpaltenData_ergaenzt_nur_fehlende_Spalten()
        ' A title for iban is entered first, so the test can show that an existing row is kept and
        ' not added again.
        Ausfuehren("insert into spaltendaten (tabelle, spalte, spaltentitel) values ('Konto','iban','IBAN')")
        Try
            Using db As New clsDB
                db.Generate_SpaltenData("Konto")
                db.Generate_SpaltenData("konto")
            End Using
            ' Two calls with different spelling of the table name still leave five rows, so
            ' neither the case nor a repeat call adds duplicates.
            Assert.Equal("5", Wert("select count(*) from spaltendaten where lower(tabelle)='konto'"))
            Assert.Equal("IBAN", Wert("select string_agg(spaltentitel, ',') from spaltendaten where lower(tabelle)='konto' and spalte='iban'"))
        Finally
            Ausfuehren("delete from spaltendaten where lower(tabelle)='konto'")
        End Try
    End Sub

    <Fact>
    Public Sub Sicherung_und_Wiederherstellung_bringen_einen_geloeschten_Patienten_zurueck()
        Dim datei As String = IO.Path.GetTempFileName()
        Ausfuehren("insert into privat (nrprivat, name, vorname) values (98002,'Sicher','Sina')")
        Using db As New clsDB
            db.SaveDatabase(datei)
            db.Exec_SQL("delete from privat where nrprivat=98002")
            ' Backup, delete and restore all go through one clsDB instance, and the check runs
            ' after it is disposed.
            db.RestoreDatabase(datei)
        End Using
        Assert.Equal("Sicher", Wert("select name from privat where nrprivat=98002"))
        Ausfuehren("delete from privat where nrprivat=98002")
        IO.File.Delete(datei)
    End Sub

    <Fact>
    Public Sub Zahlungsdatei_bucht_gegen_die_Rechnung_und_weist_falsche_Pruefziffer_ab()
        ' Invoice 98003 over 200 with a matching akonto row is what the payment file books
        ' against.
        Ausfuehren("insert into faktura (nrfaktura, nrbehandlung, nrpatient, datum, betrag, status, aktiv) values (98003, 98003, 1, '2026-12-01', 200, 0, true)")
        Ausfuehren("insert into akonto (nrbehandlung, nrfaktura, betrag) values (98003, 98003, 200)")
        Dim datei As String = IO.Path.GetTempFileName()
        ' 980032 carries the right check digit and 980035 a wrong one. The last line uses a comma
        ' as decimal separator. One line is empty.
        IO.File.WriteAllLines(datei, {"980032;150.00;15.12.2026", "980035;10.00;15.12.2026", "", "980041;5.00;15.12.2026", "980032;12,50;15.12.2026"})
        Try
            Using frm As New frmZahlung
                ' The method returns how many payments it booked. Here only the first line is
                ' booked.
                Assert.Equal(1, frm.Zahlungsdatei_Verarbeiten(datei))
                ' Four protocol entries for the four non-empty lines. Entries 1 and 3 belong to
                ' the wrong check digit and to the amount with a comma.
                Assert.Equal(4, frm.lstProtokoll.Items.Count)
                Assert.Contains("Prüfziffer falsch", frm.lstProtokoll.Items(1).ToString)
                Assert.Contains("Betrag falsch", frm.lstProtokoll.Items(3).ToString)
            End Using
            ' The booking takes the treatment from the invoice and the date from the file, and is
            ' stored with vorauszahlung true.
            Assert.Equal("150.00 98003 2026-12-15 true", Wert("select string_agg(betrag || ' ' || nrbehandlung || ' ' || to_char(datum,'YYYY-MM-DD') || ' ' || vorauszahlung, ',') from zahlung where nrfaktura=98003"))
            ' 200 − 150 leaves 50 open.
            Assert.Equal("50.00", Wert("select betrag - bezahlt from view_offene_mahnungen where nrfaktura=98003"))
        Finally
            Ausfuehren("delete from zahlung where nrfaktura=98003")
            Ausfuehren("delete from faktura where nrfaktura=98003; delete from akonto where nrfaktura=98003")
            IO.File.Delete(datei)
        End Try
    End Sub

    <Fact>
    Public Sub Gespeichertes_Druckerprofil_erscheint_im_Hauptfenster_und_wird_angewendet()
        ' The profile is written as a text file under the report folder. It is deleted after the
        ' forms are closed.
        Dim datei As String = Application.StartupPath & "\" & Auswertungsverzeichnis & "\PrinterConfig\i8profil.txt"
        Using main As New frmMain, frm As New frmPrinterselect
            frm.Show()
            Assert.True(frm.txtProfil.Width >= 100, "Profilname nicht eingebbar")
            ' The printer is changed directly in the grid's DataTable for report 100 before the
            ' profile is saved.
            CType(frm.grdDrucker.DataSource, DataTable).Select("auswertungnr=100")(0)("drucker") = "Drucker I8"
            frm.Profil_Speichern("i8profil")
            ' The main window's combo lists the new file without being reopened.
            Assert.Contains("i8profil.txt", main.cbboxPrinterConfig.Items.Cast(Of Object).Select(Function(i) i.ToString))
            Using New DialogKlicker("Yes")
                ' Choosing the profile asks for confirmation. With Yes its printers are written to
                ' auswertung, which is checked after both forms are disposed.
                main.cbboxPrinterConfig.SelectedItem = "i8profil.txt"
            End Using
        End Using
        IO.File.Delete(datei)
        Assert.Equal("Drucker I8", Wert("select drucker from auswertung where auswertungnr=100"))
        Ausfuehren("update auswertung set drucker='' where auswertungnr=100")
    End Sub

    <Fact>
    Public Sub Jedes_Menue_oeffnet_sein_Fenster()
        ' A user whose login is the current Windows user name is added only if number 98000 is
        ' missing. It is removed again in Finally.
        Ausfuehren("insert into benutzer (nrbenutzer, name, login, passwort, aktiv) select 98000, 'Test', '" & Environment.UserName & "', '', true where not exists (select 1 from benutzer where nrbenutzer=98000)")
        Dim main As New frmMain
        Try
            ' DialogKlicker answers every message box shown while the menus open with OK.
            Using New DialogKlicker("OK")
                main.Show()
                ' The DMS flag is set before the clicks and cleared in Finally.
                License.DMS = True
                Dim menues As New Dictionary(Of ToolStripMenuItem, Type) From {
                    {main.FirmenToolStripMenuItem, GetType(frmFirma)}, {main.RechnungenToolStripMenuItem, GetType(frmFakturierung)},
                    {main.RechnungskopienToolStripMenuItem, GetType(frmRechnungskopien)}, {main.MahnungenToolStripMenuItem, GetType(Mahnungen)},
                    {main.ZahlungsdateiVerarbeitenToolStripMenuItem, GetType(frmZahlung)}, {main.AuswertungenToolStripMenuItem2, GetType(frmAuswertung)},
                    {main.StammdatenToolStripMenuItem1, GetType(frmStammdaten)}, {main.ProgrammEinstellungenToolStripMenuItem, GetType(frmProgrammeinstellungen)},
                    {main.FormulareToolStripMenuItem, GetType(frmAuswertungen)}, {main.SuchenToolStripMenuItem, GetType(frmSuche)},
                    {main.AgendaToolStripMenuItem, GetType(frmAgenda)}, {main.DokumenteToolStripMenuItem, GetType(frmDokumentList)},
                    {main.DruckerToolStripMenuItem, GetType(frmPrinterselect)}, {main.SQLScriptAusführenToolStripMenuItem, GetType(frmSQLCript)},
                    {main.PatientToolStripMenuItem, GetType(Patient)}}
                ' After each click the active MDI child must be exactly the mapped form type. The
                ' menu text serves as the failure message.
                For Each m In menues
                    m.Key.PerformClick()
                    Assert.True(main.ActiveMdiChild IsNot Nothing AndAlso main.ActiveMdiChild.GetType Is m.Value, m.Key.Text)
                Next
                ' These four entries all open the settings window, each with the tab whose text
                ' equals the menu text.
                For Each m In {main.TarifToolStripMenuItem, main.KontoToolStripMenuItem, main.MailtexteToolStripMenuItem, main.AllgEinstellungenToolStripMenuItem}
                    m.PerformClick()
                    Assert.Equal(m.Text, CType(main.ActiveMdiChild, frmProgrammeinstellungen).TabControl1.SelectedTab.Text)
                Next
                ' The last click above leaves the settings window active. Its first row is edited
                ' and saved, and the result is checked in dms_settings entry 6, which Finally sets
                ' back.
                Dim pe As frmProgrammeinstellungen = main.ActiveMdiChild
                pe.grdAllgemein.CurrentCell = pe.grdAllgemein(1, 0)
                pe.grdAllgemein.BeginEdit(True)
                pe.grdAllgemein.EditingControl.Text = "Vorschau-Test"
                pe.tsbtnSpeichern.PerformClick()
                Assert.Equal("Vorschau-Test", Wert("select bezeichnung from dms_settings where nreintrag=6"))
                main.SpaltentitelToolStripMenuItem.PerformClick()
                main.TestToolStripMenuItem.PerformClick()
                main.ÜberDPMToolStripMenuItem.PerformClick()
            End Using
            ' ObjektLister: das Hauptfenster und das letzte Fenster wählen; beide werden gelistet.
            Dim wahl As New Timer With {.Interval = 100, .Enabled = True}
            AddHandler wahl.Tick, Sub()
                                      For Each s In Application.OpenForms.OfType(Of frmFormSelector).ToList
                                          s.ListForms.SetSelected(0, True)
                                          s.ListForms.SetSelected(s.ListForms.Items.Count - 1, True)
                                          s.btnOK.PerformClick()
                                      Next
                                  End Sub
            main.ObjektListerToolStripMenuItem.PerformClick()
            ' The timer is disposed right after the click so it cannot act on later forms.
            wahl.Dispose()
            Dim liste As String = Application.OpenForms.OfType(Of frmTexteditor).Single.TextBox1.Text
            ' The listing in the text editor includes the main menu strip by name.
            Assert.Contains("mnuMain", liste)
            Assert.Contains(Globals.Productname, New frmDemoMode("Über DPM").lblText.Text)
            Dim offen As List(Of Type) = Application.OpenForms.Cast(Of Form).Select(Function(f) f.GetType).ToList
            Assert.Contains(GetType(frmTexteditor), offen)
            Assert.Contains(GetType(frmrtf), offen)
        Finally
            ' All other open forms are disposed before the main window. This catches the child
            ' windows and dialogs the menus left open.
            For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
                If f IsNot main Then f.Dispose()
            Next
            main.Dispose()
            License.DMS = False
            Ausfuehren("delete from benutzer where nrbenutzer=98000")
            Ausfuehren("update dms_settings set bezeichnung='Vorschau-Verzeichnis' where nreintrag=6")
        End Try
    End Sub

End Class
