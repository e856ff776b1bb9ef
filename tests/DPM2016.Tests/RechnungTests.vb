''' <summary>Rechnungen, Mahnungen, Kopien und Akonto-Rechnungen über frmReportView, clsFakturierung und Rg_Funktionen.</summary>
Public Class RechnungTests

    Public Sub New()
        ' Printing and the akonto flags are module-wide state, so each test resets them to the
        ' normal booking path before it starts.
        Verbinden()
        IgnorePrint = False
        akontobuchung = False
        akontovorschau = False
    End Sub

    ''' <summary>Patient und Behandlung nr (Patient Rita Rechnungstest, Total 250, Rechnungsart 1), ohne alte Buchungen.</summary>
    Private Sub Anlegen(nr As Integer, status As Integer)
        ' Everything tied to treatment nr is deleted, child tables before faktura and behandlu
        ' before privat. Patient and treatment then share the number nr, with total 250 and one
        ' rate.
        Wert("delete from mahnung where nrfaktura in (select nrfaktura from faktura where nrbehandlung=@p1);" &
             "delete from zahlung where nrfaktura in (select nrfaktura from faktura where nrbehandlung=@p1);" &
             "delete from debitor where nrfaktura in (select nrfaktura from faktura where nrbehandlung=@p1);" &
             "delete from dms_dokument where nrbehandlung=@p1; delete from faktura where nrbehandlung=@p1;" &
             "delete from akonto where nrbehandlung=@p1; delete from behandlu where nrbehandlung=@p1; delete from privat where nrprivat=@p1;" &
             "insert into privat (nrprivat, name, vorname, mail) values (@p1, 'Rechnungstest', 'Rita', 'rita@example.ch');" &
             "insert into behandlu (nrbehandlung, nrpatient, total, nrestyp, anzahlraten) values (@p1, @p1, 250, 1, 1)", nr)
        Using db As New clsDB
            ' The status is set through Get_Tabledata with an update … returning statement, with
            ' nr as @p1 and status as @p2.
            db.Get_Tabledata("Behandlu", "", "update behandlu set status=@p2 where nrbehandlung=@p1 returning status", "", False, New Object() {nr, status})
        End Using
        ' The PDF list and FakturaNr are cleared, so later indexes and invoice numbers refer only
        ' to this test's output.
        pdfCollection.Clear()
        FakturaNr = 0
    End Sub

    Private Sub Verbuchen(nr As Integer, reportnr As Integer, rate As Integer, erste_Rechnung As Boolean, Optional alsPDF As Boolean = True)
        Using rv As New frmReportView(reportnr, False, "Vorschau Rechung", " where nrbehandlung = " & nr.ToString, nr.ToString, alsPDF)
            ' Books (or only prints) report reportnr for the given rate. erste_Rechnung is passed
            ' through unchanged.
            rv.Fakturierung(reportnr, nr, "", rate, 0, 0, erste_Rechnung)
        End Using
    End Sub

    Private Function PdfText(datei As String) As String
        ' pdftotext is used when present, writing to a fixed temp file. The fallback reads the raw
        ' PDF as ASCII, which finds only text stored uncompressed.
        If IO.File.Exists("/usr/bin/pdftotext") Then
            Process.Start(New ProcessStartInfo("/usr/bin/pdftotext", """" & datei & """ /tmp/i7_test.txt") With {.UseShellExecute = False}).WaitForExit()
            Return IO.File.ReadAllText("/tmp/i7_test.txt")
        End If
        Return IO.File.ReadAllText(datei, System.Text.Encoding.ASCII)
    End Function

    Private Function Datei(i As Integer) As String
        ' pdfCollection entries are clspdfcollectionitem objects; this returns the file name at
        ' index i.
        Return CType(pdfCollection(i), clspdfcollectionitem).dateiname
    End Function

    <Fact>
    Public Sub Sofortrechnung_verbucht_jede_Rate_mit_Folgereport_einmal()
        Anlegen(97101, 2)
        ' With three rates, 250 is split as 83.35 + 83.35 + 83.30, so the last rate absorbs the
        ' rounding remainder.
        Wert("update behandlu set anzahlraten=3 where nrbehandlung=@p1", 97101)
        ' wie Sofortrechnung: Rate 1, Folgereport 2 (nicht verbucht), Raten 2 und 3
        Verbuchen(97101, 1, 1, True)
        ' The follow-up report run with erste_Rechnung False is not booked, so four calls leave
        ' only three faktura rows.
        Verbuchen(97101, 2, 1, False)
        Verbuchen(97101, 1, 2, True)
        Verbuchen(97101, 1, 3, True, False)
        Assert.Equal("3", Wert("select count(*) from faktura where nrbehandlung=@p1", 97101))
        Assert.Equal("3", Wert("select count(*) from debitor where nrfaktura in (select nrfaktura from faktura where nrbehandlung=@p1)", 97101))
        Assert.Equal("83.35;83.35;83.30", Wert("select string_agg(betrag::text, ';' order by rate) from faktura where nrbehandlung=@p1", 97101))
        ' FakturaNr holds the first invoice of the series, and all three rows point to it as
        ' nrhauptfaktura.
        Assert.Equal(FakturaNr.ToString, Wert("select min(nrfaktura) from faktura where nrbehandlung=@p1", 97101))
        Assert.Equal("3", Wert("select count(*) from faktura where nrhauptfaktura=@p1", FakturaNr))
        Assert.Equal(10, FakturaNr.ToString.Length)
        ' Booking moves the treatment's status from 2 to 3.
        Assert.Equal("3", Wert("select status from behandlu where nrbehandlung=@p1", 97101))
        ' Four PDFs are collected across the four calls; the third entry (index 2) is the payment
        ' slip.
        Assert.Equal(4, pdfCollection.Count)
        Assert.Contains("Einzahlungsschein", Datei(2))
        Dim text As String = PdfText(Datei(1))
        Assert.Contains("Rechnungstest", text)
        Assert.Contains("250", text)
        Assert.Contains("83.35", text)
    End Sub

    <Fact>
    Public Sub Kostenvoranschlag_wird_gedruckt_nicht_verbucht()
        Anlegen(97102, 5)
        ' With report 5 and status 5 the run only prints. No faktura row is written and the status
        ' stays 5.
        Verbuchen(97102, 5, 1, False)
        Assert.Equal("0", Wert("select count(*) from faktura where nrbehandlung=@p1", 97102))
        Assert.Equal("5", Wert("select status from behandlu where nrbehandlung=@p1", 97102))
        Assert.Contains("Rechnungstest", PdfText(Datei(1)))
    End Sub

    <Fact>
    Public Sub Zuruecksetzen_storniert_unbezahlte_und_verweigert_bezahlte_Rechnung()
        Anlegen(97103, 2)
        Dim f As New clsFakturierung
        ' Verrechnet gives 0 with no active invoice, 1 for a booked unpaid invoice, and 2 once a
        ' payment exists.
        Assert.Equal(0, f.Verrechnet(97103))
        ' The DMS licence is switched on only for booking and archiving, so an archive document is
        ' written. Finally restores it even if the booking throws.
        License.DMS = True
        Try
            Verbuchen(97103, 1, 1, True)
            Dim n As New clspdfhelper
            n.Create_Archivdoc(clspdfhelper.GetEmpfaengerType.FromLastFaktura, "", "Sofortrechnung:", 0)
        Finally
            License.DMS = False
        End Try
        Dim archiv As String = Wert("select dateiname from dms_dokument where nrfaktura=@p1", FakturaNr)
        Assert.True(IO.File.Exists(archiv))
        Assert.Equal(1, f.Verrechnet(97103))
        ' Storno marks both the faktura and its debitor row with status 9 and deactivates the
        ' faktura.
        f.Storno(97103)
        Assert.Equal("9 False", Wert("select status || ' ' || case when aktiv then 'True' else 'False' end from faktura where nrbehandlung=@p1", 97103))
        Assert.Equal("9", Wert("select status from debitor where nrfaktura=@p1", FakturaNr))
        Assert.Equal(0, f.Verrechnet(97103))
        Dim dok As New clsDok
        ' Delete_Doks removes both the dms_dokument row and the archived file on disk.
        dok.Delete_Doks("97103")
        Assert.Equal("0", Wert("select count(*) from dms_dokument where nrbehandlung=@p1", 97103))
        Assert.False(IO.File.Exists(archiv))

        ' FakturaNr is reset, so the second booking's number is captured fresh.
        FakturaNr = 0
        Verbuchen(97103, 1, 1, True)
        ' A payment of 50 on the new invoice is what makes Verrechnet report 2, the paid case.
        Wert("insert into zahlung (nrfaktura, betrag, aktiv, status) values (@p1, 50, true, 0)", FakturaNr)
        Assert.Equal(2, f.Verrechnet(97103))
    End Sub

    <Fact>
    Public Sub Mahnung_hebt_die_offene_Mahnstufe()
        Anlegen(97104, 2)
        Verbuchen(97104, 1, 1, True)
        ' rgnummer has the form "number / date". Left(…,10) cuts it back to the 10-digit invoice
        ' number.
        Dim rgnummer As String = FakturaNr & " / " & Today.ToString("dd.MM.yyyy")
        ' A freshly booked invoice appears in the open-reminder view at level 1.
        Assert.Equal("1", Wert("select mahnstufe from view_offene_mahnungen where nrfaktura=@p1", FakturaNr))
        ' Sending the reminder at level 1 raises the open level to 2.
        Rg_Funktionen.Mahnung(Left(rgnummer, 10), 1, False, False, False, False)
        Assert.Equal("2", Wert("select mahnstufe from view_offene_mahnungen where nrfaktura=@p1", FakturaNr))
        Assert.Contains("Rechnungstest", PdfText(Datei(1)))
        Rg_Funktionen.Mahnung(Left(rgnummer, 10), 2, False, False, False, False)
        Rg_Funktionen.Mahnung(Left(rgnummer, 10), 3, False, False, False, False)
        ' After the level-3 reminder the invoice is no longer listed as open.
        Assert.Equal("0", Wert("select count(*) from view_offene_mahnungen where nrfaktura=@p1", FakturaNr))
    End Sub

    <Fact>
    Public Sub Kopie_als_PDF_per_Mail_verbucht_nichts_und_schreibt_Entwurf_mit_Anhang()
        Anlegen(97105, 2)
        Verbuchen(97105, 1, 1, True)
        ' A copy sent as a PDF by mail must not book anything, so the faktura count stays at 1.
        Rg_Funktionen.Rechnungskopie("97105", False, True, True)
        Assert.Equal("1", Wert("select count(*) from faktura where nrbehandlung=@p1", 97105))
        Assert.Contains("Kopie", PdfText(Datei(1)))
        ' TempPath uses backslashes, so they are converted to the platform's separator before the
        ' folder is resolved.
        Dim ordner As String = IO.Path.GetFullPath(DPM2016.My.MySettings.Default.TempPath.Replace("\"c, IO.Path.DirectorySeparatorChar))
        ' The newest draft for this treatment is picked as the last one in ordinal name order.
        Dim eml As String = IO.Directory.GetFiles(ordner, "Mail_97105_*.eml").OrderBy(Function(d) d).Last
        Dim inhalt As String = IO.File.ReadAllText(eml)
        Assert.Contains("To: rita@example.ch", inhalt)
        Assert.Contains("filename=""" & IO.Path.GetFileName(Datei(1)) & """", inhalt)
        ' The attachment must be the copy's PDF bytes, Base64-encoded with line breaks.
        Assert.Contains(Convert.ToBase64String(IO.File.ReadAllBytes(Datei(1)), Base64FormattingOptions.InsertLineBreaks), inhalt)
    End Sub

    <Fact>
    Public Sub Sofortrechnung_abgelehnt_verschickt_nichts_und_Datei_ohne_Verweis_laesst_die_Rechnung_im_Entwurf()
        Anlegen(97107, 2)
        ' A file row with a null reference is attached to the treatment.
        Wert("delete from behandlungsdateien where nrbehandlung=@p1; insert into behandlungsdateien (nrbehandlung, dateiverweis) values (@p1, null)", 97107)
        Dim ordner As String = IO.Path.GetFullPath(DPM2016.My.MySettings.Default.TempPath.Replace("\"c, IO.Path.DirectorySeparatorChar))
        ' The temp folder is created, and old drafts for 97107 are removed, so the checks count
        ' only this run's mail.
        IO.Directory.CreateDirectory(ordner)
        For Each alt As String In IO.Directory.GetFiles(ordner, "Mail_97107_*.eml")
            IO.File.Delete(alt)
        Next
        Using frm As New Form
            ' The detail control is placed on a shown form before the numbers are set and the
            ' invoice is run.
            Dim d As New Benhandungdetail
            frm.Controls.Add(d)
            frm.Show()
            d.Patientnr = 97107
            d.Behandlungsnr = 97107
            ' Answering "No" to the prompt sends nothing, and no mail draft is written.
            Using New DialogKlicker("No")
                d.Sofortrechnung(True, True, 1)
            End Using
            Assert.Empty(IO.Directory.GetFiles(ordner, "Mail_97107_*.eml"))
            ' After "Yes", exactly one faktura exists, and exactly one draft with an attachment is
            ' written.
            Using New DialogKlicker("Yes")
                d.Sofortrechnung(True, True, 1)
            End Using
        End Using
        Assert.Equal("1", Wert("select count(*) from faktura where nrbehandlung=@p1", 97107))
        Assert.Contains("Content-Disposition: attachment", IO.File.ReadAllText(IO.Directory.GetFiles(ordner, "Mail_97107_*.eml").Single))
    End Sub

    <Fact>
    Public Sub Akonto_Rechnung_Vorschau_verbucht_nichts_Erstellen_verbucht_den_Akontobetrag()
        Anlegen(97106, 1)
        ' nrfaktura 0 marks the akonto amount of 40 as not yet invoiced. The returned id selects
        ' it below.
        Dim id As Integer = CInt(Wert("insert into akonto (nrbehandlung, nrfaktura, betrag, aktiv) values (@p1, 0, 40, true) returning id", 97106))
        ' akontobuchung and akontoid are module-wide and switch the booking to the akonto path.
        ' Finally clears them again.
        akontobuchung = True
        akontoid = id
        Try
            ' In preview mode the akonto run books nothing, as the count of 0 shows.
            akontovorschau = True
            Verbuchen(97106, 1, 1, True)
            Assert.Equal("0", Wert("select count(*) from faktura where nrbehandlung=@p1", 97106))
            akontovorschau = False
            Verbuchen(97106, 1, 1, True)
        Finally
            akontobuchung = False
            akontovorschau = False
        End Try
        ' The invoice carries the akonto amount of 40, not the treatment total of 250.
        Assert.Equal("40.00", Wert("select betrag from faktura where nrbehandlung=@p1", 97106))
        ' The akonto row is now linked to the new invoice.
        Assert.Equal(FakturaNr.ToString, Wert("select nrfaktura from akonto where id=@p1", id))
        Assert.DoesNotContain("nrfaktura: 0", PdfText(Datei(2)))
        ' The treatment status stays 1, and Verrechnet still reports 0 for it.
        Assert.Equal("1", Wert("select status from behandlu where nrbehandlung=@p1", 97106))
        Assert.Equal(0, (New clsFakturierung).Verrechnet(97106))
    End Sub

End Class
