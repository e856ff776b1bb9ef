''' <summary>Datenaustausch mit der mobilen Seite.</summary>
Public Class clsMobile

    ''' <summary>
    ''' Schreibt die Stammdaten der aktiven Patienten als Datei Patientenstamm.csv (Semikolon, UTF-8)
    ''' in den Temp-Ordner und meldet, wie viele es sind.
    ''' </summary>
    Public Sub Transfer_Patientenstamm()
        Dim db As New clsDB
        db.Get_Tabledata("Privat", "", "select nrprivat, name, vorname, strasse, plz, ort, telp, mail, gebdat from privat where nrprivat>0 and aktiv=true order by name, vorname", "", False, Nothing)
        db.Dispose()
        Dim zeilen As New List(Of String)
        For Each row As DataRow In db.dsDaten.Tables(0).Rows
            zeilen.Add(String.Join(";", row.ItemArray.Select(Function(w) w.ToString.Replace(";", ","))))
        Next
        IO.File.WriteAllLines(My.Settings.TempPath & "\Patientenstamm.csv", zeilen)
        MsgBox(zeilen.Count.ToString & " Patienten wurden transferiert.", MsgBoxStyle.Information)
    End Sub

End Class
