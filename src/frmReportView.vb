''' <summary>
''' Gibt eine Auswertung (Zeile in auswertung: Vorlage, Datenstatement) mit den Daten "statement + where"
''' über den Report-Renderer aus: als Vorschaufenster, oder als PDF in My.Settings.TempPath (in
''' pdfCollection eingetragen), das ohne alsPDF zusätzlich gedruckt wird. Enthält where "@p1", wird key
''' als Zahl dafür gebunden.
''' </summary>
Public Class frmReportView

    Private ReadOnly Vorschau As Boolean
    Private ReadOnly Where As String
    Private ReadOnly Key As String
    Private ReadOnly AlsPDF As Boolean
    Private ReadOnly Vorlage As String
    Private ReadOnly Statement As String

    Public Sub New(reportnr As Integer, design As Boolean, titel As String, where As String, key As String, alsPDF As Boolean)
        InitializeComponent()
        Me.Text = titel
        Vorschau = design
        Me.Where = where
        Me.Key = key
        Me.AlsPDF = alsPDF
        Using db As New clsDB
            db.Get_Tabledata("Auswertung", "", "select * from auswertung where auswertungnr=@p1", "", False, reportnr)
            Vorlage = db.dsDaten.Tables(0).Rows(0)("dateiname").ToString
            Statement = db.dsDaten.Tables(0).Rows(0)("sqlstatement").ToString
        End Using
    End Sub

    ''' <summary>
    ''' Gibt die Rechnung der Rate rate aus. Mit erste_Rechnung wird sie verbucht (ausser bei der
    ''' Akonto-Vorschau): eine faktura-Zeile (nrhauptfaktura = Globals.FakturaNr, die erste Rate setzt
    ''' FakturaNr) mit dem Betrag der Rate bzw. der Akontozahlung und ihre debitor-Zeile; die Behandlung
    ''' erhält Status 3, bei einer Akonto-Rechnung erhält die Akontozeile die Rechnungsnummer.
    ''' Ohne erste_Rechnung (Folgereport, Empfängerreport 9999, Kostenvoranschlag) wird nur ausgegeben.
    ''' p1 und p2 sind bei allen Aufrufern 0 und werden nicht verwendet.
    ''' </summary>
    Public Sub Fakturierung(reportnr As Integer, behandlungsnr As Integer, titel As String, rate As Integer, p1 As Integer, p2 As Integer, erste_Rechnung As Boolean)
        Dim nrfaktura As Integer = FakturaNr
        Dim faktura As DataTable
        Dim akonto As DataTable = Nothing
        Using db As New clsDB
            If akontobuchung Then
                db.Get_Tabledata("Akonto", "", "select * from akonto where id=@p1", "", False, akontoid)
                akonto = db.dsDaten.Tables(0)
            End If
            If erste_Rechnung And Not akontovorschau Then
                nrfaktura = Verbuchen(db, behandlungsnr, rate, akonto)
            End If
            db.Get_Tabledata("Faktura", "", "select * from faktura where nrfaktura=@p1", "", False, nrfaktura)
            faktura = db.dsDaten.Tables(0)
        End Using
        If Not IgnorePrint Then Drucken(nrfaktura, AlsPDF, Vorschau, faktura, akonto)
    End Sub

    Private Function Verbuchen(db As clsDB, behandlungsnr As Integer, rate As Integer, akonto As DataTable) As Integer
        db.Get_Tabledata("Behandlu", "", "select * from behandlu where nrbehandlung=@p1", "", False, behandlungsnr)
        Dim b As DataRow = db.dsDaten.Tables(0).Rows(0)
        Dim betrag As Double
        If akonto IsNot Nothing Then
            betrag = akonto.Rows(0)("betrag")
        Else
            ' Raten auf 5 Rappen gerundet; die Rundungsdifferenz trägt die letzte Rate, mit
            ' "ungerade Rate am Start" die erste.
            Dim raten As Integer = Math.Max(CInt(b("anzahlraten")), 1)
            betrag = SwissCommercialRound(b("total") / raten)
            If rate = If(b("ungeraterateamstart") = True, 1, raten) Then betrag += b("total") - betrag * raten
            b("status") = 3
            b("mutiert_am") = Now
            b("mutierer") = ActUser
            db.Update_Data()
        End If
        ' Rechnungsnummern sind zehnstellig: die Aufrufer lesen sie als die ersten 10 Zeichen von
        ' "nummer / datum".
        Dim nr As Integer = Math.Max(db.Get_DBKey("faktura"), 1000000000)
        If FakturaNr = 0 Then FakturaNr = nr
        db.Get_Tabledata("Faktura", "", "select * from faktura where nrfaktura=@p1", "", False, nr)
        Dim f As DataRow = db.dsDaten.Tables(0).NewRow
        f("nrfaktura") = nr
        f("nrhauptfaktura") = FakturaNr
        f("nrbehandlung") = behandlungsnr
        f("nrpatient") = b("nrpatient")
        f("datum") = Today
        f("betrag") = betrag
        f("rate") = rate
        f("status") = 0
        f("aktiv") = True
        f("erstellt_am") = Now
        f("mutiert_am") = Now
        f("mutierer") = ActUser
        db.dsDaten.Tables(0).Rows.Add(f)
        db.Update_Data()
        db.Get_Tabledata("Debitor", "", "select * from debitor where nrfaktura=@p1", "", False, nr)
        Dim d As DataRow = db.dsDaten.Tables(0).NewRow
        d("nrfaktura") = nr
        d("nrpatient") = b("nrpatient")
        d("betrag") = betrag
        d("datum") = Today
        d("status") = 0
        d("aktiv") = True
        d("mutiert_am") = Now
        db.dsDaten.Tables(0).Rows.Add(d)
        db.Update_Data()
        If akonto IsNot Nothing Then
            db.Get_Tabledata("Akonto", "", "select * from akonto where id=@p1", "", False, akontoid)
            db.dsDaten.Tables(0).Rows(0)("nrfaktura") = nr
            db.dsDaten.Tables(0).Rows(0)("mutiert_am") = Now
            db.Update_Data()
            akonto.Rows(0).ItemArray = db.dsDaten.Tables(0).Rows(0).ItemArray
        End If
        Return nr
    End Function

    ''' <summary>
    ''' Gibt die Auswertung aus, ohne zu verbuchen: mit entwurf (oder als Vorschau geöffnet) im
    ''' Vorschaufenster, als Entwurf gekennzeichnet. p1 bis p3 und titel werden nicht verwendet.
    ''' </summary>
    Public Sub Print_Rechnung(alsPDF As Boolean, entwurf As Boolean, p1 As Integer, p2 As Integer, p3 As Integer, titel As String)
        Drucken(FakturaNr, alsPDF, Vorschau Or entwurf, If(entwurf, Vermerk("Entwurf, nicht verbucht"), Nothing))
    End Sub

    ''' <summary>Eine Tabelle mit einer Zeile "Vermerk", die der Auswertung mitgegeben wird.</summary>
    Friend Shared Function Vermerk(text As String) As DataTable
        Dim t As New DataTable("Vermerk")
        t.Columns.Add("Vermerk")
        t.Rows.Add(text)
        Return t
    End Function

    ''' <summary>
    ''' Füllt die Auswertung mit ihren Daten und den zusätzlichen Tabellen. vorschau ohne pdf zeigt sie
    ''' an; sonst wird das PDF in den Temp-Ordner geschrieben, mit fakturanr in pdfCollection
    ''' eingetragen und, wenn nicht pdf, gedruckt.
    ''' </summary>
    Friend Sub Drucken(fakturanr As Integer, pdf As Boolean, vorschau As Boolean, ParamArray zusatz() As DataTable)
        Using db As New clsDB, rep As New FastReport.Report
            db.Get_Tabledata("Daten", "", Statement & " " & Where, "", False, If(Where.Contains("@p1"), CObj(CLng(Key)), Nothing))
            rep.Load(Auswertungsverzeichnis & "\" & Vorlage)
            rep.RegisterData(db.dsDaten.Tables(0), "Daten")
            For Each t As DataTable In zusatz
                rep.RegisterData(t, If(t Is Nothing, "", t.TableName))
            Next
            rep.Prepare()
            If vorschau And Not pdf Then
                rep.Show()
                Exit Sub
            End If
            Dim ordner As String = My.Settings.TempPath.Replace("\"c, IO.Path.DirectorySeparatorChar)
            IO.Directory.CreateDirectory(ordner)
            Dim datei As String = IO.Path.GetFullPath(IO.Path.Combine(ordner, IO.Path.GetFileNameWithoutExtension(Vorlage) & "_" & Key & "_" & fakturanr.ToString & "_" & Now.ToString("yyyyMMdd_HHmmss_fff") & ".pdf"))
            rep.SavePdf(datei)
            pdfCollection.Add(New clspdfcollectionitem(fakturanr, datei))
            If Not pdf Then rep.Print()
        End Using
    End Sub

End Class
