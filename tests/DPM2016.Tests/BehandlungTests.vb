''' <summary>Reiter Behandlungen (Behandlung): Baum, Aktionen, Kontextmenüs, Akonto (Patienten 95001–95005).</summary>
Public Class BehandlungTests
    Implements IDisposable

    ''' <summary>
    ''' Anzeigen adds each form it opens here, so that Dispose can close them. xUnit creates a new
    ''' instance of this class for each test, so the list only ever holds the current test's forms.
    ''' </summary>
    Private ReadOnly fenster As New List(Of Form)

    ''' <summary>
    ''' Runs before each test. It connects, acts as user 1, and fills the shared Spaltendaten from
    ''' the first table that Get_Spaltendata leaves in dsDaten.
    ''' </summary>
    Public Sub New()
        Verbinden()
        ActUser = 1
        Using db As New clsDB
            db.Get_Spaltendata()
            Spaltendaten = db.dsDaten.Tables(0)
        End Using
    End Sub

    ''' <summary>
    ''' Only the forms are closed here. Database rows stay behind, and Patient_anlegen clears a
    ''' patient's rows at the start of the next run instead.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f As Form In fenster
            f.Close()
        Next
    End Sub

    ''' <summary>Patient nr ohne Behandlungen; je eine Behandlung pro Status in stati (Nummer nr*10+Status).</summary>
    Private Sub Patient_anlegen(nr As Integer, ParamArray stati() As Integer)
        ' Rows that point to others through nrfaktura or nrbehandlung are deleted before the rows
        ' they point to. The patient is then recreated with guarantor 4, so each test starts from
        ' the same rows whatever earlier runs left.
        Ausfuehren(String.Format("delete from zahlung where nrfaktura in (select nrfaktura from faktura where nrpatient={0}); delete from faktura where nrpatient={0}; " &
                   "delete from akonto where nrbehandlung in (select nrbehandlung from behandlu where nrpatient={0}); " &
                   "delete from leistung where nrbehandlung in (select nrbehandlung from behandlu where nrpatient={0}); " &
                   "delete from behandlu where nrpatient={0}; delete from privat where nrprivat={0}; " &
                   "insert into privat (nrprivat, name, vorname, nrgarant) values ({0}, 'Behandlung', 'Test', 4)", nr))
        For Each s As Integer In stati
            ' The treatment number is nr*10+status; for example, patient 95001 with status 4 gives
            ' 950014. The status also sets the month digit of behandlungsbeginn and the total, so
            ' only one-digit statuses fit this pattern.
            Ausfuehren(String.Format("insert into behandlu (nrbehandlung, nrpatient, status, behandlungsbeginn, total) values ({0}, {1}, {2}, '2025-0{2}-01', {2})", nr * 10 + s, nr, s))
        Next
    End Sub

    ''' <summary>
    ''' PatientNr is set only after the form is shown, so the tree is loaded on a visible control.
    ''' </summary>
    Private Function Anzeigen(nr As Integer) As Behandlung
        Dim f As New Form
        fenster.Add(f)
        Dim b As New Behandlung With {.Dock = DockStyle.Fill}
        f.Controls.Add(b)
        f.Show()
        b.PatientNr = nr
        Return b
    End Function

    Private Function Waehle(b As Behandlung, nr As Integer) As Node
        ' FindNode locates the node for nr, and making it the tree's selection has the control
        ' react as it would to a click, which is how the tests switch treatments.
        b.treebehandlungen.SelectedNode = FindNode(b.treebehandlungen.Nodes, nr, "")
        Return b.treebehandlungen.SelectedNode
    End Function

    Private Function Status(nr As Integer) As String
        ' Gives status and aktiv as text, for example "1/true" for an open, active treatment.
        Return Wert("select status || '/' || aktiv from behandlu where nrbehandlung=@p1", nr)
    End Function

    Private Function Kinder(n As Node) As String
        ' Lists the children as "tag:childcount" separated by commas, for example "-11:1,-12:1"
        ' for two groups holding one treatment each.
        Return String.Join(",", n.Nodes.Cast(Of Node).Select(Function(k) k.Tag.ToString & ":" & k.Nodes.Count))
    End Function

    <Fact>
    Public Sub Baum_gruppiert_nach_Status_mit_und_ohne_Auftragsmanagement()
        Patient_anlegen(95001, 1, 2, 3, 4, 5)
        Dim b As Behandlung = Anzeigen(95001)
        ' Statuses 1 to 3 land in groups -11 to -13 of the first top node, and statuses 4 and 5
        ' land in -22 and -23 of the second. So 950014 is the only child of the second node's
        ' first group.
        Assert.Equal(2, b.treebehandlungen.Nodes.Count)
        Assert.Equal("-11:1,-12:1,-13:1", Kinder(b.treebehandlungen.Nodes(0)))
        Assert.Equal("-22:1,-23:1", Kinder(b.treebehandlungen.Nodes(1)))
        Assert.Equal(950014, CInt(b.treebehandlungen.Nodes(1).Nodes(0).Nodes(0).Tag))
        Assert.Same(b.ctxmenubehandlung, b.treebehandlungen.ContextMenuStrip)
        ' Laden einer Behandlung mit anderem Taxpunktwert rechnet die vorige nicht um.
        Ausfuehren("update behandlu set taxpunktwert=1 where nrbehandlung=950011; update behandlu set taxpunktwert=2 where nrbehandlung=950014; " &
                   "insert into leistung (nrbehandlung, taxpunkte, menge, frankenprotaxpunkt, total, absolut) values (950011, 10, 1, 1, 10, false)")
        Waehle(b, 950011)
        Waehle(b, 950014)
        ' The stored total stays 10.00, the value of 10 points at 1 franc each, even after 950014
        ' with point value 2 has been loaded.
        Assert.Equal("10.00", Wert("select total from leistung where nrbehandlung=950011"))

        ' Order management stays on for every later read until it is reset, which is why the reset
        ' sits in Finally: a failing assertion must not leave it on for other tests.
        Ausfuehren("update optionen set wert='True' where nroption=40001")
        Try
            ' A second control is opened under the option; it shows one top node without the
            ' estimate groups and uses the order-management menu.
            b = Anzeigen(95001)
            Assert.Equal(1, b.treebehandlungen.Nodes.Count)
            Assert.Equal("-11:1,-12:1,-13:1", Kinder(b.treebehandlungen.Nodes(0)))
            Assert.Same(b.ctxMenuAuftragsamanagement, b.treebehandlungen.ContextMenuStrip)
        Finally
            Ausfuehren("update optionen set wert='False' where nroption=40001")
        End Try
    End Sub

    <Fact>
    Public Sub Neu_Kopieren_Loeschen_Abschliessen_Zuruecksetzen_aendern_den_Status()
        Patient_anlegen(95002)
        Dim b As Behandlung = Anzeigen(95002)
        ' Patient 95002 has no treatments yet. The new treatment must be open and active, carry
        ' the patient's guarantor 4, and get a billing type above 0.
        b.NeueBehandlungToolStripMenuItem1.PerformClick()
        Dim beh As Integer = CInt(b.treebehandlungen.SelectedNode.Tag)
        Assert.Equal("1/true|4|true", Status(beh) & "|" & Wert("select nrgarant || '|' || (nrabrechnungstyp>0) from behandlu where nrbehandlung=@p1", beh))
        ' A new cost estimate gets status 4 and is selected under group -22, the same group that
        ' status 4 used in the first test.
        b.NeuerKostenvoranschlagToolStripMenuItem.PerformClick()
        Dim kv As Integer = CInt(b.treebehandlungen.SelectedNode.Tag)
        Assert.Equal("4/true", Status(kv))
        Assert.Equal(-22, CInt(b.treebehandlungen.SelectedNode.Parent.Tag))

        ' Kopie mit den aktiven Leistungen, neu offen
        Ausfuehren("insert into leistung (nrbehandlung, bezeichnung, total) values (" & beh & ", 'L1', 10); insert into leistung (nrbehandlung, bezeichnung, total, aktiv) values (" & beh & ", 'L2', 20, false)")
        Waehle(b, beh)
        ' Of the two services only L1 is active, so the copy must carry L1 alone, under a new
        ' number and with status 1.
        b.BehandlungKopierenToolStripMenuItem.PerformClick()
        Dim kopie As Integer = CInt(b.treebehandlungen.SelectedNode.Tag)
        Assert.NotEqual(beh, kopie)
        Assert.Equal("1/true", Status(kopie))
        Assert.Equal("L1", Wert("select string_agg(bezeichnung, ',') from leistung where nrbehandlung=@p1", kopie))

        ' Deleting clears only aktiv: the copy remains as "1/false" but its node is gone from the
        ' tree.
        Using New DialogKlicker("Yes")
            b.BehandlungLöschenToolStripMenuItem1.PerformClick()
        End Using
        Assert.Equal("1/false", Status(kopie))
        Assert.Null(FindNode(b.treebehandlungen.Nodes, kopie, ""))

        Using New DialogKlicker("Yes")
            Waehle(b, beh)
            ' Finishing without a recall display moves the treatment from status 1 to 2 and the
            ' estimate from 4 to 5, and resetting the estimate brings it back to 4.
            b.AbshlussOhneRecallAnzeigeToolStripMenuItem.PerformClick()
            Waehle(b, kv)
            b.AbshlussOhneRecallAnzeigeToolStripMenuItem.PerformClick()
            Assert.Equal("2/true", Status(beh))
            Assert.Equal("5/true", Status(kv))
            Waehle(b, kv)
            b.BehandlungZurücksetzenToolStripMenuItem.PerformClick()
            Assert.Equal("4/true", Status(kv))
        End Using

        ' Zurücksetzen verweigert, solange Zahlungen da sind
        Ausfuehren("insert into faktura (nrfaktura, nrhauptfaktura, nrbehandlung, nrpatient, betrag) values (95002, 95002, " & beh & ", 95002, 10); " &
                   "insert into zahlung (nrfaktura, nrbehandlung, betrag) values (95002, " & beh & ", 10)")
        ' With an invoice and a payment of 10 on beh, the reset is expected to stop at exactly one
        ' message box. Deleting the finished treatment gives a second one, and the status stays
        ' "2/true".
        Using k As New DialogKlicker("OK")
            EVH.Fire_Behandlung_Zurücksetzen(beh, 95002)
            Assert.Equal(1, k.Geklickt)
            ' abgeschlossen wird nicht gelöscht
            Waehle(b, beh)
            b.tsbtndeletebehandlung.PerformClick()
            Assert.Equal(2, k.Geklickt)
        End Using
        Assert.Equal("2/true", Status(beh))
    End Sub

    ''' <summary>
    ''' ContextMenuStrip.Show raises Opening, where the control sets up the items. Their states can
    ''' still be read after the menu is closed.
    ''' </summary>
    Private Sub Oeffnen(b As Behandlung, menu As ContextMenuStrip, nr As Integer)
        Waehle(b, nr)
        menu.Show(b, New System.Drawing.Point(0, 0))
        menu.Close()
    End Sub

    Private Function Frei(ParamArray items() As ToolStripItem) As String
        ' Gives "1" for available and enabled, "0" for available but disabled, and "-" for not
        ' available. Available is used because Visible reads False for the items of a closed menu.
        Return String.Join("", items.Select(Function(i) If(i.Available, If(i.Enabled, "1", "0"), "-")))
    End Function

    <Fact>
    Public Sub Kontextmenue_gibt_die_Eintraege_je_Gruppe_frei()
        Patient_anlegen(95003, 1, 2, 3, 4, 5)
        Patient_anlegen(95005)
        ' The invoice on 950033 gives the status 3 treatment a previous invoice, which makes the
        ' first-reminder item available there.
        Ausfuehren("insert into faktura (nrfaktura, nrhauptfaktura, nrbehandlung, nrpatient, datum, betrag) values (1095003300, 1095003300, 950033, 95003, '2025-03-01', 10)")
        Dim b As Behandlung = Anzeigen(95003)
        Dim m As ContextMenuStrip = b.ctxmenubehandlung
        Dim items() As ToolStripItem = {b.BehandlungabschliessenToolStripMenuItem1, b.BehandlungZurücksetzenToolStripMenuItem,
                                        b.SofortRechnungDruckenToolStripMenuItem, b.KopieErstellenToolStripMenuItem, b.BehandlungLöschenToolStripMenuItem1}
        ' The items are, in order: finish, reset, print invoice, copy, delete. So "10001" for the
        ' open 950031 means only finish and delete are offered, and "01101" for 950032 means
        ' reset, print and delete.
        Oeffnen(b, m, 950031)
        Assert.Equal("10001", Frei(items))
        Oeffnen(b, m, 950032)
        Assert.Equal("01101", Frei(items))
        Oeffnen(b, m, 950033)
        Assert.Equal("01011", Frei(items))
        Assert.True(b.ErsteMahnungDruckenToolStripMenuItem.Available)
        Oeffnen(b, m, 950034)
        ' For the estimate 950034 the reset item is hidden and the New item is labelled for a cost
        ' estimate. The finished estimate 950035 prints as an estimate and offers no reminder.
        Assert.Equal("1-001", Frei(items))
        Assert.Equal("Neuer Kostenvoranschlag", b.NeueBehandlungToolStripMenuItem1.Text)
        Oeffnen(b, m, 950035)
        Assert.Equal("01101", Frei(items))
        Assert.Equal("Kostenvoranschlag drucken", b.SofortRechnungDruckenToolStripMenuItem.Text)
        Assert.False(b.ErsteMahnungDruckenToolStripMenuItem.Available)
        Oeffnen(b, m, -23)                          ' die KV-Gruppe sperrt abschliessen und löschen, nur für sich

        ' Option 9101 (MenuString) blendet Abschluss-Einträge nach ihrem Index aus
        MenuString = "0;5"
        Try
            Oeffnen(b, m, 950031)
            Assert.Equal("10001", Frei(items))
            ' Indexes 0 and 5 hide the first and the sixth of the six finish sub-items, and the
            ' top-level states stay "10001". MenuString is cleared in Finally so that later menus
            ' show every entry again.
            Assert.Equal("-1111-", String.Join("", b.BehandlungabschliessenToolStripMenuItem1.DropDownItems.Cast(Of ToolStripItem).Select(Function(i) If(i.Available, "1", "-"))))
        Finally
            MenuString = ""
        End Try

        ' Auftragsmanagement-Menü
        Oeffnen(b, b.ctxMenuAuftragsamanagement, 950032)
        ' In the order-management menu, 950032 hides the first item, enables the next two and
        ' disables the last one, while the open 950031 gives "10-1".
        Assert.Equal("-110", Frei(b.ToolStripMenuItem10, b.ToolStripMenuItem17, b.ToolStripMenuItem19, b.ToolStripMenuItem18))
        Oeffnen(b, b.ctxMenuAuftragsamanagement, 950031)
        Assert.Equal("10-1", Frei(b.ToolStripMenuItem10, b.ToolStripMenuItem17, b.ToolStripMenuItem19, b.ToolStripMenuItem18))
        Oeffnen(b, m, 950033)
        b.PatientNr = 95005                         ' ohne Behandlungen: keine Mahnung der vorigen Rechnung
        ' Opening on the group key -1 for a patient without treatments must not keep the reminder
        ' item left over from 950033's invoice.
        Oeffnen(b, m, -1)
        Assert.False(b.ErsteMahnungDruckenToolStripMenuItem.Available)
    End Sub

    <Fact>
    Public Sub Akonto_Total_zaehlt_nur_aktive_verrechnete_Abbrechen_speichert_nichts_und_Dokument_wird_ersetzt()
        Patient_anlegen(95004, 1)
        ' Of the three rows, only the 100 row is both active and tied to an invoice. The 50 row
        ' has invoice 0, and the 30 row is inactive.
        Ausfuehren("insert into akonto (nrbehandlung, nrfaktura, betrag, aktiv, erstellt_am) values " &
                   "(950041, 95004, 100, true, '2025-01-01'), (950041, 0, 50, true, '2025-01-02'), (950041, 95005, 30, false, '2025-01-03')")
        Dim b As Behandlung = Anzeigen(95004)
        Waehle(b, 950041)
        ' neue Akonto-Zahlung über den Dialog (Betrag 0, nicht verrechnet)
        Using New DialogKlicker("OK")
            b.ToolStripButton3.PerformClick()
        End Using
        Assert.Equal("4", Wert("select count(*) from akonto where nrbehandlung=950041"))
        ' The row added through the dialog has amount 0 and no invoice, so the total still counts
        ' only the 100 row. It is formatted with F2 in the current culture.
        Assert.Equal((100.0).ToString("F2"), b.ToolStripLabel1.Text)
        ' Dokument gewählt, dann abgebrochen: keine Zeile und kein Dokument
        Using New DialogKlicker("Abbrechen", "/tmp/akonto_abgebrochen.pdf")
            b.ToolStripButton3.PerformClick()
        End Using
        ' After cancelling, the row count stays 4 and no document row with the chosen file name is
        ' written.
        Assert.Equal("4", Wert("select count(*) from akonto where nrbehandlung=950041"))
        Assert.Equal("0", Wert("select count(*) from dms_dokument where dateiname='/tmp/akonto_abgebrochen.pdf'"))

        Dim id As Integer = CInt(Wert("select id from akonto where nrbehandlung=950041 and betrag=100"))
        Dim dok As New clsDok
        ' A second save for the same id replaces the first document, an empty file name leaves b
        ' in place, and an unknown id reads as an empty string.
        dok.Save_Akonto_Document(id, "/tmp/akonto_a.pdf")
        dok.Save_Akonto_Document(id, "/tmp/akonto_b.pdf")
        dok.Save_Akonto_Document(id, "")
        Assert.Equal("/tmp/akonto_b.pdf", dok.Get_Akonto_Dokument(id))
        Assert.Equal("", dok.Get_Akonto_Dokument(-1))
        ' Ersetzen: der Dateidialog abgebrochen, nach einer früheren Wahl, lässt das Dokument
        b.c1akonto.Bookmark = b.c1akonto.DataSource.Rows.IndexOf(b.c1akonto.DataSource.Select("id=" & id)(0))
        ' A file name left over from an earlier choice must not be stored when the dialog is
        ' cancelled, so the document stays b.
        b.OpenFileDialog1.FileName = "/tmp/akonto_frueher.pdf"
        IO.Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.Desktop))
        Using New DialogKlicker("Cancel")
            b.RechnungsDokumentErsetzenToolStripMenuItem.PerformClick()
        End Using
        Assert.Equal("/tmp/akonto_b.pdf", dok.Get_Akonto_Dokument(id))
    End Sub

End Class
