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

    Public Function Get_Aktono_Dokument(id As Object) As String
        Return ""
    End Function

    Public Sub Save_Akonto_Document(id As Integer, datei As Object)
    End Sub
End Class
