''' <summary>
''' Start-up and database-access tests, each run after Verbinden. The start test inserts a user with
''' the OS login name and an empty password, so showing frmMain logs in with one OK dialog. It then
''' opens a single Patient child on the first patient in sort order and shows that Reset_Mainmenu
''' hides the documents menu. The clsDB tests check that a missing option reads as empty, that T-SQL
''' "top" and "insert" without "into" run, that Get_DBKey returns max+1 for Privat, and that
''' Update_Data writes new and changed rows. The login test rejects a wrong password and shows the
''' dialog returns Abort when closed on Shown.
''' </summary>
Public Class StartTests

    Public Sub New()
        Verbinden()
    End Sub

    <Fact>
    Public Sub Start_im_Demo_Modus_oeffnet_das_Patientenfenster_auf_dem_ersten_Patienten()
        Ausfuehren("insert into benutzer (nrbenutzer, name, login, passwort, aktiv) values (90001, 'Test', '" & Environment.UserName & "', '', true)")
        Dim f As New frmMain
        Using k As New DialogKlicker("OK")
            f.Show()
            Assert.Equal(1, k.Geklickt)
        End Using
        Assert.True(License.DemoMode)
        Assert.True(Globals.LoggedIn)
        Dim p As Patient = f.MdiChildren.OfType(Of Patient).Single
        Assert.Equal(Wert("select nrprivat from privat where nrprivat>0 order by name, vorname, ort, nrprivat limit 1"), p.PatientNr.ToString)
        Assert.Equal(DPM2016.My.MySettings.Default.SoftwareType & " - " & Globals.Databasename, f.Text)
        Globals.sec.Reset_Mainmenu(f)
        Assert.False(f.DokumenteToolStripMenuItem.Available)
        f.Close()
        Ausfuehren("delete from benutzer where nrbenutzer=90001")
    End Sub

    <Fact>
    Public Sub Option_die_fehlt_ist_leer()
        Using db As New clsDB
            Assert.Equal("", db.Get_Option(123456, True))
            Assert.Equal("False", db.Get_Option(40000, True))
        End Using
    End Sub

    <Fact>
    Public Sub TSql_top_und_insert_ohne_into_laufen()
        Using db As New clsDB
            db.Get_Tabledata("Patient", "", "Select top 1 * from privat where nrprivat>0 order by name, vorname, ort,nrprivat", "", False, Nothing)
            Assert.Equal(1, db.dsDaten.Tables(0).Rows.Count)
            db.Exec_SQL("Insert behandlungsdateien (nrbehandlung,dateiverweis,mutierer) values(90001,'start.pdf',1)")
            Assert.Equal("start.pdf", db.Get_Datavalue("select dateiverweis from behandlungsdateien where nrbehandlung=90001", ""))
            db.Exec_SQL("delete from behandlungsdateien where nrbehandlung=90001")
        End Using
    End Sub

    <Fact>
    Public Sub Update_Data_schreibt_neue_und_geaenderte_Zeilen_zurueck()
        Using db As New clsDB
            Dim nr As Integer = db.Get_DBKey("Privat")
            Assert.Equal(CInt(db.Get_Datavalue("select max(nrprivat) from privat", "")) + 1, nr)
            Assert.True(db.Get_DBKey("firma") >= 50000)

            db.Get_Tabledata("Privat", " where nrprivat=0", "", "", False, Nothing)
            Dim neu As DataRow = db.dsDaten.Tables(0).NewRow
            neu.ItemArray = db.dsDaten.Tables(0).Rows(0).ItemArray
            neu("nrprivat") = nr
            neu("name") = "Start"
            db.dsDaten.Tables(0).Rows.Add(neu)
            db.Update_Data()

            db.Get_Tabledata("Privat", " where nrprivat=" & nr, "", "", False, Nothing)
            db.dsDaten.Tables(0).Rows(0)("vorname") = "Geändert"
            db.Update_Data()
            Assert.Equal("Start Geändert", db.Get_Datavalue("select name || ' ' || vorname from privat where nrprivat=@p1", nr))
            db.Exec_SQL("delete from privat where nrprivat=" & nr)
        End Using
    End Sub

    <Fact>
    Public Sub Anmeldung_mit_falschem_Kennwort_wird_abgelehnt()
        Dim frm As New frmLogin
        Globals.LoggedIn = False
        Assert.False(frm.Anmelden("admin", "falsch"))
        Assert.False(Globals.LoggedIn)
        Assert.True(frm.Anmelden("admin", "admin"))
        Assert.True(Globals.LoggedIn)
        AddHandler frm.Shown, Sub() frm.Close()
        Assert.Equal(DialogResult.Abort, frm.ShowDialog())
    End Sub

End Class
