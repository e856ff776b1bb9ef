Public Class clsDok
    ''' <summary>Löscht die Archivdokumente (Zeilen und Dateien) der stornierten Rechnungen der Behandlung.</summary>
    Public Sub Delete_Doks(nrbehandlung As String)
        Using db As New clsDB
            db.Get_Tabledata("Dokumente", "", "select * from dms_dokument where nrfaktura in (select nrfaktura from faktura where nrbehandlung=@p1 and status=9)", "", False, CInt(nrbehandlung))
            For Each r As DataRow In db.dsDaten.Tables(0).Rows
                IO.File.Delete(r("dateiname").ToString)
                r.Delete()
            Next
            db.Update_Data()
        End Using
    End Sub

    ''' <summary>Datei des aktiven Dokuments der Akonto-Zahlung id ("" wenn keines).</summary>
    Public Function Get_Akonto_Dokument(id As Object) As String
        Using db As New clsDB
            Return db.Get_Datavalue("select dateiname from dms_dokument where akontoid=@p1 and aktiv=true order by nrdokument desc limit 1", CInt(id))
        End Using
    End Function

    ''' <summary>
    ''' Hinterlegt die Datei datei als Dokument der Akonto-Zahlung id; ein früheres Dokument dieser
    ''' Zahlung wird inaktiv (ersetzt). Ohne Datei geschieht nichts.
    ''' </summary>
    Public Sub Save_Akonto_Document(id As Integer, datei As Object)
        If datei Is Nothing OrElse datei.ToString = "" Then Exit Sub
        Using db As New clsDB
            Dim nrbehandlung As String = db.Get_Datavalue("select nrbehandlung from akonto where id=@p1", id)
            db.Get_Tabledata("dms_dokument", "", "select * from dms_dokument where akontoid=@p1", "", False, id)
            For Each r As DataRow In db.dsDaten.Tables(0).Rows
                r("aktiv") = False
            Next
            Dim n As DataRow = db.dsDaten.Tables(0).NewRow
            n("akontoid") = id
            If nrbehandlung <> "" Then
                n("nrbehandlung") = CInt(nrbehandlung)
                n("nrpatient") = db.Get_Datavalue("select nrpatient from behandlu where nrbehandlung=@p1", CInt(nrbehandlung))
            End If
            n("titel") = "Akonto-Dokument"
            n("dateiname") = datei.ToString
            n("erstellt_am") = Now
            n("mutierer") = ActUser
            n("aktiv") = True
            db.dsDaten.Tables(0).Rows.Add(n)
            db.Update_Data()
        End Using
    End Sub
End Class
