''' <summary>Patientenfenster: Blättern, neuer Patient, Suche, Speichern, VTX-Export (Patienten 93001–93009).</summary>
Public Class PatientTests

    ''' <summary>
    ''' The constructor runs before every test and resets patients 93001–93009. Each row feeds a
    ''' case. 93002's name holds an apostrophe, doubled here as SQL quoting requires. 93003 and
    ''' 93004 differ only in number. 93005 has no birth date and an empty sex for the save test.
    ''' 93006 has an empty street and 93009 a null street, for the VTX required-field check. 93007
    ''' and 93008 are the valid VTX exports.
    ''' </summary>
    Public Sub New()
        Verbinden()
        Ausfuehren("delete from privat where nrprivat between 93001 and 93009")
        Ausfuehren("insert into privat (nrprivat, name, vorname, strasse, plz, ort, gebdat, geschlecht, aktiv) values " &
                   "(93001, 'zzzz3a', 'Anna', 'Weg 1', '3000', 'Bern', '1980-04-05', '1', true), " &
                   "(93002, 'zzzz3b''c', 'Berta', 'Weg 2', '3000', 'Bern', '1980-04-05', '1', true), " &
                   "(93003, 'zzzz3d', 'Carl', 'Weg 3', '3000', 'Bern', '1980-04-05', '2', true), " &
                   "(93004, 'zzzz3d', 'Carl', 'Weg 4', '3000', 'Bern', '1980-04-05', '2', true), " &
                   "(93005, 'zzzy3Save', 'Alt', 'Weg 5', '3000', 'Bern', null, '', true), " &
                   "(93006, 'zzzy3Vtx', 'Ohne', '', '3000', 'Bern', '1980-04-05', '1', true), " &
                   "(93007, 'zzzy3Vtx', 'Frau', 'Weg 7', '3000', 'Bern', '1980-04-05', '1', true), " &
                   "(93008, 'zzzy3Vtx', 'Mann', 'Weg 8', '3000', 'Bern', '1969-12-31', '2', true), " &
                   "(93009, 'zzzy3Vtx', 'Null', null, '3000', 'Bern', '1980-04-05', '1', true)")
    End Sub

    <Fact>
    Public Sub Blaettern_nach_Name_auch_mit_Apostroph_und_gleichem_Namen_und_am_Ende_bleibt_der_Patient()
        Using frm As New Patient
            frm.tsbtnfirst.PerformClick()
            ' The query repeats the window's sort order (name, vorname, ort, nrprivat). The filter
            ' nrprivat>0 leaves out template row 0, so "first" must land on a real patient.
            Assert.Equal(CInt(Wert("select nrprivat from privat where nrprivat>0 order by name, vorname, ort, nrprivat limit 1")), frm.PatientNr)
            ' Setting PatientNr jumps straight to a record, which makes the browse sequence below
            ' start at 93001.
            frm.PatientNr = 93001
            Dim folge As New List(Of Integer)
            ' Four steps forward from 93001 give 93002, 93003 and 93004. The fourth step stays on
            ' 93004 because it is the last row in that order, as the last-button check below also
            ' shows.
            For i As Integer = 1 To 4
                frm.tsbtnnext.PerformClick()
                folge.Add(frm.PatientNr)
            Next
            ' Three steps back must retrace 93003, 93002, 93001. The tie between 93003 and 93004
            ' is broken only by nrprivat, so that tiebreak has to work in both directions.
            For i As Integer = 1 To 3
                frm.tsbtprev.PerformClick()
                folge.Add(frm.PatientNr)
            Next
            ' 93003 und 93004 haben denselben Namen, Vornamen und Ort
            Assert.Equal({93002, 93003, 93004, 93004, 93003, 93002, 93001}, folge.ToArray)
            ' The title is built as name and first name of the current patient, which confirms the
            ' form reloaded 93001.
            Assert.Equal("zzzz3a Anna", frm.Text)
            frm.tsbtnlast.PerformClick()
            Assert.Equal(93004, frm.PatientNr)
            Assert.Equal("zzzz3d", frm.PatientDetails1.txtName.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Neuer_Patient_fragt_nach_Aenderungen_kopiert_die_Vorlage_und_laesst_Zeile_0_stehen()
        Using frm As New Patient
            frm.PatientNr = 93001
            ' An unsaved edit in the details pane makes the new button ask before it leaves the
            ' record.
            frm.PatientDetails1.txtVorname.Text = "Geaendert"
            Using k As New DialogKlicker("Cancel")
                frm.tsbtnnew.PerformClick()
                ' Cancel in that prompt aborts the whole action: exactly one dialog appears, and
                ' the next assert shows the patient is unchanged.
                Assert.Equal(1, k.Geklickt)
            End Using
            Assert.Equal(93001, frm.PatientNr)
            ' "No" throws the edit away without saving it, as the check on 93001's first name
            ' shows, and then creates the new patient.
            Using New DialogKlicker("No")
                frm.tsbtnnew.PerformClick()
            End Using
            Assert.Equal("Anna", Wert("select vorname from privat where nrprivat=93001"))
            Dim nr As Integer = frm.PatientNr
            Assert.True(nr > 93001)
            ' The new row is a copy of the template with an empty name, active, and valid from
            ' today.
            Assert.Equal("1", Wert("select count(*) from privat where nrprivat=@p1 and name='' and aktiv and gueltigab::date=current_date", nr))
            ' Template row 0 itself must stay untouched by the copy; its creation stamp is still
            ' the seeded value.
            Assert.Equal("2024-01-01", Wert("select to_char(erstellt_am, 'YYYY-MM-DD') from privat where nrprivat=0"))
            Assert.Equal("", frm.PatientDetails1.txtName.Text)
            ' Only 93001–93009 are reset by the constructor, so the extra patient has to be
            ' removed here.
            Ausfuehren("delete from privat where nrprivat=" & nr)
        End Using
    End Sub

    <Fact>
    Public Sub Suche_waehlt_einen_Treffer_und_ohne_Treffer_bleibt_der_Patient()
        Using db As New clsDB
            ' A single hit returns that patient's number directly, and no hit returns -1.
            Assert.Equal(93002, db.Search("Patient", "zzzz3b"))
            Assert.Equal(-1, db.Search("Patient", "zzzz3keiner"))
            Using New DialogKlicker("OK")
                ' An upper-case term still matches, so the search ignores case. Several hits open
                ' a selection dialog, where OK yields the first row (93001) and Abbrechen yields
                ' -1.
                Assert.Equal(93001, db.Search("Patient", "ZZZZ3"))
            End Using
            Using New DialogKlicker("Abbrechen")
                Assert.Equal(-1, db.Search("Patient", "zzzz3"))
            End Using
            ' The same Search call serves other entity types. "Firma" finds company 50000.
            Assert.Equal(50000, db.Search("Firma", "suva"))
        End Using
        Using frm As New Patient
            frm.PatientNr = 93002
            frm.tstxtsuche.Text = "zzzz3keiner"
            ' The Enter handler of the search box is private, so it is called through reflection
            ' with a Nothing sender.
            Dim m As MethodInfo = GetType(Patient).GetMethod("tstxtsuche_KeyDown", BindingFlags.NonPublic Or BindingFlags.Instance)
            m.Invoke(frm, {Nothing, New KeyEventArgs(Keys.Enter)})
            ' A search without hits leaves the window on the current patient.
            Assert.Equal(93002, frm.PatientNr)
            ' ungespeicherte Änderungen: Abbrechen in der Rückfrage bleibt beim Patienten
            frm.PatientDetails1.txtVorname.Text = "Geaendert"
            frm.tstxtsuche.Text = "zzzz3a"
            ' With unsaved changes the search asks first. Cancel keeps 93002 even though "zzzz3a"
            ' would be a unique hit.
            Using k As New DialogKlicker("Cancel")
                m.Invoke(frm, {Nothing, New KeyEventArgs(Keys.Enter)})
                Assert.Equal(1, k.Geklickt)
            End Using
            Assert.Equal(93002, frm.PatientNr)
        End Using
    End Sub

    <Fact>
    Public Sub Speichern_schreibt_die_Felder_und_der_Titel_folgt_dem_Namen()
        ' The MDI container is needed only so the second window can be shown as an MDI child.
        Using frm As New Patient, haupt As New Form With {.IsMdiContainer = True}
            frm.PatientNr = 93005
            haupt.Show()
            Dim geschlossen As New Patient With {.MdiParent = haupt}    ' a closed window on the same patient must neither save nor rename
            geschlossen.Show()
            geschlossen.PatientNr = 93005
            geschlossen.Close()
            frm.PatientDetails1.txtVorname.Text = "Neu"
            ' The date is typed in dd.MM.yyyy form and must be stored as 1990-03-02.
            frm.PatientDetails1.ddtGEBDAT.Text = "02.03.1990"
            ' Index 1 of the sex combo is stored as geschlecht '1', per the expected string below.
            frm.PatientDetails1.cbboxgeschlecht.SelectedIndex = 1
            frm.PatientAbrechnung1.txtZAZRecall.Text = "9"
            frm.PatientAbrechnung1.chkMail_Kommunikation.Checked = True
            ' Both panes must flag changes here, so that the save below covers fields from each.
            Assert.True(frm.PatientDetails1.HasChanges And frm.PatientAbrechnung1.HasChanges)
            frm.tsbtnSave.PerformClick()
            ' One concatenated value checks all five fields at once, plus that mutiert_am was
            ' stamped today.
            Assert.Equal("Neu|1990-03-02|1|9|true|true", Wert("select vorname || '|' || to_char(gebdat, 'YYYY-MM-DD') || '|' || geschlecht || '|' || zazrecall || " &
                                               "'|' || mail_kommunikation || '|' || (mutiert_am::date = current_date) from privat where nrprivat=93005"))
            ' The title follows the saved first name, and the closed window on 93005 did not
            ' overwrite it.
            Assert.Equal("zzzy3Save Neu", frm.Text)
            ' After saving, both change flags are cleared, so no further prompt would appear.
            Assert.False(frm.PatientDetails1.HasChanges Or frm.PatientAbrechnung1.HasChanges)
        End Using
    End Sub

    <Fact>
    Public Sub VTX_prueft_Pflichtfelder_und_schreibt_die_ini()
        ' Option 9998 holds the folder the VTX export writes its ini files to.
        Dim pfad As String = Wert("select wert from optionen where nroption=9998")
        Using frm As New Patient
            For Each nr As Integer In {93006, 93009, 93007, 93008}
                ' Any old file is deleted first, so the existence checks below reflect only this
                ' run.
                IO.File.Delete(IO.Path.Combine(pfad, nr & ".ini"))
                frm.PatientNr = nr
                Using k As New DialogKlicker("OK")
                    frm.tsbtnVTX.PerformClick()
                    ' 93006 (empty street) and 93009 (null street) each raise exactly one OK
                    ' message. For 93007 and 93008 the clicker only answers any dialog that may
                    ' appear.
                    If nr = 93006 Or nr = 93009 Then Assert.Equal(1, k.Geklickt)
                End Using
            Next
        End Using
        ' A rejected export must not leave a file behind.
        Assert.False(IO.File.Exists(IO.Path.Combine(pfad, "93006.ini")))
        Assert.False(IO.File.Exists(IO.Path.Combine(pfad, "93009.ini")))
        Dim frau As String = IO.File.ReadAllText(IO.Path.Combine(pfad, "93007.ini"))
        ' Each entry stands on its own CRLF-terminated line. The birth date is written as
        ' yyyyMMdd, and sex '1' is exported as F and '2' as M.
        Assert.Contains("PATID=93007" & vbCrLf & "LASTNAME=zzzy3Vtx" & vbCrLf & "FIRSTNAME=Frau" & vbCrLf & "BIRTYDAY=19800405" & vbCrLf & "SEX=F" & vbCrLf & "STREET=Weg 7", frau)
        Assert.Contains("BIRTYDAY=19691231" & vbCrLf & "SEX=M", IO.File.ReadAllText(IO.Path.Combine(pfad, "93008.ini")))
    End Sub

End Class
