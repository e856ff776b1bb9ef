' Shows one patient record in a tabbed window and passes the patient number to each child control
' through the PatientNr property. It also moves between patients, searches, creates a record,
' saves, and hands the patient to an external imaging program. Every switch of patient first
' passes through detail_has_changes, which asks about unsaved edits and stops the switch on
' Cancel. Saving and cross-window requests go through the event handler held in Globals, so each
' open Patient window receives them and acts only when the number matches its own. The journal
' control gets the number only while its tab is shown or when that tab is selected.
Imports DevComponents.DotNetBar

Public Class Patient
    ''' <summary>
    ''' Backing field of PatientNr; it changes only through that setter, so reading it never reloads
    ''' the child controls.
    ''' </summary>
    Private m_nrpatient As Integer
    ''' <summary>
    ''' Taken from Globals, so every Patient window listens to the same source. Events raised by one
    ''' window reach all of them, which is why each handler compares the patient number before
    ''' acting.
    ''' </summary>
    Private WithEvents evh As Generic_Event_Handler = Globals.EVH

#Region "Properties"

    ''' <summary>
    ''' Löst, wenn gesetzt das patientenview mit den Werten des Patienten aus
    ''' </summary>
    Public Property PatientNr As Integer
        Get
            Return Me.m_nrpatient
        End Get
        Set(ByVal value As Integer)
            ' Every child control is loaded inside the OnLoad window. Krankengeschichte1 is loaded
            ' here only while its tab is selected; otherwise it waits until its tab is selected.
            Me.Cursor = Cursors.WaitCursor
            ' Globals.OnLoad is a shared flag held True while the children receive the new number
            ' and reset only after the last assignment.
            Globals.OnLoad = True
            ' The field is stored before the children are set, so PatientNr already returns the
            ' new value while they load.
            m_nrpatient = value
            ' Only one of the two details controls is loaded: the company form for
            ' Projektabrechnung, the person form otherwise; the other keeps its previous patient.
            If globals.Applicationtype = ApplicationTypes.Projektabrechnung Then
                Me.PatientDetailsFirma1.PatientNr = value
            Else
                Me.PatientDetails1.PatientNr = value
            End If

            ' These controls receive the number on every patient switch, whichever tab is shown.
            Me.PatientAbrechnung1.PatientNr = value
            Me.Behandlung1.PatientNr = value
            Me.Finanzen1.Patientnr = value
            Me.Recall1.Patientnr = value
            Me.ClsDokumente1.Patientnr = value
            If SuperTabControl1.SelectedTab.Name = "Krankengeschichte" Or SuperTabControl1.SelectedTab.Name = "Journal" Then Me.Krankengeschichte1.Patientnr = value

            Globals.OnLoad = False
            Me.Cursor = Cursors.Default
        End Set
    End Property
#End Region
#Region "Menüsteuerung"
    Private Sub SchliessenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        Me.Close()
    End Sub
    Private Sub Patient_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' Closing is cancelled only when the user picks Cancel in the save prompt; with no pending
        ' changes the window closes at once.
        If detail_has_changes() = False Then
            e.Cancel = True
        End If
    End Sub
    ''' <summary>
    ''' Returns True when the caller may go on (no changes, No, or Yes after saving) and False when
    ''' the user cancels. Both details forms are checked regardless of application type, together
    ''' with the billing control.
    ''' </summary>
    Public Function detail_has_changes()
        Dim ergebnis As Integer
        Dim changed As Boolean = False
        If Me.PatientDetails1.HasChanges = True Then changed = True
        If Me.PatientDetailsFirma1.HasChanges = True Then changed = True
        If Me.PatientAbrechnung1.HasChanges = True Then changed = True
        If changed = True Then
            ergebnis = MsgBox("Daten wurden verändert. Änderungen speichern?", MsgBoxStyle.OkCancel + MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.Question)
            Select Case ergebnis
                Case Is = MsgBoxResult.Cancel
                    Return False
                Case Is = MsgBoxResult.No
                    Return True
                Case Is = MsgBoxResult.Yes
                    ' Saving goes through save_data, the same path as the save button.
                    save_data()
                    Return True
            End Select
        Else
            Return True
        End If
    End Function
    Private Sub Patient_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim db As clsDB
        Select Case Funktionsstufe
            Case 1
            Case 2
            Case Else
        End Select
        ' Without the DMS license the Dokumente tab is hidden, though its control still receives
        ' the patient number in the PatientNr setter.
        If globals.License.DMS = False Then
            Me.SuperTabControl1.Tabs.Item("Dokumente").Visible = False
        End If
        db = New clsDB
        ' The VTX buttons show only when option 9999 is set; tsbtnVTX_Click uses that option as
        ' the program to start.
        If db.Get_Option(9999, True) = "" Then
            Me.tsbtnVTX.Visible = False
            Me.btnVTX.Visible = False
        Else
            Me.tsbtnVTX.Visible = True
            Me.btnVTX.Visible = True
        End If
        db.Dispose()
        Dim dbv = New clsDB
        ' Projektabrechnung swaps the person master data tab for the company one, renames
        ' Behandlungen to Projekte and hides Recall and Abrechnung.
        If globals.Applicationtype = ApplicationTypes.Projektabrechnung Then
            SuperTabControl1.Tabs.Item("Stammdaten").Visible = False
            SuperTabControl1.Tabs.Item("Stammdaten_Firma").Visible = True
            Me.PatientDetails1.Label13.Visible = False
            Me.PatientDetailsFirma1.Label13.Visible = False
            SuperTabControl1.Tabs.Item("Behandlungen").Text = "Projekte"
            SuperTabControl1.Tabs.Item("Recall").Visible = False
            SuperTabControl1.Tabs.Item("Abrechnung").Visible = False
            PatientDetails1.lblName.Text = "Name/Firma"

        Else
            SuperTabControl1.Tabs.Item("Stammdaten").Visible = True
            SuperTabControl1.Tabs.Item("Stammdaten_Firma").Visible = False
        End If
        If UCase(dbv.Get_Option(60020, True)) = "FALSE" Then
            dbv.Dispose()
            Exit Sub
        Else
            dbv.Dispose()
            Try
            Catch
            End Try
        End If
    End Sub
#End Region
#Region "Befehls-Buttons"
    Private Sub tsbtnSave_Click(sender As Object, e As EventArgs) Handles tsbtnSave.Click
        save_data()
    End Sub
    Private Sub tsbtnquit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnquit.Click
        Me.Close()
    End Sub
    Private Sub tstxtsuche_KeyDown(sender As Object, e As KeyEventArgs) Handles tstxtsuche.KeyDown
        ' Only Enter starts a search; other keys just edit the search text.
        If e.KeyCode = Keys.Enter Then
            Dim db As New clsDB
            Dim Ergebnis As Integer = 0
            Ergebnis = db.Search("Patient", Me.tstxtsuche.Text)
            ' -1 means no match, and the current patient stays loaded; so does Cancel in the save prompt.
            If Not Ergebnis = -1 AndAlso detail_has_changes() Then
                Me.PatientNr = Ergebnis
            End If

            ' The Dokumente and journal tabs are reloaded even when the search found nothing, so
            ' Enter also refreshes the tab shown.
            If SuperTabControl1.SelectedTab.Name = "Dokumente" Then
                Me.ClsDokumente1.Patientnr = Me.PatientNr
                Me.ClsDokumente1.Refresh_Grid()
            End If
            If SuperTabControl1.SelectedTab.Name = "Krankengeschichte" Or SuperTabControl1.SelectedTab.Name = "Journal" Then
                Me.Krankengeschichte1.Patientnr = Me.PatientNr
            End If
            db.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Raised for any patient: the window title changes only for a matching number, but Label1 is
    ''' refreshed from this window's own details control in every window.
    ''' </summary>
    Private Sub evh_PatName_Changed(name As String, nr As Integer) Handles evh.PatName_Changed
        If nr = PatientNr Then
            Me.Text = name
        End If
        If globals.Applicationtype = ApplicationTypes.Projektabrechnung Then
            Me.Label1.Text = Me.PatientDetailsFirma1.Patientname
        Else
            Me.Label1.Text = Me.PatientDetails1.Patientname
        End If
        ' Labe1.Width gibt es noch nicht beim ersten Laden => löst Fehler aus
        Me.Label1.Left = Me.Width / 2 - 8 - Me.Label1.Width / 2
    End Sub
    ''' <summary>A closed window stops listening, so it no longer renames itself on PatName_Changed.</summary>
    Private Sub Patient_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        evh = Nothing
    End Sub
    Private Sub BeendenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BeendenToolStripMenuItem.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Raises PatSaved for this patient on the shared handler; every listening window receives it,
    ''' and this one updates its title and label in evh_PatSaved.
    ''' </summary>
    Private Sub save_data()
        evh.Fire_PatSaved(PatientNr)
    End Sub

    ''' <summary>
    ''' Title and label come from the details control matching the application type, and only in
    ''' windows showing the saved patient.
    ''' </summary>
    Private Sub evh_PatSaved(Nr As Integer) Handles evh.PatSaved
        If Me.PatientNr = Nr Then
            If globals.Applicationtype = ApplicationTypes.Projektabrechnung Then
                Me.Text = Me.PatientDetailsFirma1.Patientname
                Me.Label1.Text = Me.PatientDetailsFirma1.Patientname
            Else
                Me.Text = Me.PatientDetails1.Patientname
                Me.Label1.Text = Me.PatientDetails1.Patientname
            End If

        End If

    End Sub
#End Region
#Region "Patientenspeziifische Button"
    ''' <summary>
    ''' Jumps to the first patient in name, first name, place, number order; numbers of 0 and below
    ''' are left out, the same bound the next and previous queries use.
    ''' </summary>
    Public Sub tsbtnfirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnfirst.Click
        If detail_has_changes() = False Then
            Exit Sub
        End If
        Dim db As New clsDB
        db.Get_Tabledata("Patient", "", "Select top 1 * from privat where nrprivat>0 " & "order by name, vorname, ort,nrprivat", "", False, Nothing)
        Me.PatientNr = db.dsDaten.Tables(0).Rows(0).Item(0)
        db.Dispose()
    End Sub
    Private Sub tsbtnlast_Click(sender As Object, e As EventArgs) Handles tsbtnlast.Click
        If detail_has_changes() = False Then
            Exit Sub
        End If
        Dim db As New clsDB
        ' The query for the last patient comes from Get_SQL(10); column 0 of its first row is
        ' taken as the patient number.
        db.Get_Tabledata("Patient", "", db.Get_SQL(10), "", False, Nothing)
        Me.PatientNr = db.dsDaten.Tables(0).Rows(0).Item(0)
        db.Dispose()

    End Sub
    Private Sub tsbtnnext_Click(sender As Object, e As EventArgs) Handles tsbtnnext.Click

        If detail_has_changes() = False Then
            Exit Sub
        End If
        Dim db As clsDB
        db = New clsDB
        Try
            Me.Cursor = Cursors.WaitCursor
            db.Get_Tabledata("Patient", "", "select * from privat where nrprivat=" & Me.PatientNr.ToString, "", False, Nothing)
            Dim schluessel As String = ""
            ' Name, Vorname and Ort of the current record are appended with no separator to form
            ' the comparison key; ToString turns a database null into an empty string.
            schluessel &= db.dsDaten.Tables(0).Rows(0).Item("Name").ToString
            schluessel &= db.dsDaten.Tables(0).Rows(0).Item("Vorname").ToString
            schluessel &= db.dsDaten.Tables(0).Rows(0).Item("ort").ToString
            ' Steps forward by comparing the concatenated key Name+Vorname+Ort as text, e.g.
            ' "A"+"B"+"C" gives "ABC". With an equal key only a higher number follows, so
            ' patients with the same name, first name and place are passed one after the other.
            ' Quotes are doubled so a name containing ' still forms a valid literal.
            db.Get_Tabledata("Patient", "", "Select top 1 * from privat where name <>'' and nrprivat>0 and name+vorname+ort>='" & schluessel.Replace("'", "''") & "' and (name+vorname+ort>@p1 or nrprivat>@p2) order by name, vorname, ort, nrprivat", "", False, New Object() {schluessel, Me.PatientNr})

            ' Column 0 of the single returned row is the next patient number.
            Me.PatientNr = db.dsDaten.Tables(0).Rows(0).Item(0)
        Catch ex As Exception
            ' At the end of the list no row comes back and Rows(0) throws; assigning PatientNr to
            ' itself then keeps the current patient and reloads all child controls.
            Me.PatientNr = Me.PatientNr
        End Try
        db.Dispose()
        Me.Cursor = Cursors.Default


    End Sub
    Private Sub tsbtprev_Click(sender As Object, e As EventArgs) Handles tsbtprev.Click
        If detail_has_changes() = False Then
            Exit Sub
        End If
        Dim db As clsDB
        db = New clsDB
        Try
            Me.Cursor = Cursors.WaitCursor
            db.Get_Tabledata("Patient", "", "select * from privat where nrprivat=" & Me.PatientNr.ToString, "", False, Nothing)
            Dim schluessel As String = ""
            schluessel &= db.dsDaten.Tables(0).Rows(0).Item("Name").ToString
            schluessel &= db.dsDaten.Tables(0).Rows(0).Item("Vorname").ToString
            schluessel &= db.dsDaten.Tables(0).Rows(0).Item("ort").ToString

            ' Mirror of the forward step: <= with every sort column descending returns the nearest
            ' record before the current one, with an equal key only a lower number.
            db.Get_Tabledata("Patient", "", "Select top 1 * from privat where name <>'' and nrprivat>0 and name+vorname+ort<='" & schluessel.Replace("'", "''") & "' and (name+vorname+ort<@p1 or nrprivat<@p2) order by name desc, vorname desc, ort desc , nrprivat desc", "", False, New Object() {schluessel, Me.PatientNr})
            Me.PatientNr = db.dsDaten.Tables(0).Rows(0).Item(0)
        Catch ex As Exception
            ' At the start of the list this reloads the current patient, as in tsbtnnext_Click.
            Me.PatientNr = Me.PatientNr
        End Try
        db.Dispose()
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Builds a patient from the template row with nrprivat 0: a fresh key comes from Get_DBKey,
    ''' Update_Data writes the table, and the new number is then loaded.
    ''' </summary>
    Private Sub tsbtnnew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnnew.Click
        If detail_has_changes() = False Then
            Exit Sub
        End If
        Dim db As New clsDB
        Dim newkey As Integer


        newkey = db.Get_DBKey("Privat")
        db.Get_Tabledata("Privat", " where nrprivat=0", "", "", False, Nothing)
        Dim r As DataRow = db.dsDaten.Tables(0).NewRow
        ' Every column of the loaded template row is copied into r here, before the key and dates
        ' below are written to the loaded row.
        For Each c As DataColumn In db.dsDaten.Tables(0).Columns
            r(c) = db.dsDaten.Tables(0).Rows(0)(c)
        Next
        db.dsDaten.Tables(0).Rows(0).Item(0) = newkey
        db.dsDaten.Tables(0).Rows(0).Item("Erstellt_am") = Now
        db.dsDaten.Tables(0).Rows(0).Item("mutiert_am") = Now
        db.dsDaten.Tables(0).Rows(0).Item("mutierer") = Globals.ActUser
        db.dsDaten.Tables(0).Rows(0).Item("aktiv") = True
        db.dsDaten.Tables(0).Rows(0).Item("Gueltigab") = Now
        db.dsDaten.Tables(0).Rows(0).Item("GEBDAT") = Now

        db.dsDaten.Tables(0).Rows.Add(r)
        db.Update_Data()
        Me.PatientNr = newkey
        db.Dispose()

    End Sub
#End Region

#Region "SuperTabControl1"
    Private Sub SuperTabControl1_SelectedTabChanged(sender As Object, e As SuperTabStripSelectedTabChangedEventArgs) Handles SuperTabControl1.SelectedTabChanged
        ' The journal tab receives the patient number when it is selected, which keeps its load
        ' out of patient switches made while another tab is shown.
        If SuperTabControl1.SelectedTab.Name = "Krankengeschichte" Or SuperTabControl1.SelectedTab.Name = "Journal" Then
            Me.Krankengeschichte1.Patientnr = Me.PatientNr
        End If

        ' Finanzen reloads its data each time its tab is selected.
        If SuperTabControl1.SelectedTab.Name = "Finanzen" Then Me.Finanzen1.Refresh_Data()
        If SuperTabControl1.SelectedTab.Name = "Dokumente" Then
            Me.ClsDokumente1.Patientnr = Me.PatientNr
            Me.ClsDokumente1.refreshdata()
        End If
    End Sub
#End Region

#Region "evh"


    ''' <summary>
    ''' The Recall tab is selected by name, whichever tab is shown, in every window of the patient.
    ''' </summary>
    Private Sub evh_Recall_Anzeigen(Datum As Date, patient As Integer, behandler As Integer) Handles evh.Recall_Anzeigen
        If Me.PatientNr = patient Then
            Me.SuperTabControl1.SelectedTab = Me.SuperTabControl1.Tabs.Item("Recall")
            Me.Recall1.SetValues(Datum, patient, behandler)

        End If
    End Sub
    ''' <summary>
    ''' SelectNextTab moves one tab on from the current one rather than selecting Finanzen by name,
    ''' so the result depends on which tab is shown.
    ''' </summary>
    Private Sub evh_Finanzen_Anzeigen(patient As Integer) Handles evh.Finanzen_Anzeigen
        If Me.PatientNr = patient Then Me.SuperTabControl1.SelectNextTab()

    End Sub
    Private Sub tsbtnVTX_Click(sender As Object, e As EventArgs) Handles tsbtnVTX.Click
        Dim db As New clsDB
        Dim befehl As String
        Dim pfad As String
        Dim datei As String

        ' Writes a patient ini file for the external program and starts that program with the file
        ' path as its argument.
        db.Get_Tabledata("Privat", "where nrprivat=" & Me.PatientNr.ToString, "", "", False, Nothing)
        ' An empty Name, Vorname, Strasse, PLZ, Ort or gebdat stops the export before any file is
        ' written.
        If db.dsDaten.Tables(0).Rows(0).Item("Name").ToString = "" Or db.dsDaten.Tables(0).Rows(0).Item("Vorname").ToString = "" Or db.dsDaten.Tables(0).Rows(0).Item("Strasse").ToString = "" Or db.dsDaten.Tables(0).Rows(0).Item("PLZ").ToString = "" Or db.dsDaten.Tables(0).Rows(0).Item("Ort").ToString = "" Or db.dsDaten.Tables(0).Rows(0).Item("gebdat").ToString = "" Then
            MsgBox("Name, Vorname, Strasse, PLZ, Ort und Geburtsdatum sind Pflichtfelder. Bitte Daten korrigieren.")
            db.Dispose()
            Exit Sub
        End If

        befehl = db.Get_Option(9999, True)
        ' A backslash is appended to the folder from option 9998, and the file is named after the
        ' patient number, e.g. patient 1234 gives 1234.ini in that folder. OpenMode.Output
        ' overwrites an existing file of that name.
        pfad = db.Get_Option(9998, True) & "\"
        datei = pfad & Me.PatientNr.ToString & ".ini"
        FileOpen(1, datei, OpenMode.Output)
        PrintLine(1, "[Patient]")
        PrintLine(1, "PVS=DPM")
        PrintLine(1, "BVS=VixWinPRO_Imaging")
        PrintLine(1, "PATID=" & Me.PatientNr.ToString)
        PrintLine(1, "LASTNAME=" & db.dsDaten.Tables(0).Rows(0).Item("name").ToString)
        PrintLine(1, "FIRSTNAME=" & db.dsDaten.Tables(0).Rows(0).Item("vorname").ToString)
        ' The birth date is written as yyyyMMdd, e.g. 5 March 1980 becomes 19800305.
        PrintLine(1, "BIRTYDAY=" & Format(db.dsDaten.Tables(0).Rows(0).Item("gebdat"), "yyyyMMdd"))
        ' A geschlecht of 1 is written as F; any other value, an empty one included, as M.
        If db.dsDaten.Tables(0).Rows(0).Item("geschlecht").ToString = "1" Then
            PrintLine(1, "SEX=F")
        Else
            PrintLine(1, "SEX=M")
        End If

        PrintLine(1, "STREET=" & db.dsDaten.Tables(0).Rows(0).Item("strasse").ToString)
        PrintLine(1, "CITY=" & db.dsDaten.Tables(0).Rows(0).Item("Ort").ToString)
        PrintLine(1, "ZIP=" & db.dsDaten.Tables(0).Rows(0).Item("plz").ToString)
        PrintLine(1, "READY=0")
        PrintLine(1, "ERRORLEVEL=0")
        PrintLine(1, "ERRORTEXT=0")
        FileClose(1)
        db.Dispose()

        Try

            ' A failing program start is reported, and the written file is left in place.
            Process.Start(befehl, datei)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try

    End Sub
    Private Sub btnVTX_Click(sender As Object, e As EventArgs) Handles btnVTX.Click
        ' The second VTX button runs the toolbar button's handler.
        tsbtnVTX_Click(sender, e)
    End Sub
#End Region

    ''' <summary>
    ''' Centres Label1 on the form with an 8 pixel offset, e.g. Width 800 and label width 200 give
    ''' Left = 400 - 8 - 100 = 292. The journal is redrawn on every resize.
    ''' </summary>
    Private Sub Patient_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' Labe1.Width gibt es noch nicht beim ersten Laden => löst Fehler aus
        Me.Label1.Left = Me.Width / 2 - 8 - Label1.Width / 2
        Me.Krankengeschichte1.Refresh_KG()
    End Sub

    Private Sub ToolStrip1_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles ToolStrip1.ItemClicked

    End Sub

    Private Sub Patient_TextChanged(sender As Object, e As EventArgs) Handles Me.TextChanged
        Create_temp_form()
    End Sub

    Public Function Create_temp_form()
        Return Nothing
    End Function

    Private Sub tstxtsuche_Click(sender As Object, e As EventArgs) Handles tstxtsuche.Click

    End Sub

    Private Sub Finanzen1_Load(sender As Object, e As EventArgs) Handles Finanzen1.Load

    End Sub

End Class
