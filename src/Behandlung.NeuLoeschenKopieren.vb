Partial Public Class Behandlung

    ''' <summary>
    ''' Neue Behandlung (Status 1) oder neuer Kostenvoranschlag (Status 4) für den Patienten. Der
    ''' Garant kommt vom Patienten, Rechnungsart, Rechnungs- und Abrechnungstyp aus den Vorgaben
    ''' der Rechnungsart (estyp: default_bei_rg bzw. default_bei_kv). Behandlung_Inserted lädt den
    ''' Baum neu und wählt den neuen Eintrag aus.
    ''' </summary>
    Private Sub Neue_Behandlung(status As Integer)
        Dim db As New clsDB
        ' The key is fetched before the row is built, because the same number is set on the row
        ' and passed to the inserted event afterwards.
        Dim nr As Integer = db.Get_DBKey("Behandlu")
        Dim nrgarant As String = db.Get_Datavalue("select nrgarant from privat where nrprivat=@p1", PatientNr)
        ' Status 4 selects the estyp rows flagged default_bei_kv, and any other status selects
        ' those flagged default_bei_rg. The left joins keep an estyp that has no matching rgtyp,
        ' abrtyp or ansatz, and its missing values arrive as nulls.
        db.Get_Tabledata("Vorgabe", "", "select e.nrestyp, e.default_rgtyp, r.nrabrechnungstyp, a.nrtaxpunkt, a.nransatz, n.taxpunktwert " &
                         "from estyp e left join rgtyp r on r.nrrgtyp=e.default_rgtyp left join abrtyp a on a.nrabrechnungstyp=r.nrabrechnungstyp " &
                         "left join ansatz n on n.nransatz=a.nransatz where e.aktiv=true and (case when @p1=4 then e.default_bei_kv else e.default_bei_rg end) " &
                         "order by e.nrestyp", "", False, status)
        Dim vorgabe As DataRow = Nothing
        ' Ordering by nrestyp makes the lowest-numbered matching estyp the preset. With no match,
        ' the new row gets no type columns.
        If db.dsDaten.Tables(0).Rows.Count > 0 Then vorgabe = db.dsDaten.Tables(0).Rows(0)

        ' This reuses db, so dsDaten.Tables(0) now holds the behandlu columns that the new row is
        ' built on.
        db.Get_Tabledata("Behandlu", "where nrbehandlung=-1", "", "", False, Nothing)
        Dim r As DataRow = db.dsDaten.Tables(0).NewRow
        r("nrbehandlung") = nr
        r("nrpatient") = PatientNr
        r("status") = status
        r("aktiv") = True
        r("behandlungsbeginn") = Today
        ' When the patient query returns an empty value, nrgarant stays unset.
        If nrgarant <> "" Then r("nrgarant") = CInt(nrgarant)
        If vorgabe IsNot Nothing Then
            r("nrestyp") = vorgabe("nrestyp")
            r("nrrgtyp") = vorgabe("default_rgtyp")
            r("nrabrechnungstyp") = vorgabe("nrabrechnungstyp")
            r("nrtaxpunkt") = vorgabe("nrtaxpunkt")
            r("nransatz") = vorgabe("nransatz")
            r("taxpunktwert") = vorgabe("taxpunktwert")
        End If
        r("erstellt_am") = Now
        r("mutiert_am") = Now
        r("mutierer") = ActUser
        db.dsDaten.Tables(0).Rows.Add(r)
        db.Update_Data()
        db.Dispose()

        ' The event is fired only after the update, so the reload it triggers finds the saved row.
        evh.Fire_Behandlung_Inserted(PatientNr, nr)
    End Sub

    Private Sub NeueBehandlungToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles NeueBehandlungToolStripMenuItem1.Click
        tsbtnnewbehandlung_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Schliesst den gewählten Eintrag ab, ohne Recall: die Abschluss-Einträge, die dies aufrufen,
    ''' zeigen den Recall selbst.
    ''' </summary>
    Private Sub BehandlungabschliessenToolStripMenuItem1_Click(sender As Object, e As EventArgs)
        ' The node Tag is the record number handed on, and tags of 0 or less are ignored.
        If CInt(treebehandlungen.SelectedNode.Tag) <= 0 Then Exit Sub
        Behandlung_Abschliessen(CInt(treebehandlungen.SelectedNode.Tag), False)
    End Sub

    ''' <summary>Setzt einen offenen Eintrag (Status 1 oder 4) nach Rückfrage inaktiv.</summary>
    Private Sub BehandlungLöschenToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles BehandlungLöschenToolStripMenuItem1.Click, tsbtndeletebehandlung.Click
        If treebehandlungen.SelectedNode Is Nothing OrElse CInt(treebehandlungen.SelectedNode.Tag) <= 0 Then Exit Sub
        Dim db As New clsDB
        db.Get_Tabledata("Behandlu", "", "select * from behandlu where nrbehandlung=@p1", "", False, CInt(treebehandlungen.SelectedNode.Tag))
        Dim r As DataRow = db.dsDaten.Tables(0).Rows(0)
        Dim art As String
        If Applicationtype = ApplicationTypes.Projektabrechnung Then
            ' A status above 3 counts as an estimate or offer: status 4 gives "Kostenvoranschlag"
            ' and status 1 gives "Behandlung".
            art = If(r("status") > 3, "Offerte", "Projekt")
        Else
            art = If(r("status") > 3, "Kostenvoranschlag", "Behandlung")
        End If
        If r("status") <> 1 And r("status") <> 4 Then
            MsgBox("Nur offene Einträge können gelöscht werden.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If MsgBox(art & " löschen?", vbYesNo + vbQuestion, art & " löschen") = vbYes Then
            ' Deleting only clears aktiv, so the row and its services stay in the database.
            ' Get_Behandlungen then rebuilds the list.
            r("aktiv") = False
            r("mutiert_am") = Now
            r("mutierer") = ActUser
            db.Update_Data()
            Get_Behandlungen()
        End If
        db.Dispose()
    End Sub

    ''' <summary>
    ''' Kopiert den gewählten Eintrag mit seinen aktiven Leistungen als neuen offenen Eintrag
    ''' (Behandlung Status 1, Kostenvoranschlag Status 4) mit Beginn heute.
    ''' </summary>
    Private Sub BehandlungKopierenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BehandlungKopierenToolStripMenuItem.Click
        If treebehandlungen.SelectedNode Is Nothing OrElse CInt(treebehandlungen.SelectedNode.Tag) <= 0 Then Exit Sub
        Dim alt As Integer = CInt(treebehandlungen.SelectedNode.Tag)
        Dim db As New clsDB
        Dim nr As Integer = db.Get_DBKey("Behandlu")
        db.Get_Tabledata("Behandlu", "", "select * from behandlu where nrbehandlung=@p1", "", False, alt)
        Dim r As DataRow = db.dsDaten.Tables(0).NewRow
        ' ItemArray copies every column, such as patient, garant and billing types, before the
        ' identity and state fields below are replaced.
        r.ItemArray = db.dsDaten.Tables(0).Rows(0).ItemArray
        r("nrbehandlung") = nr
        ' Status 5 becomes 4 and status 2 becomes 1, so every copy is open again.
        r("status") = If(r("status") > 3, 4, 1)
        r("aktiv") = True
        r("behandlungsbeginn") = Today
        ' The end date, invoice date and invoice fields are cleared, so the copy carries none of
        ' the source's billing.
        r("behandlungsende") = DBNull.Value
        r("rgdatum") = DBNull.Value
        r("rgstellung") = DBNull.Value
        r("erstellt_am") = Now
        r("mutiert_am") = Now
        r("mutierer") = ActUser
        db.dsDaten.Tables(0).Rows.Add(r)
        ' The new behandlung is written before its services, which point to it by nr.
        db.Update_Data()

        ' Only the source's active services are copied, and inactive ones are left behind.
        db.Get_Tabledata("Leistung", "", "select * from leistung where nrbehandlung=@p1 and aktiv=true", "", False, alt)
        Dim t As DataTable = db.dsDaten.Tables(0)
        ' Select returns an array, so the rows added inside the loop are not iterated again.
        For Each l As DataRow In t.Select()
            Dim n As DataRow = t.NewRow
            n.ItemArray = l.ItemArray
            ' No key is fetched for services. nrleistung is left null, and nrbehandlung ties each
            ' copy to the new record.
            n("nrleistung") = DBNull.Value
            n("nrbehandlung") = nr
            n("erstellt_am") = Now
            n("mutiert_am") = Now
            n("mutierer") = ActUser
            t.Rows.Add(n)
        Next
        ' The loaded rows are unchanged, so the added copies are the changes written here.
        db.Update_Data()
        db.Dispose()

        ' This is the same event as for a new entry, so the copy is shown and selected.
        evh.Fire_Behandlung_Inserted(PatientNr, nr)
    End Sub

End Class
