''' <summary>
''' Reiter Leistungen: die aktiven Leistungen (leistung) der gewählten Behandlung. Eine Leistung wird
''' aus dem Tarif hinzugefügt (Taxpunkte je nach Taxpunkt-Schema × Frankenwert × Menge, auf 5 Rappen
''' gerundet) oder entfernt (aktiv = 0), nur bei Status 1 und 4. Jede Änderung meldet
''' Leistung_Changed mit dem neuen Total der Behandlung.
''' </summary>
Public Class Leistungen

    ''' <summary>
    ''' Same names and numbers as Globals.Taxpunkttyp, so a value can be converted between the two
    ''' by its number.
    ''' </summary>
    Public Enum Taxpunkttyp
        Minmal = 1
        Privat = 2
        Suva = 3
        Dentotar = 4
    End Enum

    Public Property behandler As Integer
    Public Property Behandlungnr As Integer
    Public Property Behandlungsstatus As Integer
    Public Property Dentotar As Boolean
    Public Property Frankenwert As Double
    Public Property TaxPunkte As Taxpunkttyp

    ''' <summary>
    ''' One clsDB for the lifetime of the control: dsDaten.Tables(0) holds the loaded services, and
    ''' adding, removing and Total all work on that table.
    ''' </summary>
    Private db As New clsDB

    Public Sub New()
        InitializeComponent()
        Tarif_laden()
        cbboxnrbehandler.Dataselection = db.Get_SQL(2)
        cbboxnrbehandler.TableAlias = "Behandler_BH"
        cbboxnrbehandler.Table = "Behandler"
        cbboxnrbehandler.Displaymember = "Name"
        cbboxnrbehandler.Valuemember = "nrprivat"
    End Sub

    ''' <summary>Der Tarif liegt danach (wieder) als "Dentotar" in IntTables: Benhandungdetail rechnet damit um.</summary>
    Private Sub Tarif_laden()
        cbboxLeistung.Dataselection = "select leistungnrneu || ' ' || bezeichnung as text, * from dentotar order by leistungnrneu"
        cbboxLeistung.Table = "Dentotar"
        cbboxLeistung.Displaymember = "text"
        cbboxLeistung.Valuemember = "leistungnrneu"
    End Sub

    Public Sub refresh_leistungen()
        Tarif_laden()
        ' Only active services, ordered by date and then number; removed ones (aktiv = false) drop
        ' out here.
        db.Get_Tabledata("Leistung", "", "select * from leistung where nrbehandlung=@p1 and aktiv=true order by datum, nrleistung", "", False, Behandlungnr)
        dgLeistungen.DataSource = db.dsDaten.Tables(0)
        ' Each name must be a column of leistung; otherwise Columns returns Nothing and setting
        ' Visible throws.
        For Each spalte As String In {"nrleistung", "nrbehandlung", "leistungnrneu", "aktiv", "erstellt_am", "mutiert_am", "mutierer"}
            dgLeistungen.Columns(spalte).Visible = False
        Next
        lblTotal.Text = "Total: " & Total().ToString("N2")
        ' Input is allowed only for status 1 or 4; any other status locks the panel.
        pnlEingabe.Enabled = (Behandlungsstatus = 1 Or Behandlungsstatus = 4)
    End Sub

    ''' <summary>Rechnet die nicht absoluten Leistungen mit dem aktuellen Frankenwert neu.</summary>
    Public Sub Recalc_Leistungen()
        db.Recalc_Leistungen(Behandlungnr, Frankenwert)
        Geaendert()
    End Sub

    ''' <summary>
    ''' Sums the total column of the loaded rows; with no rows the result is 0.
    ''' </summary>
    Private Function Total() As Double
        Dim summe As Double = 0
        For Each r As DataRow In db.dsDaten.Tables(0).Rows
            summe += r("total")
        Next
        Return summe
    End Function

    ''' <summary>
    ''' Reloading comes first, so the total in the event reflects the database after the change, not
    ''' the edited in-memory table.
    ''' </summary>
    Private Sub Geaendert()
        refresh_leistungen()
        Globals.EVH.Fire_Leistung_Changed(Behandlungnr, Total())
    End Sub

    Private Sub btnHinzufuegen_Click(sender As Object, e As EventArgs) Handles btnHinzufuegen.Click
        If cbboxLeistung.SelectedIndex < 0 Then Exit Sub
        Dim tarif As DataRowView = cbboxLeistung.SelectedItem
        ' Dentotar-Abrechnung: Taxpunkte nach dem Schema wie beim Umrechnen (Benhandungdetail).
        Dim spalte As String = "taxpunkte"
        ' Without Dentotar the tariff's plain taxpunkte column is used; with it, Suva and Dentotar
        ' share one column, and a TaxPunkte outside 1 to 4 also keeps taxpunkte.
        If Dentotar Then
            Select Case TaxPunkte
                Case Taxpunkttyp.Minmal : spalte = "pp_min"
                Case Taxpunkttyp.Privat : spalte = "pp_privat"
                Case Taxpunkttyp.Suva, Taxpunkttyp.Dentotar : spalte = "taxpunkte_uv_mv_iv"
            End Select
        End If
        Dim r As DataRow = db.dsDaten.Tables(0).NewRow
        r("nrbehandlung") = Behandlungnr
        r("sso_nummer") = tarif("leistungnrneu")
        r("leistungnrneu") = tarif("leistungnrneu")
        r("bezeichnung") = tarif("bezeichnung")
        r("menge") = txtMenge.DoubleValue
        r("taxpunkte") = tarif(spalte)
        r("frankenprotaxpunkt") = Frankenwert
        ' Example: 7.3 points × 1.03 francs × quantity 1 = 7.519; ×20 = 150.38, rounded to 150,
        ' ÷20 = 7.50.
        r("total") = SwissCommercialRound(tarif(spalte) * Frankenwert * txtMenge.DoubleValue)
        r("absolut") = False
        r("rabatt") = tarif("rabatt")
        ' A date whose year is 1900 or earlier counts as empty, and datum stays unset.
        If dtdatum.Value.Year > 1900 Then r("datum") = dtdatum.Value
        ' Falls back to the behandler property when no treating person is selected.
        r("nrbehandler") = If(cbboxnrbehandler.SelectedValue, behandler)
        r("ergaenzung") = txtErgänzung.Text
        r("aktiv") = True
        r("erstellt_am") = Now
        r("mutierer") = ActUser
        db.dsDaten.Tables(0).Rows.Add(r)
        db.Update_Data()
        Geaendert()
    End Sub

    Private Sub btnEntfernen_Click(sender As Object, e As EventArgs) Handles btnEntfernen.Click
        If dgLeistungen.CurrentRow Is Nothing Then Exit Sub
        ' The grid is bound to db's table, so this is the same DataRow that Update_Data writes;
        ' the row stays in the database as inactive rather than being deleted.
        Dim r As DataRow = CType(dgLeistungen.CurrentRow.DataBoundItem, DataRowView).Row
        r("aktiv") = False
        r("mutiert_am") = Now
        r("mutierer") = ActUser
        db.Update_Data()
        Geaendert()
    End Sub

End Class
