''' <summary>
''' Stand der Rechnung einer Behandlung und ihr Storno. Akonto-Rechnungen (in akonto eingetragen)
''' gehören nicht dazu; sie werden auf der Akonto-Liste gelöscht.
''' </summary>
Public Class clsFakturierung

    ''' <summary>0 keine Rechnung, 1 verrechnet ohne Zahlung, 2 Zahlungen vorhanden (Statement 29).</summary>
    Public Function Verrechnet(nrbehandlung As Object) As Integer
        Using db As New clsDB
            If Val(db.Get_Datavalue(db.Get_SQL(29), CInt(nrbehandlung))) > 0 Then Return 2
            If Val(db.Get_Datavalue("select count(*) from faktura where nrbehandlung=@p1 and aktiv and status<>9 and nrfaktura not in (select nrfaktura from akonto)", CInt(nrbehandlung))) > 0 Then Return 1
        End Using
        Return 0
    End Function

    ''' <summary>Storniert die Rechnungen der Behandlung und ihre Debitoren (Status 9, inaktiv).</summary>
    Public Sub Storno(nrbehandlung As Object)
        Using db As New clsDB
            db.Get_Tabledata("Faktura", "", "select * from faktura where nrbehandlung=@p1 and status<>9 and nrfaktura not in (select nrfaktura from akonto)", "", False, CInt(nrbehandlung))
            For Each r As DataRow In db.dsDaten.Tables(0).Rows
                r("status") = 9
                r("aktiv") = False
                r("mutiert_am") = Now
                r("mutierer") = ActUser
            Next
            db.Update_Data()
            db.Get_Tabledata("Debitor", "", "select * from debitor where status<>9 and nrfaktura in (select nrfaktura from faktura where nrbehandlung=@p1 and status=9)", "", False, CInt(nrbehandlung))
            For Each r As DataRow In db.dsDaten.Tables(0).Rows
                r("status") = 9
                r("aktiv") = False
                r("mutiert_am") = Now
            Next
            db.Update_Data()
        End Using
    End Sub

End Class
