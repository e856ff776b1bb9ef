' Handles the editing fields and the immediate invoicing of one treatment record in a Windows
' Forms user control. Field handlers recalculate totals through Recalc_Totale. While the status is
' 1 or 4, they also save and reprice the services with the current point value through
' db.Recalc_Leistungen. Radio buttons rebind the guarantor combo box to different company or
' private-person queries, and its selection change loads mail and contact settings. Sofortrechnung
' saves, checks the stored status, runs the report chain once per instalment through hidden
' frmReportView forms that feed pdfCollection, puts attached documents in front, then archives and
' hands the PDFs to clspdfhelper.
Imports FastReport
Imports System.Runtime.InteropServices
Imports System.Math
Imports RichTextBoxExtended
Partial Public Class Benhandungdetail
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Walks the cached abrtyp_bh table. For each row whose Nrabrechnungstyp equals the selected
    ''' billing type, it copies that row's Ansatz and Taxpunkt numbers into the combo boxes, so with
    ''' several matching rows the last one wins. The taxpunktwertfix flag locks cbboxNrtaxpunkt and
    ''' the ansatzfix flag locks mtxtTaxpunktwert. Any exception, such as a missing table or a
    ''' DBNull flag, is swallowed and leaves the controls as far as they got.
    ''' </summary>
    Private Sub Update_cbboxnrtaxpunkt()
        Try
            For Each dro As DataRow In IntTables.Inttables.Tables("abrtyp_bh").Rows
                If dro("Nrabrechnungstyp") = cbboxNrAbrechnungstyp.SelectedValue Then
                    cbboxNrAnsatz.SelectedValue = dro("nransatz")
                    cbboxNrtaxpunkt.SelectedValue = dro("nrtaxpunkt")
                    If dro("taxpunktwertfix") = True Then
                        cbboxNrtaxpunkt.Enabled = False
                    Else
                        cbboxNrtaxpunkt.Enabled = True
                    End If
                    If dro("ansatzfix") = True Then
                        mtxtTaxpunktwert.Enabled = False
                    Else
                        mtxtTaxpunktwert.Enabled = True
                    End If
                End If
            Next
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Skipped while OnLoad or OnGetData is set, so loading a record does not overwrite its stored
    ''' point value with the Ansatz default. cbboxNrAnsatz_SelectedIndexChanged_1 handles the same
    ''' event.
    ''' </summary>
    Private Sub cbboxNrAnsatz_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cbboxNrAnsatz.SelectedIndexChanged
        If OnLoad Then
            Exit Sub
        End If
        If OnGetData Then
            Exit Sub
        End If
        Try
            For Each dro As DataRow In IntTables.Inttables.Tables("ansatz").Rows
                If dro("nransatz") = cbboxNrAnsatz.SelectedValue Then
                    ' Writing the text raises mtxtTaxpunktwert_TextChanged, which may save and
                    ' reprice before Recalc_Totale runs here.
                    mtxtTaxpunktwert.Text = dro("taxpunktwert")
                    ' Runs once per matching ansatz row, inside the loop.
                    Recalc_Totale()
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub tsbtnSave_Click(sender As Object, e As EventArgs) Handles tsbtnSave.Click
        Save_Data()
    End Sub
    ''' <summary>
    ''' The Select Case assigns enable in every branch, so the argument the caller passes has no
    ''' effect. Only status 1 or 4 leaves the groups and the save button editable, and every other
    ''' status locks them.
    ''' </summary>
    Public Sub Enable_Disable_fields(Optional enable As Boolean = False)
        Select Case Behandlungsstatus
            Case 1, 4
                enable = True
            Case Else
                enable = False
        End Select
        GrpPatient.Enabled = enable
        grpAbrechnung.Enabled = enable
        grpBehandlungsdaten.Enabled = enable
        GrpGaramt.Enabled = enable
        GrpRaten.Enabled = enable
        tsbtnSave.Enabled = enable
        grpglndiagnose.Enabled = enable
        GrpRechnungstext.Enabled = enable
        grpEmpfaenger.Enabled = enable
    End Sub
    ''' <summary>
    ''' The instalment count is part of the total, so any change recalculates it at once.
    ''' </summary>
    Private Sub txtAnzahlRaten_ValueChanged(sender As Object, e As EventArgs) Handles txtAnzahlraten.ValueChanged
        Recalc_Totale()
    End Sub
    ''' <summary>
    ''' Has no Handles clause. It builds a report view for report 1 filtered to this treatment,
    ''' shows it and closes it straight away.
    ''' </summary>
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs)
        Dim RV As New frmReportView(1, True, "Vorschau Rechung", " where nrbehandlung = " & Behandlungsnr.ToString, Behandlungsnr.ToString, False)
        RV.Show()
        RV.Close()
    End Sub

    ''' <summary>
    ''' The instalment surcharge and the discount fields below all feed Recalc_Totale directly, with
    ''' no save.
    ''' </summary>
    Private Sub mtxtRatenzuschlag_TextChanged(sender As Object, e As EventArgs) Handles mtxtRatenzuschlag.TextChanged
        Recalc_Totale()
    End Sub

    Private Sub mtxtRabatt_TextChanged(sender As Object, e As EventArgs) Handles mtxtRabatt.TextChanged
        Recalc_Totale()
    End Sub

    Private Sub chkRabattGesamt_CheckedChanged(sender As Object, e As EventArgs) Handles chkRabattGesamt.CheckedChanged
        Recalc_Totale()
    End Sub

    ''' <summary>
    ''' Rebinds the shared guarantor combo box to active companies flagged vs, each shown as "name1,
    ''' ort (nrfirma)". Clearing DataSource first drops the old binding before the new table and
    ''' members are set. The table is copied because db.dsDaten is reused by later queries.
    ''' Unchecking the button at the end lets the next click raise CheckedChanged again, and that
    ''' unchecking event fails the Checked test and does nothing.
    ''' </summary>
    Private Sub rbversicherung_CheckedChanged(sender As Object, e As EventArgs) Handles rbversicherung.CheckedChanged
        If rbversicherung.Checked = True Then
            Dim DTGarant As New DataTable
            db.Get_Tabledata("Firma", "", "Select nrfirma, " &
                                         " name1 +', '+ort +' ('+ltrim(rtrim(str(nrfirma)))+')' as Name1 from firma where vs=1 and aktiv=1 order by name1", "", False, Nothing)
            cbboxNrGarant.DataSource = Nothing
            DTGarant = db.dsDaten.Tables(0).Copy
            cbboxNrGarant.DataSource = DTGarant
            cbboxNrGarant.Displaymember = "name1"
            cbboxNrGarant.Valuemember = "nrfirma"
            cbboxNrGarant.Focus()
            rbversicherung.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Same rebinding as the insurance button, limited to active companies flagged fs.
    ''' </summary>
    Private Sub rbfs_CheckedChanged(sender As Object, e As EventArgs) Handles rbfs.CheckedChanged
        If rbfs.Checked = True Then
            Dim DTGarant As New DataTable
            db.Get_Tabledata("Firma", "", "Select nrfirma, " &
                                         " name1 +', '+ort +' ('+ltrim(rtrim(str(nrfirma)))+')' as Name1 from firma where fs=1 and aktiv=1 order by name1", "", False, Nothing)
            cbboxNrGarant.DataSource = Nothing
            DTGarant = db.dsDaten.Tables(0).Copy
            cbboxNrGarant.DataSource = DTGarant
            cbboxNrGarant.Displaymember = "name1"
            cbboxNrGarant.Valuemember = "nrfirma"
            cbboxNrGarant.Focus()
            rbfs.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Same rebinding, limited to active companies flagged iv.
    ''' </summary>
    Private Sub rbiv_CheckedChanged(sender As Object, e As EventArgs) Handles rbiv.CheckedChanged
        If rbiv.Checked = True Then
            Dim DTGarant As New DataTable
            db.Get_Tabledata("Firma", "", "Select nrfirma, " &
                                         " name1 +', '+ort +' ('+ltrim(rtrim(str(nrfirma)))+')' as Name1 from firma where iv=1 and aktiv=1 order by name1", "", False, Nothing)
            cbboxNrGarant.DataSource = Nothing
            DTGarant = db.dsDaten.Tables(0).Copy
            cbboxNrGarant.DataSource = DTGarant
            cbboxNrGarant.Displaymember = "name1"
            cbboxNrGarant.Valuemember = "nrfirma"
            cbboxNrGarant.Focus()
            rbiv.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Lists every active company. It does not test Checked, so it also runs when it unchecks
    ''' itself at the end and loads the list a second time on that event.
    ''' </summary>
    Private Sub rbdiverseFirmen_CheckedChanged(sender As Object, e As EventArgs) Handles rbdiverseFirmen.CheckedChanged
        Dim DTGarant As New DataTable
        db.Get_Tabledata("Firma", "", "Select nrfirma, " &
                                         " name1 +', '+ort +' ('+ltrim(rtrim(str(nrfirma)))+')' as Name1 from firma where aktiv=1 order by name1", "", False, Nothing)
        cbboxNrGarant.DataSource = Nothing
        DTGarant = db.dsDaten.Tables(0).Copy
        cbboxNrGarant.DataSource = DTGarant
        cbboxNrGarant.Displaymember = "name1"
        cbboxNrGarant.Valuemember = "nrfirma"
        cbboxNrGarant.Focus()
        rbdiverseFirmen.Checked = False
    End Sub

    ''' <summary>
    ''' Same rebinding, limited to active companies flagged kk.
    ''' </summary>
    Private Sub rbkk_CheckedChanged(sender As Object, e As EventArgs) Handles rbkk.CheckedChanged
        If rbkk.Checked = True Then
            Dim DTGarant As New DataTable
            db.Get_Tabledata("Firma", "", "Select nrfirma, " &
                                         " name1 +', '+ort +' ('+ltrim(rtrim(str(nrfirma)))+')' as Name1 from firma where kk=1 and aktiv=1 order by name1", "", False, Nothing)
            cbboxNrGarant.DataSource = Nothing
            DTGarant = db.dsDaten.Tables(0).Copy
            cbboxNrGarant.DataSource = DTGarant
            cbboxNrGarant.Displaymember = "name1"
            cbboxNrGarant.Valuemember = "nrfirma"
            cbboxNrGarant.Focus()
            rbkk.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Lists active private persons with a non-blank name who are guarantors or legal
    ''' representatives, sorted by name then first name. ValueMember becomes nrprivat here, so
    ''' SelectedValue is a privat number after this button and a firma number after the others.
    ''' </summary>
    Private Sub rbPrivatPersonen_CheckedChanged(sender As Object, e As EventArgs) Handles rbPrivatPersonen.CheckedChanged
        If rbPrivatPersonen.Checked = True Then
            Dim DTGarant As New DataTable
            db.Get_Tabledata("Privat", "", "Select nrprivat," & _
                             "name+' '+vorname+', '+plz+' '+ort +' ('+ltrim(rtrim(str(nrprivat)))+')' as Name1 from privat where ltrim(name)<>'' and aktiv=1 and (garant=1 or gesvertreter=1) order by name, vorname", "", False, Nothing)
            cbboxNrGarant.DataSource = Nothing
            DTGarant = db.dsDaten.Tables(0).Copy
            cbboxNrGarant.DataSource = DTGarant
            cbboxNrGarant.Displaymember = "name1"
            cbboxNrGarant.Valuemember = "nrprivat"
            cbboxNrGarant.Focus()
            rbPrivatPersonen.Checked = False
        End If
    End Sub

    Private Sub ToolStrip1_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles ToolStrip1.ItemClicked

    End Sub
    ''' <summary>
    ''' Rebinding in the radio handlers also raises this event. A failure in check_mailversand is
    ''' caught on its own so get_ansprechpartner still runs. Errors from that call are swallowed by
    ''' the outer Try.
    ''' </summary>
    Private Sub cbboxNrGarant_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbboxNrGarant.SelectedIndexChanged
        Try
            Try
                check_mailversand(cbboxNrGarant.SelectedValue)
            Catch

            End Try
            get_ansprechpartner(cbboxNrGarant.SelectedValue)
        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Repricing order is: save the record, recalculate the services with the new value, notify
    ''' other views, save again, then recalculate totals. CDbl needs numeric text, so an empty or
    ''' non-numeric box throws out of this handler.
    ''' </summary>
    Private Sub mtxtTaxpunktwert_TextChanged(sender As Object, e As EventArgs) Handles mtxtTaxpunktwert.TextChanged
        ' Neu anpassung von Taxpunktwert
        If Not Behandlungsstatus = 1 And Not Behandlungsstatus = 4 Then
            Exit Sub
        End If
        Save_Data()
        db.Recalc_Leistungen(Behandlungsnr, CDbl(mtxtTaxpunktwert.Text))
        ' Only a change made here: while a record loads, the services tab still holds the previous one.
        If Not OnLoad Then evh.Fire_Taxpunktwert_changed(Behandlungsnr, Patientnr, CDbl(mtxtTaxpunktwert.Text))
        Save_Data()
        Recalc_Totale()
    End Sub

    ''' <summary>
    ''' Unlike the first handler for this event, it has no OnLoad or OnGetData guard; only the
    ''' status gate applies. It reprices with whatever value mtxtTaxpunktwert holds when it runs and
    ''' raises no Taxpunktwert_changed event.
    ''' </summary>
    Private Sub cbboxNrAnsatz_SelectedIndexChanged_1(sender As Object, e As EventArgs) Handles cbboxNrAnsatz.SelectedIndexChanged
        ' Regression vom 26.8.21 umrechnen bei Verrechnungssatz
        If Not Behandlungsstatus = 1 And Not Behandlungsstatus = 4 Then
            Exit Sub
        End If
        Save_Data()
        db.Recalc_Leistungen(Behandlungsnr, CDbl(mtxtTaxpunktwert.Text))
        Save_Data()
        Recalc_Totale()
    End Sub

    Private Sub ToolStripButton1_Click_1(sender As Object, e As EventArgs) Handles ToolStripButton1.Click

    End Sub


    ''' <summary>
    ''' Both wrappers only choose the alsPDF flag. Mail and Mailtext apply only to the PDF path.
    ''' </summary>
    Public Sub Sofortrechnung_als_pdf(Optional alsMail As Boolean = False, Optional Mailtext As Integer = 0)
        Sofortrechnung(True, alsMail, Mailtext)
    End Sub
    Public Sub Sofortrechnung_normal()
        Sofortrechnung(False, False, 0)
    End Sub
    ''' <summary>
    ''' Invoice numbering and output depend on the flags akontobuchung, akontovorschau and
    ''' IgnorePrint, which callers set before calling. Each run starts with an empty pdfCollection,
    ''' which the report forms fill and which is read from index 1 further down.
    ''' </summary>
    Public Sub Sofortrechnung(alsPDF As Boolean, Optional alsMail As Boolean = False, Optional Mailtext As Integer = 0)
        pdfCollection.Clear()

        ' Saving first means the status read next reflects the latest edits.
        Save_Data()
        Dim status As String = db.Get_Datavalue("Select status from behandlu where nrbehandlung=" & Behandlungsnr.ToString, "")
        ' Status 2 and 5 pass without a question, and an akonto booking skips the check. For any
        ' other status the user must confirm; answering Yes continues without changing the status
        ' in this method.
        If Not status = 2 And Not status = 5 And Not akontobuchung Then
            If MsgBox("Es können nur abgeschlossene Rechnungen/KV gedruckt und verbucht werden. Abschliessen und drucken/verbuchen?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
            Else
                Exit Sub
            End If
        End If
        Dim text As String
        Dim antwort As MsgBoxResult
        ' An akonto preview skips the question and counts as Yes. For a cost estimate (status 5),
        ' Mailtext 1 is switched to 3 before anything is produced.
        If Not akontovorschau Then
            If status = 5 And Mailtext = 1 Then Mailtext = 3
            If status = 5 Then
                text = "Kostenvoranschlag drucken?"
            Else
                text = "Rechnung drucken und verbuchen?"
            End If
            ' With IgnorePrint the question is suppressed and the answer is taken as Yes.
            If Not IgnorePrint Then
                antwort = MsgBox(text, MsgBoxStyle.YesNo + MsgBoxStyle.Question)
            Else
                antwort = MsgBoxResult.Yes
            End If
        Else
            antwort = MsgBoxResult.Yes
        End If
        If antwort = MsgBoxResult.Yes Then
            Dim erste_Rechnung As Boolean = True
            ' A cost estimate never runs its main report as a first invoice.
            If status = 5 Then erste_Rechnung = False
            Dim AnzahlRaten As Integer = 0
            Dim Empfaenger As String = ""
            db.Get_Tabledata("Behandlu", "where nrbehandlung=" & Behandlungsnr.ToString, "", "", False, Nothing)
            ' Rows(0) requires the treatment row to exist. A stored instalment count of 0 is
            ' treated as one invoice.
            AnzahlRaten = db.dsDaten.Tables(0).Rows(0)("Anzahlraten")
            Empfaenger = db.dsDaten.Tables(0).Rows(0)("Empfaenger")
            If AnzahlRaten = 0 Then AnzahlRaten = 1
            ' The report comes from the selected ES type, and its Folge_Report column chains
            ' further reports, with 0 ending the chain.
            Dim NrreportToPrint As Integer = db.Get_ReportNr(cbboxNRESTyp.Text)
            Dim mehrderVerschiedenenRechnungen As Boolean = True
            db.Get_Tabledata("Auswertung", "where auswertungnr=" & NrreportToPrint.ToString, "", "", False, Nothing)
            Dim nrFolgeReport As Integer = db.dsDaten.Tables(0).Rows(0)("Folge_Report")
            Dim folgeReportAlsMultizeilenDruckJob As Boolean = db.dsDaten.Tables(0).Rows(0)("Folgereport_Sep_Druckjob")
            Globals.FakturaNr = 0
            ' Example with report A followed by B, where B's Folge_Report is 0. With 3
            ' instalments: rate 1 runs A as the first invoice, then B once for rate 1 with
            ' erste_Rechnung False, and resets to A. Rates 2 and 3 run A only, and the Do loop
            ' ends because B's follow-up is 0. With 1 instalment: A runs, and the Else-less branch
            ' after the For starts a second pass that runs B with erste_Rechnung False.
            Do While mehrderVerschiedenenRechnungen
                For rate As Integer = 1 To AnzahlRaten
                    ' When the treatment has a recipient, report 9999 is run before the first
                    ' instalment's invoice.
                    If rate = 1 And Not Empfaenger = "" Then

                        Dim ersteRechnungH As New frmReportView(9999, False, "Vorschau Rechung", " where nrbehandlung = " & Behandlungsnr.ToString, Behandlungsnr.ToString, alsPDF)
                        ersteRechnungH.Visible = False
                        ersteRechnungH.Show()
                        ersteRechnungH.Visible = False
                        ersteRechnungH.Fakturierung(9999, Behandlungsnr, "", rate, 0, 0, False)
                        ersteRechnungH.Close()
                        Globals.FakturaNr = 0
                    End If
                    Dim Rechnung As New frmReportView(NrreportToPrint, False, "Vorschau Rechung", " where nrbehandlung = " & Behandlungsnr.ToString, Behandlungsnr.ToString, alsPDF)
                    ' The form is hidden before and after Show, so it exists for Fakturierung
                    ' without appearing, and is closed right after.
                    Rechnung.Visible = False
                    Rechnung.Show()
                    Rechnung.Visible = False
                    Rechnung.Fakturierung(NrreportToPrint, Behandlungsnr, "", rate, 0, 0, erste_Rechnung)
                    Rechnung.Close()
                    ' Only after the first rate of a multi-instalment invoice, and only when a
                    ' follow-up report exists. The follow-up runs once, and only one chain level
                    ' is followed in this case.
                    If AnzahlRaten > 1 And rate < 2 And nrFolgeReport > 0 Then
                        erste_Rechnung = False
                        NrreportToPrint = nrFolgeReport
                        db.Get_Tabledata("Auswertung", "where auswertungnr=" & nrFolgeReport.ToString, "", "", False, Nothing)
                        nrFolgeReport = db.dsDaten.Tables(0).Rows(0)("Folge_Report")
                        folgeReportAlsMultizeilenDruckJob = db.dsDaten.Tables(0).Rows(0)("Folgereport_Sep_Druckjob")
                        Dim ersteRechnung As New frmReportView(NrreportToPrint, False, "Vorschau Rechung", " where nrbehandlung = " & Behandlungsnr.ToString, Behandlungsnr.ToString, alsPDF)
                        ersteRechnung.Visible = False
                        ersteRechnung.Show()
                        ersteRechnung.Visible = False
                        ersteRechnung.Fakturierung(NrreportToPrint, Behandlungsnr, "", rate, 0, 0, erste_Rechnung)
                        ersteRechnung.Close()
                        erste_Rechnung = True
                        ' Restores the main report for the remaining rates; nrFolgeReport keeps
                        ' the follow-up's own successor.
                        NrreportToPrint = db.Get_ReportNr(cbboxNRESTyp.Text)
                    End If
                Next
                ' Further chain reports are processed only for single-instalment invoices. Each
                ' pass runs the next report with erste_Rechnung False.
                If nrFolgeReport > 0 And AnzahlRaten < 2 Then
                    erste_Rechnung = False
                    NrreportToPrint = nrFolgeReport
                    db.Get_Tabledata("Auswertung", "where auswertungnr=" & nrFolgeReport.ToString, "", "", False, Nothing)
                    nrFolgeReport = db.dsDaten.Tables(0).Rows(0)("Folge_Report")
                    folgeReportAlsMultizeilenDruckJob = db.dsDaten.Tables(0).Rows(0)("Folgereport_Sep_Druckjob")
                Else
                    mehrderVerschiedenenRechnungen = False
                End If
            Loop
            ' Returns after producing the invoices but before attachments, archiving and PDF
            ' handling, and before akontobuchung is reset below.
            If IgnorePrint Then
                evh.Refresh_Behandlungen(Behandlungsnr, Patientnr)
                Exit Sub
            End If

            ' The first PDF's fakturanr is stamped on the attached documents. The index is
            ' 1-based, and this line is outside any Try.
            Dim erstesPdf As clspdfcollectionitem = pdfCollection.Item(1)
            Dim dbDateien As New clsDB
            ' For an akonto booking, the documents of that akonto entry go in front of the invoice
            ' PDFs. The invoice PDFs are set aside in col, the collection is cleared, the
            ' documents are added, then the invoices are appended again. Errors are swallowed so
            ' the run goes on.
            If akontobuchung Then
                Try
                    dbDateien.Get_Tabledata("akonto", "", "Select * from akonto where id=" & akontoid.ToString, "", False, Nothing)
                    If dbDateien.dsDaten.Tables(0).Rows.Count > 0 Then
                        Dim col As New Collection
                        Dim anzahl = pdfCollection.Count
                        For i As Integer = 1 To anzahl
                            col.Add(pdfCollection.Item(i))
                        Next
                        pdfCollection.Clear()

                        For Each dro As DataRow In dbDateien.dsDaten.Tables(0).Rows
                            Dim dok As New clsDok
                            Dim dateiname As String = dok.Get_Akonto_Dokument(dro("id"))
                            If Not dateiname = "" Then pdfCollection.Add(New clspdfcollectionitem(erstesPdf.fakturanr, dateiname))

                        Next
                        For j As Integer = 1 To col.Count
                            pdfCollection.Add(col.Item(j))
                        Next
                    End If
                Catch

                End Try
            Else

                ' Same reordering for files linked to the treatment: their Dateiverweis paths come
                ' first, then the generated invoices.
                Try
                    dbDateien.Get_Tabledata("Dateien", "", "Select * from behandlungsdateien where nrbehandlung=" & Behandlungsnr.ToString, "", False, Nothing)
                    If dbDateien.dsDaten.Tables(0).Rows.Count > 0 Then
                        Dim col As New Collection
                        Dim anzahl = pdfCollection.Count
                        For i As Integer = 1 To anzahl
                            col.Add(pdfCollection.Item(i))
                        Next
                        pdfCollection.Clear()

                        For Each dro As DataRow In dbDateien.dsDaten.Tables(0).Rows
                            Dim dateiname As String = dro("Dateiverweis").ToString
                            ' Rows without a file name are left out.
                            If Not dateiname = "" Then pdfCollection.Add(New clspdfcollectionitem(erstesPdf.fakturanr, dateiname))

                        Next
                        For j As Integer = 1 To col.Count
                            pdfCollection.Add(col.Item(j))
                        Next
                    End If
                Catch

                End Try
            End If

        End If
        ' Reset on every run that gets this far, including when the print question was declined.
        akontobuchung = False
        ' Declined: nothing is archived, opened or mailed.
        If antwort <> MsgBoxResult.Yes Then Exit Sub
        ' A cost estimate is archived from the offer of this treatment, and any other status from
        ' the last invoice number. HandlePDF then decides between printing, saving the PDF and
        ' mailing, based on alsPDF, alsMail and Mailtext.
        Dim n As New clspdfhelper
        If status = 5 Then
            n.Create_Archivdoc(clspdfhelper.GetEmpfaengerType.FromOfferte, "", "Kostenvoranschlag:", Behandlungsnr)
        Else
            n.Create_Archivdoc(clspdfhelper.GetEmpfaengerType.FromLastFaktura, "", "Sofortrechnung:", 0)
        End If
        n.HandlePDF(alsPDF, alsMail, Mailtext, clsMailClient.EmpfangerFrom.Behandlung, Behandlungsnr)
        n = Nothing
        evh.Refresh_Behandlungen(Behandlungsnr, Patientnr)
        FakturaNr = 0

    End Sub

    ''' <summary>
    ''' Opens each report of the chain in turn for design, starting from the ES type's report and
    ''' following Folge_Report until it reaches 0. Instalments and the recipient report are ignored
    ''' here.
    ''' </summary>
    Public Sub DesignRechnungToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DesignRechnungToolStripMenuItem.Click
        Save_Data()
        Dim AnzahlRaten As Integer = 0
        db.Get_Tabledata("Behandlu", "where nrbehandlung=" & Behandlungsnr.ToString, "", "", False, Nothing)
        AnzahlRaten = db.dsDaten.Tables(0).Rows(0)("Anzahlraten")
        If AnzahlRaten = 0 Then AnzahlRaten = 1
        Dim NrreportToPrint As Integer = db.Get_ReportNr(cbboxNRESTyp.Text)
        Dim mehrderVerschiedenenRechnungen As Boolean = True
        db.Get_Tabledata("Auswertung", "where auswertungnr=" & NrreportToPrint.ToString, "", "", False, Nothing)
        Dim nrFolgeReport As Integer = db.dsDaten.Tables(0).Rows(0)("Folge_Report")
        Dim folgeReportAlsMultizeilenDruckJob As Boolean = db.dsDaten.Tables(0).Rows(0)("Folgereport_Sep_Druckjob")
        While mehrderVerschiedenenRechnungen
            Dim Rechnung As New frmReportView(NrreportToPrint, True, "Vorschau Rechung", " where nrbehandlung = " & Behandlungsnr.ToString, Behandlungsnr.ToString, False)
            Rechnung.Show()

            Rechnung.Print_Rechnung(False, True, 0, 0, 0, "")
            Rechnung.Close()
            If nrFolgeReport > 0 Then
                NrreportToPrint = nrFolgeReport
                db.Get_Tabledata("Auswertung", "where auswertungnr=" & nrFolgeReport.ToString, "", "", False, Nothing)
                nrFolgeReport = db.dsDaten.Tables(0).Rows(0)("Folge_Report")
                folgeReportAlsMultizeilenDruckJob = db.dsDaten.Tables(0).Rows(0)("Folgereport_Sep_Druckjob")
            Else
                mehrderVerschiedenenRechnungen = False
            End If
        End While

    End Sub

    ''' <summary>
    ''' Saves first so the preview shows the current edits.
    ''' </summary>
    Public Sub VorschaRechnungToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VorschaRechnungToolStripMenuItem.Click
        Save_Data()
        Rg_Funktionen.Vorschau_Rechnung(Behandlungsnr.ToString)
    End Sub

    ''' <summary>
    ''' A local clsDB shadows the form's db and is always disposed in Finally. Outside project
    ''' billing, the selected person's GLN is shown as "1/&lt;gln&gt;". A missing row or an empty
    ''' selection is silently ignored.
    ''' </summary>
    Private Sub cbboxnrbehandler_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbboxnrbehandler.SelectedIndexChanged
        Dim db As New clsDB
        Try

            If Not Applicationtype = ApplicationTypes.Projektabrechnung Then
                db.Get_Tabledata("GLN", "", "Select gln from privat where nrprivat=" & cbboxnrbehandler.SelectedValue, "", False, Nothing)
                txtGLN_Liste.Text = "1/" & db.dsDaten.Tables(0).Rows(0).Item(0)
            End If
        Catch

        Finally
            db.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Copies the chosen text template into the invoice remark, except while a record is loading.
    ''' </summary>
    Private Sub cbboxrgtext_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbboxrgtext.SelectedIndexChanged
        If OnLoad Then Exit Sub
        txtRechnungsbemerkung.Text = cbboxrgtext.Text
    End Sub

    ''' <summary>
    ''' Closing and resetting are left to whoever handles these evh events. This control only raises
    ''' them with the treatment and patient numbers.
    ''' </summary>
    Private Sub btnAbschliessen_Click(sender As Object, e As EventArgs) Handles btnAbschliessen.Click
        evh.Fire_Behandlung_Abschliessen(Behandlungsnr, Patientnr)
    End Sub

    Private Sub btnZuruecksetzen_Click(sender As Object, e As EventArgs) Handles btnZuruecksetzen.Click
        evh.Fire_Behandlung_Zurücksetzen(Behandlungsnr, Patientnr)
    End Sub

    Private Sub btnDeleteUnfalldatum_Click(sender As Object, e As EventArgs) Handles btnDeleteUnfalldatum.Click
        DDTUnfalldatum.Value = Nothing
    End Sub

    Private Sub btnDeleteKogudatum_Click(sender As Object, e As EventArgs) Handles btnDeleteKogudatum.Click
        DDTDatum_Kostengutsprache.Value = Nothing
    End Sub

    ''' <summary>
    ''' Escape clears the date. The numpad decimal key and the period key send Tab, moving focus to
    ''' the next control.
    ''' </summary>
    Private Sub DDTUnfalldatum_KeyDown(sender As Object, e As KeyEventArgs) Handles DDTUnfalldatum.KeyDown
        If e.KeyCode = Keys.Escape Then delete_date(sender)
        If e.KeyCode = Keys.Decimal Then SendKeys.SendWait("{TAB}")
        If e.KeyCode = Keys.OemPeriod Then SendKeys.SendWait("{TAB}")
    End Sub
    ''' <summary>
    ''' Late-bound call: works for any sender that exposes a value property at run time.
    ''' </summary>
    Public Sub delete_date(sender As Object)
        sender.value = Nothing
    End Sub

    ''' <summary>
    ''' Picks default ES type and law when the invoice type changes, skipped while loading. Here
    ''' status 3 or 4 counts as a cost estimate.
    ''' </summary>
    Private Sub cbboxNRRGtyp_SelectedIndexChanged_1(sender As Object, e As EventArgs) Handles cbboxNRRGtyp.SelectedIndexChanged
        If OnLoad Then
            Exit Sub
        End If
        Dim status As String = db.Get_Datavalue("Select status from behandlu where nrbehandlung=" & Behandlungsnr.ToString, "")
        Dim kv As Boolean = False
        If status = 3 Or status = 4 Then
            kv = True
        End If
        Dim estyp As String
        Select Case cbboxNRRGtyp.Text
            Case "Dentotar"
                ' Dentotar defaults come from the *_dentotar ES type flags. A normal invoice also
                ' checks Mitdatum.
                If kv Then
                    estyp = db.Get_Datavalue("Select nrestyp from estyp where default_bei_kv_dentotar=1", "")
                Else
                    estyp = db.Get_Datavalue("Select nrestyp from estyp where default_bei_rg_dentotar=1", "")
                    chkMitdatum.Checked = True
                End If


                ' The first column of the standard law row is selected. With no such row the
                ' selection is left unchanged, and on error it falls back to 1.
                Dim dbGesetz As New clsDB
                Try
                    dbGesetz.Get_Tabledata("Gesetz", "", "Select * from gesetz where standard=1", "", False, Nothing)
                    If dbGesetz.dsDaten.Tables(0).Rows.Count > 0 Then
                        cbboxNrGesetz.SelectedValue = dbGesetz.dsDaten.Tables(0).Rows(0)(0)
                    End If
                Catch
                    cbboxNrGesetz.SelectedValue = 1
                End Try

            ' Every other invoice type uses the general default ES type and law 1.
            Case Else
                If kv Then
                    estyp = db.Get_Datavalue("Select nrestyp from estyp where default_bei_kv=1", "")
                    cbboxNrGesetz.SelectedValue = 1
                Else
                    estyp = db.Get_Datavalue("Select nrestyp from estyp where default_bei_rg=1", "")
                    cbboxNrGesetz.SelectedValue = 1
                End If


        End Select
        ' A value missing from the ES type list is ignored.
        Try
            cbboxNRESTyp.SelectedValue = estyp

        Catch

        End Try
    End Sub

    ''' <summary>
    ''' Copies the Mit_Datum flag of the chosen billing type into chkMitdatum, skipped while
    ''' loading. A missing row or a DBNull flag is ignored, and the local clsDB is disposed in
    ''' Finally.
    ''' </summary>
    Private Sub cbboxNrAbrechnungstyp_SelectedIndexChanged_1(sender As Object, e As EventArgs) Handles cbboxNrAbrechnungstyp.SelectedIndexChanged
        If OnLoad Then Exit Sub
        Dim db As New clsDB
        Try
            db.Get_Tabledata("MitDatum", "", "Select Mit_Datum from abrtyp where Nrabrechnungstyp=" & cbboxNrAbrechnungstyp.SelectedValue, "", False, Nothing)
            chkMitdatum.Checked = CBool(db.dsDaten.Tables(0).Rows(0)(0))
        Catch

        Finally
            db.Dispose()
        End Try
    End Sub
End Class
