''' <summary>
''' Dokumente des Patienten (dms_dokument, Dateien im Archiv My.Settings.DocArchivPath), nur mit der
''' DMS-Lizenz sichtbar. Zum Bearbeiten wird ein Dokument in das Vorschau-Verzeichnis kopiert und in
''' Filemanagement.Filecollection gemerkt, bis es zurückgespeichert ist; frmMain fragt beim Beenden
''' nach, solange dort etwas steht.
''' </summary>
Public Class clsDokumente
    Private m_patientnr As Integer

    ''' <summary>Setzen lädt die Dokumente dieses Patienten.</summary>
    Public Property Patientnr As Integer
        Get
            Return m_patientnr
        End Get
        Set(value As Integer)
            m_patientnr = value
            Refresh_Grid()
        End Set
    End Property

    Public Sub Refresh_Grid()
        Dim db As New clsDB
        db.Get_Tabledata("dms_dokument", "", "select nrdokument, titel, dateiname, erstellt_am from dms_dokument where nrpatient=@p1 and aktiv=true " &
                         "order by erstellt_am desc, nrdokument desc", "", False, m_patientnr)
        c1Dokumente.DataSource = db.dsDaten.Tables(0)
        db.Dispose()
    End Sub

    Public Sub refreshdata()
        Refresh_Grid()
    End Sub

    ''' <summary>
    ''' Pfad aus Teilen, mit dem Trennzeichen des Systems: unter Mono nehmen Directory.CreateDirectory,
    ''' File.Exists und File.Delete "\" in relativen Pfaden (wie der Vorgabe von DocArchivPath) sonst wörtlich.
    ''' </summary>
    Private Function Pfad(ParamArray teile() As String) As String
        Return String.Join("\", teile).Replace("\", IO.Path.DirectorySeparatorChar)
    End Function

    Private Function Archivdatei(dateiname As String) As String
        Return Pfad(My.Settings.DocArchivPath, dateiname)
    End Function

    ''' <summary>Kopiert die Datei ins Archiv und legt den Dokument-Eintrag des Patienten an.</summary>
    Public Sub Dokument_Hinzufuegen(datei As String)
        Dim dateiname As String = m_patientnr.ToString & "_" & Now.ToString("yyyyMMddHHmmssfff") & "_" & IO.Path.GetFileName(datei)
        IO.Directory.CreateDirectory(Pfad(My.Settings.DocArchivPath))
        IO.File.Copy(datei, Archivdatei(dateiname))
        Dim db As New clsDB
        db.Get_Tabledata("dms_dokument", "", "select * from dms_dokument where nrpatient=@p1", "", False, m_patientnr)
        Dim r As DataRow = db.dsDaten.Tables(0).NewRow
        r("nrpatient") = m_patientnr
        r("titel") = IO.Path.GetFileNameWithoutExtension(datei)
        r("dateiname") = dateiname
        r("erstellt_am") = Now
        r("mutierer") = ActUser
        r("aktiv") = True
        db.dsDaten.Tables(0).Rows.Add(r)
        db.Update_Data()
        db.Dispose()
        Refresh_Grid()
    End Sub

    ''' <summary>
    ''' Kopiert das gewählte Dokument ins Vorschau-Verzeichnis (dms_settings Zeile 6) und merkt es in
    ''' Filecollection (Schlüssel nrdokument); gibt die Kopie zurück. Ist es schon ausgecheckt, bleibt
    ''' die Kopie, wie sie ist.
    ''' </summary>
    Public Function Dokument_Auschecken() As String
        Dim nr As String = c1Dokumente.Columns("nrdokument").Value.ToString
        If Filemanagement.Filecollection.Contains(nr) Then Return Filemanagement.Filecollection(nr)
        If PreViewDir = "" Then
            Dim db As New clsDB
            db.Get_Tabledata("dms", "", "Select * from dms_Settings where nreintrag=6", "", False, Nothing)
            PreViewDir = db.dsDaten.Tables(0).Rows(0)(2)
            db.Dispose()
        End If
        IO.Directory.CreateDirectory(Pfad(PreViewDir))
        Dim kopie As String = Pfad(PreViewDir, c1Dokumente.Columns("dateiname").Value.ToString)
        IO.File.Copy(Archivdatei(c1Dokumente.Columns("dateiname").Value.ToString), kopie, True)
        Filemanagement.Filecollection.Add(kopie, nr)
        Return kopie
    End Function

    ''' <summary>Schreibt die bearbeitete Kopie des gewählten Dokuments ins Archiv zurück.</summary>
    Public Sub Dokument_Zurueckspeichern()
        Dim nr As String = c1Dokumente.Columns("nrdokument").Value.ToString
        If Not Filemanagement.Filecollection.Contains(nr) Then Exit Sub
        IO.File.Copy(Filemanagement.Filecollection(nr), Archivdatei(c1Dokumente.Columns("dateiname").Value.ToString), True)
        Filemanagement.Filecollection.Remove(nr)
    End Sub

    Private Sub Oeffnen(datei As String)
        Try
            Process.Start(datei)
        Catch ex As Exception
            MsgBox("Das Dokument konnte nicht geöffnet werden: " & ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub tsbtnHinzufuegen_Click(sender As Object, e As EventArgs) Handles tsbtnHinzufuegen.Click
        If OpenFileDialog1.ShowDialog = DialogResult.OK Then
            Dokument_Hinzufuegen(OpenFileDialog1.FileName)
        End If
    End Sub

    Private Sub tsbtnOeffnen_Click(sender As Object, e As EventArgs) Handles tsbtnOeffnen.Click
        If c1Dokumente.Bookmark < 0 Then Exit Sub
        Oeffnen(Archivdatei(c1Dokumente.Columns("dateiname").Value.ToString))
    End Sub

    Private Sub tsbtnBearbeiten_Click(sender As Object, e As EventArgs) Handles tsbtnBearbeiten.Click
        If c1Dokumente.Bookmark < 0 Then Exit Sub
        Oeffnen(Dokument_Auschecken())
    End Sub

    Private Sub tsbtnZurueckspeichern_Click(sender As Object, e As EventArgs) Handles tsbtnZurueckspeichern.Click
        If c1Dokumente.Bookmark < 0 Then Exit Sub
        Dokument_Zurueckspeichern()
    End Sub

    ''' <summary>Löscht nach Rückfrage den Eintrag und die Datei im Archiv.</summary>
    Private Sub tsbtnLoeschen_Click(sender As Object, e As EventArgs) Handles tsbtnLoeschen.Click
        If c1Dokumente.Bookmark < 0 Then Exit Sub
        If MsgBox("Dokument löschen?", vbYesNo + vbQuestion) = vbNo Then Exit Sub
        Dim nr As Integer = c1Dokumente.Columns("nrdokument").Value
        Dim datei As String = Archivdatei(c1Dokumente.Columns("dateiname").Value.ToString)
        Dim db As New clsDB
        db.Get_Tabledata("dms_dokument", "", "select * from dms_dokument where nrdokument=@p1", "", False, nr)
        db.dsDaten.Tables(0).Rows(0).Delete()
        db.Update_Data()
        db.Dispose()
        If Filemanagement.Filecollection.Contains(nr.ToString) Then Filemanagement.Filecollection.Remove(nr.ToString)
        If IO.File.Exists(datei) Then IO.File.Delete(datei)
        Refresh_Grid()
    End Sub

    ' Die Spalten entstehen erst beim Binden, auf einem verborgenen Reiter erst, wenn er angezeigt wird.
    Private Sub c1Dokumente_DataBindingComplete(sender As Object, e As DataGridViewBindingCompleteEventArgs) Handles c1Dokumente.DataBindingComplete
        Dim spaltentitel As New Tabellenspalte
        spaltentitel.Spaltentitel_aktualisieren(c1Dokumente, "dms_dokument", c1Dokumente.DataSource, True)
    End Sub

End Class
