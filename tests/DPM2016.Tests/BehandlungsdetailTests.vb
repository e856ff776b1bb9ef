Imports System.Reflection

''' <summary>Behandlungsdetail und Leistungen (Patient 96000, Behandlungen 96001–96009, Firmen 96100–96101).</summary>
Public Class BehandlungsdetailTests

    Public Sub New()
        Verbinden()
        ActUser = 1
        Globals.OnLoad = False
        Ausfuehren("delete from leistung where nrbehandlung between 96001 and 96009; delete from zahlung where nrbehandlung between 96001 and 96009; " &
                   "delete from behandlungsdateien where nrbehandlung between 96001 and 96009; delete from behandlu where nrbehandlung between 96001 and 96009; " &
                   "delete from privat where nrprivat between 96000 and 96002; delete from firma where nrfirma between 96100 and 96101")
        Ausfuehren("insert into privat (nrprivat, name, vorname, strasse, plz, ort, garant) values (96000, 'Detailtest', 'Eva', 'Gasse 6', '6000', 'Luzern', false), " &
                   "(96001, 'Garanttest', 'Max', 'Weg 1', '6000', 'Luzern', true); " &
                   "insert into firma (nrfirma, name1, ort, vs, kk) values (96100, 'Versicherung6', 'Bern', true, false), (96101, 'Kasse6', 'Basel', false, true); " &
                   "insert into behandlu (nrbehandlung, nrpatient, status, rabatt, ratenzuschlag, taxpunktwert, nrtaxpunkt, nrabrechnungstyp) values " &
                   "(96001, 96000, 1, 10, 5, 1, 2, 1), (96002, 96000, 2, 0, 0, 1, 2, 1); " &
                   "insert into leistung (nrbehandlung, sso_nummer, menge, taxpunkte, frankenprotaxpunkt, total, absolut) values " &
                   "(96001, '4010', 1, 100, 1, 100, false), (96001, '1010', 1, 50.03, 1, 50.03, false), (96001, '9010', 1, 20, 1, 20, true); " &
                   "insert into zahlung (nrbehandlung, betrag, vorauszahlung) values (96001, 30, true)")
    End Sub

    ''' <summary>Das Detail in einem sichtbaren Fenster (ComboBoxen binden erst mit einem BindingContext).</summary>
    Private Function Detail(nr As Integer, frm As Form) As Benhandungdetail
        Dim d As New Benhandungdetail
        frm.Controls.Add(d)
        frm.Show()
        d.Patientnr = 96000
        d.Behandlungsnr = nr
        Return d
    End Function

    <Fact>
    Public Sub Totale_Rabatt_Vorauszahlung_Ratenzuschlag_auf_5_Rappen()
        Using frm As New Form
            Dim d As Benhandungdetail = Detail(96001, frm)
            ' 170.03 Leistungen - 30 Vorauszahlung; 10 % auf die Positionen 4/9 (120) = 128.03
            Assert.Equal("128.05", d.txtcTotal.Text)
            Assert.Equal("-12", d.txtcRabatt.Text)
            Assert.Equal("128.05", Wert("select total from behandlu where nrbehandlung=96001"))
            d.chkRabattGesamt.Checked = True            ' 140.03 * 0.9 = 126.027
            Assert.Equal("126.05", d.txtcTotal.Text)
            d.chkRabattGesamt.Checked = False
            Ausfuehren("update optionen set wert='True' where nroption=10000")
            Try
                d.mtxtRabatt.Text = "20.00"             ' nur nicht absolute Positionen (100): 140.03 - 20
                Assert.Equal("120.05", d.txtcTotal.Text)
            Finally
                Ausfuehren("update optionen set wert='False' where nroption=10000")
            End Try
            d.txtAnzahlraten.Text = "2"                 ' Zuschlag 5 nur mit Raten: 140.03 - 24 + 5
            Assert.Equal("121.05", d.txtcTotal.Text)
            Assert.Equal("5", d.txtcRatenzuschlat.Text)
        End Using
    End Sub

End Class
