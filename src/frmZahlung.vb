''' <summary>
''' Zahlungsdatei verarbeiten. Die Datei hat eine Zahlung je Zeile: "Referenznummer;Betrag;Datum",
''' z.B. "10004;150.00;15.12.2026". Die Referenznummer ist die Rechnungsnummer (faktura.nrfaktura) mit
''' ihrer Prüfziffer (frmMain.Pruefziffer) am Ende, der Betrag hat einen Dezimalpunkt, das Datum ist
''' TT.MM.JJJJ. Jede Zahlung wird als zahlung-Zeile der Rechnung verbucht, die einer Akonto-Rechnung als
''' Vorauszahlung ihrer Behandlung; Zeilen mit falscher Prüfziffer, unbekannter Rechnung oder einem
''' Betrag in anderer Form werden abgewiesen. Das Protokoll zeigt jede Zeile.
''' </summary>
Public Class frmZahlung

    Private Sub tsbtnDatei_Click(sender As Object, e As EventArgs) Handles tsbtnDatei.Click
        OpenFileDialog1.Filter = "Zahlungsdateien (*.txt;*.csv)|*.txt;*.csv|Alle Dateien (*.*)|*.*"
        If OpenFileDialog1.ShowDialog = DialogResult.OK Then
            Try
                Zahlungsdatei_Verarbeiten(OpenFileDialog1.FileName)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            End Try
        End If
    End Sub

    ''' <summary>Verbucht die Zahlungen der Datei und gibt ihre Anzahl zurück.</summary>
    Public Function Zahlungsdatei_Verarbeiten(datei As String) As Integer
        Dim db As New clsDB
        Dim zdb As New clsDB
        zdb.Get_Tabledata("Zahlung", "", "select * from zahlung where nrzahlung=-1", "", False, Nothing)
        lstProtokoll.Items.Clear()
        For Each zeile As String In IO.File.ReadAllLines(datei)
            If zeile.Trim = "" Then Continue For
            Dim teile As String() = zeile.Split(";"c)
            Dim referenz As String = teile(0).Trim
            Dim nr As String = Strings.Left(referenz, referenz.Length - 1)
            If Trim(frmMain.Pruefziffer(nr)) <> Strings.Right(referenz, 1) Then
                lstProtokoll.Items.Add("Prüfziffer falsch, abgewiesen: " & zeile)
                Continue For
            End If
            db.Get_Tabledata("Faktura", "", "select nrfaktura, nrbehandlung, nrfaktura in (select nrfaktura from akonto) as vorauszahlung from faktura where nrfaktura=@p1", "", False, CLng(nr))
            If db.dsDaten.Tables(0).Rows.Count = 0 Then
                lstProtokoll.Items.Add("Rechnung " & nr & " nicht gefunden, abgewiesen: " & zeile)
                Continue For
            End If
            Dim betrag As Decimal
            If Not Decimal.TryParse(teile(1).Trim, NumberStyles.Number And Not NumberStyles.AllowThousands, CultureInfo.InvariantCulture, betrag) Then
                lstProtokoll.Items.Add("Betrag falsch, abgewiesen: " & zeile)
                Continue For
            End If
            Dim row As DataRow = zdb.dsDaten.Tables(0).NewRow
            row("nrfaktura") = db.dsDaten.Tables(0).Rows(0)("nrfaktura")
            row("nrbehandlung") = db.dsDaten.Tables(0).Rows(0)("nrbehandlung")
            row("betrag") = betrag
            row("datum") = Date.ParseExact(teile(2).Trim, "dd.MM.yyyy", CultureInfo.InvariantCulture)
            row("vorauszahlung") = db.dsDaten.Tables(0).Rows(0)("vorauszahlung")
            row("status") = 0
            row("aktiv") = True
            row("erstellt_am") = Now
            row("mutiert_am") = Now
            row("mutierer") = ActUser
            zdb.dsDaten.Tables(0).Rows.Add(row)
            lstProtokoll.Items.Add("Rechnung " & nr & ": " & teile(1).Trim & " verbucht")
        Next
        zdb.Update_Data()
        db.Dispose()
        zdb.Dispose()
        Return zdb.dsDaten.Tables(0).Rows.Count
    End Function

End Class
