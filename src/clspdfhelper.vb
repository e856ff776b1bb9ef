''' <summary>Archiviert die Dateien in pdfCollection (DMS) und öffnet oder versendet sie.</summary>
Public Class clspdfhelper

    ''' <summary>Woher Rechnung, Behandlung und Patient eines Dokuments kommen.</summary>
    Public Enum GetEmpfaengerType
        FromFaktura
        FromLastFaktura
        FromOfferte
        FromAuftragsbestaegigung
        FromLieferschein
    End Enum

    ''' <summary>
    ''' Nur mit DMS-Lizenz: kopiert jede Datei aus pdfCollection nach My.Settings.DocArchivPath und legt
    ''' ihre dms_dokument-Zeile an (Titel "titel nummer"). nr ist bei FromFaktura die Rechnung, bei
    ''' FromLastFaktura wird die Rechnung der Datei (sonst Globals.FakturaNr) genommen, sonst ist nr
    ''' die Behandlung. datei ist bei allen Aufrufern leer und wird nicht verwendet.
    ''' </summary>
    Public Sub Create_Archivdoc(typ As GetEmpfaengerType, datei As String, titel As String, nr As Integer)
        If Not License.DMS Then Exit Sub
        Dim ordner As String = My.Settings.DocArchivPath.Replace("\"c, IO.Path.DirectorySeparatorChar)
        IO.Directory.CreateDirectory(ordner)
        Using db As New clsDB
            For Each item As clspdfcollectionitem In pdfCollection
                Dim nrfaktura As Integer = 0
                Dim nrbehandlung As Integer = nr
                If typ = GetEmpfaengerType.FromFaktura Then nrfaktura = nr
                If typ = GetEmpfaengerType.FromLastFaktura Then nrfaktura = If(item.fakturanr > 0, item.fakturanr, FakturaNr)
                If nrfaktura > 0 Then nrbehandlung = Val(db.Get_Datavalue("select nrbehandlung from faktura where nrfaktura=@p1", nrfaktura))
                Dim ziel As String = IO.Path.GetFullPath(IO.Path.Combine(ordner, IO.Path.GetFileName(item.dateiname)))
                ' Im Demo-Modus sind Temp- und Archivordner derselbe Ordner (frmMain).
                If IO.Path.GetFullPath(item.dateiname) <> ziel Then IO.File.Copy(item.dateiname, ziel, True)
                Dim nrpatient As Integer = Val(db.Get_Datavalue("select nrpatient from behandlu where nrbehandlung=@p1", nrbehandlung))
                db.Get_Tabledata("Dokument", "", "select * from dms_dokument where nrdokument=@p1", "", False, -1)
                Dim r As DataRow = db.dsDaten.Tables(0).NewRow
                r("nrpatient") = nrpatient
                r("nrbehandlung") = nrbehandlung
                r("nrfaktura") = nrfaktura
                r("titel") = titel & " " & If(nrfaktura > 0, nrfaktura, nrbehandlung).ToString
                r("dateiname") = ziel
                r("erstellt_am") = Now
                r("mutierer") = ActUser
                r("aktiv") = True
                db.dsDaten.Tables(0).Rows.Add(r)
                db.Update_Data()
            Next
        End Using
    End Sub

    ''' <summary>
    ''' Nur für PDF-Ausgaben: mit alsMail gehen die Dateien aus pdfCollection als Mailentwurf
    ''' (Mailtext mailtext, Empfänger aus von/nr) an clsMailClient, sonst wird jede geöffnet.
    ''' </summary>
    Public Sub HandlePDF(alsPDF As Boolean, alsMail As Boolean, mailtext As Integer, von As clsMailClient.EmpfangerFrom, nr As Integer)
        If Not alsPDF Then Exit Sub
        Dim dateien As New List(Of String)
        For Each item As clspdfcollectionitem In pdfCollection
            dateien.Add(item.dateiname)
        Next
        If alsMail Then
            Dim mail As New clsMailClient
            mail.Entwurf_Erstellen(von, nr, mailtext, dateien)
        Else
            For Each d As String In dateien
                Oeffnen(d)
            Next
        End If
    End Sub

    ''' <summary>Öffnet die Datei mit ihrem Programm; unter Linux mit xdg-open, wenn es das gibt.</summary>
    Public Shared Sub Oeffnen(datei As String)
        If Environment.OSVersion.Platform = PlatformID.Unix Then
            If IO.File.Exists("/usr/bin/xdg-open") Then Process.Start("/usr/bin/xdg-open", """" & datei & """")
        Else
            Process.Start(New ProcessStartInfo(datei) With {.UseShellExecute = True})
        End If
    End Sub

End Class
