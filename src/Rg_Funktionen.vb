Partial Public Module Globals

    ''' <summary>Rechnungskopien, Mahnungen, Rechnungsvorschau und die Auftragsdokumente.</summary>
    Public Class Rg_Funktionen

        ''' <summary>
        ''' Druckt Mahnung stufe (Auswertung 10 + stufe) zur Rechnung nrfaktura und vermerkt sie, so dass
        ''' View_Offene_Mahnungen danach die nächste Stufe zeigt. p1 und p2 werden nicht verwendet.
        ''' </summary>
        Public Shared Sub Mahnung(nrfaktura As String, stufe As Integer, alsPDF As Boolean, alsMail As Boolean, p1 As Boolean, p2 As Boolean)
            Dim nr As Integer = CInt(Trim(nrfaktura))
            pdfCollection.Clear()
            Dim rv As New frmReportView(10 + stufe, False, stufe.ToString & ". Mahnung", " where nrfaktura=@p1", nr.ToString, alsPDF)
            rv.Drucken(nr, alsPDF, False)
            rv.Dispose()
            Dim nrbehandlung As Integer
            Using db As New clsDB
                nrbehandlung = Val(db.Get_Datavalue("select nrbehandlung from faktura where nrfaktura=@p1", nr))
                db.Get_Tabledata("Mahnung", "", "select * from mahnung where id=@p1", "", False, -1)
                Dim r As DataRow = db.dsDaten.Tables(0).NewRow
                r("nrfaktura") = nr
                r("mahnstufe") = stufe
                r("datum") = Now
                r("aktiv") = True
                r("mutierer") = ActUser
                db.dsDaten.Tables(0).Rows.Add(r)
                db.Update_Data()
            End Using
            Dim n As New clspdfhelper
            n.Create_Archivdoc(clspdfhelper.GetEmpfaengerType.FromFaktura, "", stufe.ToString & ". Mahnung:", nr)
            n.HandlePDF(alsPDF, alsMail, 2, clsMailClient.EmpfangerFrom.Behandlung, nrbehandlung)
        End Sub

        ''' <summary>
        ''' Druckt die verbuchten Rechnungen der Behandlung nochmals, als Kopie gekennzeichnet; verbucht
        ''' nichts. Mit alsPDF als PDF (geöffnet oder, mit alsMail, als Mailentwurf). p1 wird nicht verwendet.
        ''' </summary>
        Public Shared Sub Rechnungskopie(nrbehandlung As String, p1 As Boolean, alsPDF As Boolean, alsMail As Boolean)
            Dim nr As Integer = CInt(nrbehandlung)
            pdfCollection.Clear()
            Using db As New clsDB
                db.Get_Tabledata("Faktura", "", "select * from faktura where nrbehandlung=@p1 and aktiv and status<>9 and nrfaktura not in (select nrfaktura from akonto) order by nrfaktura", "", False, nr)
                Dim fakturen As DataTable = db.dsDaten.Tables(0)
                For Each r As DataRow In fakturen.Rows
                    Dim faktura As DataTable = fakturen.Clone
                    faktura.ImportRow(r)
                    Dim rv As New frmReportView(Reportnr(nr), False, "Rechnungskopie", " where nrbehandlung=@p1", nr.ToString, alsPDF)
                    rv.Drucken(r("nrfaktura"), alsPDF, False, faktura, frmReportView.Vermerk("Kopie"))
                    rv.Dispose()
                Next
            End Using
            Dim n As New clspdfhelper
            n.HandlePDF(alsPDF, alsMail, 1, clsMailClient.EmpfangerFrom.Behandlung, nr)
        End Sub

        ''' <summary>Zeigt die Rechnung der Behandlung in der Vorschau, ohne zu verbuchen.</summary>
        Public Shared Sub Vorschau_Rechnung(nrbehandlung As String)
            Dim rv As New frmReportView(Reportnr(CInt(nrbehandlung)), True, "Vorschau Rechnung", " where nrbehandlung=@p1", nrbehandlung, False)
            rv.Drucken(0, False, True)
            rv.Dispose()
        End Sub

        ''' <summary>
        ''' dokument 1 Offerte, 2 Auftragsbestätigung, 3 Lieferschein (Auswertung 20 + dokument);
        ''' aktion 0 Vorschau, 1 PDF, 2 PDF per Mail, 3 Drucken, 4 Entwurf. Mit archivieren wird das
        ''' erzeugte PDF (DMS) mit Empfänger typ archiviert.
        ''' </summary>
        Public Shared Sub Offerte_Auftragsbestaetigung_Lieferschein(nrbehandlung As Integer, dokument As Integer, aktion As Integer, archivieren As Boolean, typ As clspdfhelper.GetEmpfaengerType)
            Dim titel As String = {"Offerte", "Auftragsbestätigung", "Lieferschein"}(dokument - 1)
            Dim pdf As Boolean = aktion = 1 Or aktion = 2
            Dim vorschau As Boolean = aktion = 0 Or aktion = 4
            pdfCollection.Clear()
            Dim rv As New frmReportView(20 + dokument, vorschau, titel, " where nrbehandlung=@p1", nrbehandlung.ToString, pdf)
            rv.Drucken(0, pdf, vorschau, If(aktion = 4, frmReportView.Vermerk("Entwurf"), Nothing))
            rv.Dispose()
            Dim n As New clspdfhelper
            If archivieren Then n.Create_Archivdoc(typ, "", titel & ":", nrbehandlung)
            n.HandlePDF(pdf, aktion = 2, dokument + 2, clsMailClient.EmpfangerFrom.Behandlung, nrbehandlung)
        End Sub

        ''' <summary>Auswertung der Rechnungsart der Behandlung, sonst die der Standard-Rechnungsart.</summary>
        Private Shared Function Reportnr(nrbehandlung As Integer) As Integer
            Using db As New clsDB
                Return Val(db.Get_Datavalue("select coalesce((select e.reportnr from behandlu b join estyp e on e.nrestyp=b.nrestyp where b.nrbehandlung=@p1), " &
                                            "(select reportnr from estyp where default_bei_rg limit 1))", nrbehandlung))
            End Using
        End Function

    End Class

End Module
