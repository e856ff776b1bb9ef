''' <summary>Behandlungsdetail und Leistungen (Patienten 49600–49601, Behandlungen 96001–96009, Firmen 96100–96101).</summary>
Public Class BehandlungsdetailTests

    Public Sub New()
        Verbinden()
        ActUser = 1
        Globals.OnLoad = False
        ' Dependent rows in leistung, zahlung and behandlungsdateien are removed before behandlu,
        ' privat and firma, so leftovers from an earlier run in these reserved number ranges are
        ' gone. xUnit builds a new instance for every test method, so each test starts from this
        ' same data.
        Ausfuehren("delete from leistung where nrbehandlung between 96001 and 96009; delete from zahlung where nrbehandlung between 96001 and 96009; " &
                   "delete from behandlungsdateien where nrbehandlung between 96001 and 96009; delete from behandlu where nrbehandlung between 96001 and 96009; " &
                   "delete from privat where nrprivat between 49600 and 49601; delete from firma where nrfirma between 96100 and 96101")
        ' Seed data: 96001 has a 10 % discount, a surcharge of 5, three services worth 100 + 50.03
        ' + 20 = 170.03 (9010 absolute) and a 30 advance payment. 96002 has status 2 and 96003 a
        ' point value of 3.1. 96004 has guarantor 96100. The vs/kk flags on the two firms and the
        ' garant flag on 49601 are what the guarantor list test filters on.
        Ausfuehren("insert into privat (nrprivat, name, vorname, strasse, plz, ort, garant) values (49600, 'Detailtest', 'Eva', 'Gasse 6', '6000', 'Luzern', false), " &
                   "(49601, 'Garanttest', 'Max', 'Weg 1', '6000', 'Luzern', true); " &
                   "insert into firma (nrfirma, name1, strasse, ort, vs, kk) values (96100, 'Versicherung6', '', 'Bern', true, false), (96101, 'Kasse6', 'Postfach', 'Basel', false, true); " &
                   "insert into behandlu (nrbehandlung, nrpatient, status, rabatt, ratenzuschlag, taxpunktwert, nrtaxpunkt, nrabrechnungstyp, nrrgtyp, nrestyp) values " &
                   "(96001, 49600, 1, 10, 5, 1, 2, 1, 1, 1), (96002, 49600, 2, 0, 0, 1, 2, 1, 1, 1), (96003, 49600, 1, 0, 0, 3.1, 2, 1, 1, 1); " &
                   "insert into behandlu (nrbehandlung, nrpatient, status, nrgarant) values (96004, 49600, 1, 96100); " &
                   "insert into leistung (nrbehandlung, sso_nummer, menge, taxpunkte, frankenprotaxpunkt, total, absolut) values " &
                   "(96001, '4010', 1, 100, 1, 100, false), (96001, '1010', 1, 50.03, 1, 50.03, false), (96001, '9010', 1, 20, 1, 20, true); " &
                   "insert into zahlung (nrbehandlung, betrag, vorauszahlung) values (96001, 30, true)")
    End Sub

    ''' <summary>Das Detail in einem sichtbaren Fenster (ComboBoxen binden erst mit einem BindingContext).</summary>
    Private Function Detail(nr As Integer, frm As Form) As Benhandungdetail
        Dim d As New Benhandungdetail
        frm.Controls.Add(d)
        frm.Show()
        ' The patient is set before the treatment number, and the tests read totals and fields
        ' right after Behandlungsnr is assigned. So assigning it loads the treatment into the
        ' control.
        d.Patientnr = 49600
        d.Behandlungsnr = nr
        Return d
    End Function

    <Fact>
    Public Sub Totale_Rabatt_Vorauszahlung_Ratenzuschlag_auf_5_Rappen()
        Using frm As New Form
            ' eine Leistung ohne SSO-Nummer zählt mit, ohne Rabatt
            Ausfuehren("insert into leistung (nrbehandlung, menge, taxpunkte, frankenprotaxpunkt, total, absolut) values (96003, 1, 10, 3.1, 31, false)")
            Dim d As Benhandungdetail = Detail(96003, frm)
            Assert.Equal("31", d.txtcTotal.Text)
            ' Loading 96004, which has a guarantor, before 96001 makes the following asserts show
            ' that nothing from the guarantor treatment carries over into the totals.
            d.Behandlungsnr = 96004
            d.Behandlungsnr = 96001                     ' nach einer Behandlung mit Garant
            ' 170.03 Leistungen - 30 Vorauszahlung; 10 % auf die Positionen 4/9 (120) = 128.03
            Assert.Equal("128.05", d.txtcTotal.Text)
            ' The discount is shown as a negative amount without decimals.
            Assert.Equal("-12", d.txtcRabatt.Text)
            ' The computed total is also in behandlu, without any save button being pressed.
            Assert.Equal("128.05", Wert("select total from behandlu where nrbehandlung=96001"))
            d.chkRabattGesamt.Checked = True            ' 140.03 * 0.9 = 126.027
            Assert.Equal("126.05", d.txtcTotal.Text)
            d.chkRabattGesamt.Checked = False
            ' This changes a shared option row in the database, so the Finally block sets it back
            ' even if the assert fails. That keeps later tests unaffected.
            Ausfuehren("update optionen set wert='True' where nroption=10000")
            Try
                d.mtxtRabatt.Text = "20.00"             ' nur nicht absolute Positionen (100): 140.03 - 20
                Assert.Equal("120.05", d.txtcTotal.Text)
            Finally
                Ausfuehren("update optionen set wert='False' where nroption=10000")
            End Try
            ' With the option back to False, the "20.00" still in the field counts as percent
            ' again: 20 % of 120 = 24, and 140.03 − 24 + 5 = 121.03, shown as 121.05.
            d.txtAnzahlraten.Text = "2"                 ' Zuschlag 5 nur mit Raten: 140.03 - 24 + 5
            Assert.Equal("121.05", d.txtcTotal.Text)
            Assert.Equal("5", d.txtcRatenzuschlat.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Leistung_hinzufuegen_und_entfernen_aendert_das_Total_des_Details()
        Using frm As New Form
            Dim d As Benhandungdetail = Detail(96003, frm)
            ' The Leistungen control is set up by hand with the treatment, status, franc value,
            ' Dentotar and tariff type. Only then does refresh_leistungen fill its list.
            Dim l As New Leistungen
            frm.Controls.Add(l)
            l.Behandlungnr = 96003
            l.Behandlungsstatus = 1
            l.Frankenwert = 3.1
            l.Dentotar = True
            l.TaxPunkte = Leistungen.Taxpunkttyp.Privat
            l.refresh_leistungen()
            ' The service is chosen by its SSO number as SelectedValue, and the quantity may have
            ' decimals.
            l.cbboxLeistung.SelectedValue = "4010"
            l.txtMenge.Text = "1.5"
            l.btnHinzufuegen.PerformClick()             ' pp_privat 28 * 3.10 * 1.5 = 130.20
            ' Only the Leistungen control was clicked, yet the Detail control on the same form
            ' already shows the new total. The display drops trailing zeros (130.2).
            Assert.Equal("130.2", d.txtcTotal.Text)
            Assert.Equal("28.00|130.20", Wert("select taxpunkte||'|'||total from leistung where nrbehandlung=96003 and aktiv"))
            l.btnEntfernen.PerformClick()
            Assert.Equal("0", d.txtcTotal.Text)
            ' Removing a service keeps the row and sets aktiv to false. That is why the earlier
            ' query filters on aktiv.
            Assert.Equal("False", Wert("select aktiv from leistung where nrbehandlung=96003"))
            l.Behandlungsstatus = 2
            l.refresh_leistungen()
            ' Once the treatment's status is 2, a refresh disables the input panel.
            Assert.False(l.pnlEingabe.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub Neuer_Taxpunktwert_und_Rechnungstyp_rechnen_die_Leistungen_um()
        Using frm As New Form
            Dim d As Benhandungdetail = Detail(96001, frm)
            Dim l As New Leistungen
            frm.Controls.Add(l)
            ' The cached tables are emptied, and 96001 is then loaded again, so the recalculation
            ' below has to work without them.
            IntTables.Inttables.Tables.Clear()              ' wie frmMain, nachdem das erste Fenster offen ist
            d.Behandlungsnr = 96001
            l.refresh_leistungen()
            ' The new point value recalculates every non-absolute service: 50.03 × 2 = 100.06 is
            ' stored as 100.05 and 100 × 2 = 200. The absolute 9010 stays at 20. Sorted by SSO
            ' number that gives 1010, 4010, 9010.
            d.mtxtTaxpunktwert.Text = "2.00"
            Assert.Equal("100.05|200.00|20.00", Wert("select string_agg(total::text, '|' order by sso_nummer) from leistung where nrbehandlung=96001"))
            Assert.Equal("268.05", d.txtcTotal.Text)  ' 320.05 - 30 - 10 % von 220
            ' UV/MV/IV-Rechnung: Abrechnungstyp 2, Ansatz 3.10, Taxpunkte UV/MV/IV aus dem Tarif
            Using New DialogKlicker("Yes")
                ' Changing the invoice type opens a question that DialogKlicker answers with Yes.
                ' Only after that do the dependent combos and the services change.
                d.cbboxNRRGtyp.SelectedValue = 2
            End Using
            Assert.Equal({2, 2, 3, 1}, {d.cbboxNrAbrechnungstyp.SelectedValue, d.cbboxNrAnsatz.SelectedValue, d.cbboxNrtaxpunkt.SelectedValue, d.cbboxNRESTyp.SelectedValue})
            Assert.Equal("3.10", d.mtxtTaxpunktwert.Text)
            ' With the tariff's points for this type, 1010 becomes 10 × 3.10 = 31.00 and 4010
            ' becomes 25 × 3.10 = 77.50. The absolute row is unchanged.
            Assert.Equal("31.00|77.50|20.00", Wert("select string_agg(total::text, '|' order by sso_nummer) from leistung where nrbehandlung=96001"))
            Assert.Equal("88.75|88.75", d.txtcTotal.Text & "|" & Wert("select total from behandlu where nrbehandlung=96001"))  ' 128.50 - 30 - 10 % von 97.50
            ' Switching to this invoice type also ticks the date option.
            Assert.True(d.chkMitdatum.Checked)
            ' Minimal-Taxpunkte (pp_min): 9 und 22 Punkte zu 3.10
            Using New DialogKlicker("Yes")
                d.cbboxNrtaxpunkt.SelectedValue = 1
            End Using
            ' 1010 gets 9 points (27.90) and 4010 gets 22 points (68.20).
            Assert.Equal("27.90|68.20|20.00", Wert("select string_agg(total::text, '|' order by sso_nummer) from leistung where nrbehandlung=96001"))
        End Using
    End Sub

    <Fact>
    Public Sub Speichern_nur_bei_Status_1_und_4_und_nur_aus_GRP_Gruppen()
        Using frm As New Form
            Dim d As Benhandungdetail = Detail(96001, frm)
            d.txtDiagnose.Text = "Karies"
            d.txtFallnummer.Text = "innen"
            ' A second control with the same name is placed directly on the Detail control,
            ' outside the designer's groups.
            d.Controls.Add(New TextBox With {.Name = "txtFallnummer", .Text = "aussen"})
            d.tsbtnSave.PerformClick()
            ' The saved case number is "innen", so saving reads the group's own field and ignores
            ' the extra control with the same name.
            Assert.Equal("Karies|innen", Wert("select diagnose||'|'||fallnummer from behandlu where nrbehandlung=96001"))
            Dim z As Benhandungdetail = Detail(96002, frm)
            z.txtDiagnose.Text = "nie"
            ' Save_Data is called directly on the status 2 treatment and the diagnosis stays
            ' empty, so the status check sits in the save itself, not only behind the toolbar
            ' button.
            z.Save_Data()
            Assert.Equal("", Wert("select diagnose from behandlu where nrbehandlung=96002"))
        End Using
    End Sub

    <Fact>
    Public Sub Garantenart_listet_nur_ihre_Garanten()
        Using frm As New Form
            Dim d As Benhandungdetail = Detail(96001, frm)
            ' The lambda reads DataSource each time it runs, because each radio button puts a new
            ' DataTable behind the combo.
            Dim liste = Function() CType(d.cbboxNrGarant.DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(r) CInt(r(0))).ToList
            d.rbkk.Checked = True
            Assert.Contains(96101, liste())
            Assert.DoesNotContain(96100, liste())
            d.rbversicherung.Checked = True
            Assert.Contains(96100, liste())
            Assert.DoesNotContain(96101, liste())
            d.rbPrivatPersonen.Checked = True
            ' Only private persons flagged as guarantor are listed, so 49601 appears and the
            ' patient 49600 does not.
            Assert.Contains(49601, liste())
            Assert.DoesNotContain(49600, liste())
        End Using
    End Sub

    <Fact>
    Public Sub Empfaengersuche_fuellt_die_Adresse()
        Using frm As New Form
            Dim d As Benhandungdetail = Detail(96001, frm)
            d.txtSuchePrivat.Text = "Garanttest"
            d.btnSuchePrivat.PerformClick()
            ' The address lines are separated by line feeds: first name and name, street, then
            ' postcode and town.
            Assert.Equal("Max Garanttest|Weg 1|6000 Luzern", d.txtEmpfaenger.Text.Replace(vbLf, "|"))
            d.txtSucheFirma.Text = "Kasse6"
            ' OnKeyDown is protected, so reflection sends an Enter key to the firm search box and
            ' runs the search without a button. The firm has no postcode, so its last line is just
            ' the town.
            GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(d.txtSucheFirma, {New KeyEventArgs(Keys.Enter)})
            Assert.Equal("Kasse6|Postfach|Basel", d.txtEmpfaenger.Text.Replace(vbLf, "|"))
        End Using
    End Sub

    <Fact>
    Public Sub Datei_anfuegen_wird_gelistet_und_entfernt()
        Dim datei As String = IO.Path.Combine(IO.Path.GetTempPath(), "dpm_i6_datei.txt")
        IO.File.WriteAllText(datei, "x")
        ' Monos Dateidialog beginnt auf dem Desktop und hält mit einer Meldung an, wenn es ihn nicht gibt.
        IO.Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.Desktop))
        Using frm As New Form
            Dim d As Benhandungdetail = Detail(96001, frm)
            ' DialogKlicker answers the open-file dialog with the temp file's path.
            Using New DialogKlicker("Open", datei)
                d.ToolStripButton1.PerformClick()
            End Using
            Assert.Equal({datei}, d.lstdateien.Items.Cast(Of String).ToArray)
            ' The list entry and the database row both hold the full path as chosen in the dialog.
            Assert.Equal(datei, Wert("select dateiverweis from behandlungsdateien where nrbehandlung=96001"))
            d.lstdateien.SelectedIndex = 0
            ' The selected entry is removed from the list and its row from behandlungsdateien.
            d.ToolStripButton3.PerformClick()
            Assert.Equal(0, d.lstdateien.Items.Count)
            Assert.Equal("0", Wert("select count(*) from behandlungsdateien where nrbehandlung=96001"))
        End Using
    End Sub

End Class
