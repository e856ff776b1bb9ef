Imports System.IO
Imports System.ComponentModel
Public Class frmMain
    Dim sec As DPMSecurity
    WithEvents evh As Generic_Event_Handler = Globals.EVH
    ''' <summary>
    ''' Closing goes through frmMain_Closing, so open documents in Filemanagement can still cancel
    ''' the exit.
    ''' </summary>
    Private Sub BeendenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BeendenToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub StammdatenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StammdatenToolStripMenuItem.Click

    End Sub

    ''' <summary>
    ''' Reads the table name straight from the new selector; an empty name ends the handler before
    ''' any column data is generated.
    ''' </summary>
    Private Sub SpaltentitelToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SpaltentitelToolStripMenuItem.Click
        Dim frm As New frmSysadminTableSelector
        Dim selectedtable As String = frm.Tablename

        If selectedtable = "" Then
            Exit Sub
        End If

        Dim db As New clsDB
        db.Generate_SpaltenData(selectedtable)
    End Sub

    Private Sub StammdatenToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles StammdatenToolStripMenuItem1.Click
        Dim frm As New frmStammdaten
        frm.MdiParent = Me
        frm.Show()
    End Sub


    ''' <summary>
    ''' Attached to the DotNetBar localization event in frmMain_Load. It supplies German captions
    ''' for the calendar's today and clear buttons and sets Handled for every key it receives,
    ''' including keys it leaves untranslated.
    ''' </summary>
    Private Sub LocalizeString(sender As Object, e As DevComponents.DotNetBar.LocalizeEventArgs)
        If e.Key = "monthcalendar_todaybutton" Then
            e.LocalizedValue = "Heute"
        End If

        If e.Key = "monthcalendar_clearbutton" Then
            e.LocalizedValue = "Löschen"
        End If
        e.Handled = True
    End Sub
    ''' <summary>
    ''' Walks the control tree depth-first and hides every control whose Name matches, at any
    ''' nesting depth. Children are searched even when their parent was just hidden.
    ''' </summary>
    Private Sub ProcessControls(ctrlContainer As Control, ctrlname As String)
        For Each ctrl As Control In ctrlContainer.Controls
            If ctrl.Name = ctrlname Then
                ctrl.Visible = False
            End If

            If ctrl.HasChildren = True Then
                ProcessControls(ctrl, ctrlname)
            End If
        Next
    End Sub
    Private Sub frmMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Datei › Datenbank wechseln runs this again: the handler is attached once only.
        RemoveHandler DevComponents.DotNetBar.LocalizationKeys.LocalizeString, AddressOf LocalizeString
        AddHandler DevComponents.DotNetBar.LocalizationKeys.LocalizeString, AddressOf LocalizeString

        ' With no command-line argument, argarray(1) throws; the empty Catch below swallows that,
        ' so a normal start carries on to the license check.
        Dim argarray As String() = System.Environment.GetCommandLineArgs
        Try
            ' Demo start: it switches to the demo connection and folders, loads column metadata,
            ' sets ActUser to 1, opens the dmstest form and returns. This skips the license,
            ' database dialog and login steps.
            If argarray(1) = "dmstest" Then
                My.Settings.TempPath = Application.StartupPath & "\Demo\"
                My.Settings.DocArchivPath = Application.StartupPath & "\Demo"
                My.Settings.ConnectionString = My.Settings.DemoConnectionString

                Dim dbDemo As New clsDB
                dbDemo.Get_Spaltendata()
                Spaltendaten = dbDemo.dsDaten.Tables(0)
                ActUser = 1

                Dim form As New dmstest
                form.MdiParent = Me
                form.Show()
                Exit Sub
            ElseIf argarray(1) = "PADM" Then
                My.Settings.SoftwareType = "PADM"
            End If
        Catch
        End Try
        ' SoftwareType may have been set just above from the PADM argument, so this relabel must
        ' come after the argument handling.
        If My.Settings.SoftwareType = "PADM" Then
            TarifToolStripMenuItem.Text = "Artikel"
        End If
        License.Read_LicenseFile(Application.StartupPath + "\keyfile.key")

        ' In demo mode the expiry date is pushed 30 days ahead. The expiry check below therefore
        ' passes, and DateDiff yields 30, so no warning appears.
        If License.DemoMode = True Then

            Dim frmdemo As New frmDemoMode("")
            frmdemo.ShowDialog()
            My.Settings.TempPath = Application.StartupPath & "\Demo"
            My.Settings.DocArchivPath = Application.StartupPath & "\Demo"
            License.Gueltigbis = Now.AddDays(30)
        End If

        ' An expired license closes the form and ends the application before any database work is
        ' done.
        If License.Gueltigbis < Now Then
            MsgBox("Ihre Lizenz ist abgelaufen. Sie können diese erneuern.")
            Me.Close()
            Application.Exit()
            Exit Sub
        End If

        ' Counts whole days from now to the expiry date. With expiry 10 days away, diff is 10 and
        ' the warning says "noch 10 Tage".
        Dim diff As Integer = DateDiff(DateInterval.Day, Now, License.Gueltigbis)
        If diff < 15 Then
            MsgBox("Achtung. Ihre Lizenz ist noch " & diff.ToString & " Tage gültig. Erneuern Sie diese rechtzeitig.", MsgBoxStyle.Information)

        End If


        Mainwindow = Me


        ' A False result means the user cancelled the connection dialog; End then stops the
        ' process at once.
        If check_db_connection() = False Then
            MsgBox("Die Datenbank konnte nicht gefunden werden. Die Anwendung wird geschlossen.", MsgBoxStyle.Exclamation)
            Application.Exit()
            End
        End If
        Dim dbOption As New clsDB
        ' Option 40000 is compared after UCase, so "true" and "TRUE" both switch to
        ' project-billing mode with relabelled menus.
        If UCase(dbOption.Get_Option(40000, True)) = "TRUE" Then
            Applicationtype = ApplicationTypes.Projektabrechnung
            Globals.Productname = "Projekt Administration"
            PatientToolStripMenuItem.Text = "Kunden"
            FirmenToolStripMenuItem.Visible = False

        End If
        dbOption.Dispose()

        Dim dbSpalten As New clsDB

        ' Column metadata is reloaded after the connection is chosen, because check_db_connection
        ' may have cleared Spaltendaten for a new database.
        dbSpalten.Get_Spaltendata()
        Spaltendaten = dbSpalten.dsDaten.Tables(0)
        ' If the user check succeeds, the Patient form opens without a login dialog. Otherwise
        ' ActUser is set to -99 before the login dialog, and Abort from that dialog exits.
        If frmLogin.Check_User Then
            PatientToolStripMenuItem_Click(sender, e)
        Else

            Try
            Catch
            End Try

            ActUser = -99
            Dim frmLogin As New frmLogin
            frmLogin.ShowDialog()
            If frmLogin.DialogResult = DialogResult.Abort Then
                Application.Exit()
                Me.Close()
                Exit Sub
            End If
            PatientToolStripMenuItem_Click(sender, e)

        End If
        Label1.Text = Databasename
        ' Keeps the database-name label 100 pixels from the right edge; frmMain_Resize repeats
        ' this calculation.
        Label1.Left = Me.Width - 100 - Label1.Width
        Me.Text = My.Settings.SoftwareType & " - " & Databasename

        Refresh_Printerconfig()

        FinanzenToolStripMenuItem.Visible = True
        AuswertungenToolStripMenuItem.Visible = True
        StammdatenToolStripMenuItem.Visible = True
        Check_Tempdir()

        ' Internal lookup tables are dropped so they refill from the current database.
        IntTables.Inttables.Tables.Clear()

        Dim db As New clsDB
        MailClient = db.Get_Option(9805, True)
        ' Options 9100 and 9102 are compared case-insensitively through UCase.
        Hide_Gueltig_bis = UCase(db.Get_Option(9100, True)) = "TRUE"
        MenuString = db.Get_Option(9101, True)
        Recall_nach_Abschluss = UCase(db.Get_Option(9102, True)) = "TRUE"

        Globals.sec = New DPMSecurity

        ' Form-level security is applied only when option 60020 is TRUE. A fresh DPMSecurity is
        ' still created on every load, because AbmeldenToolStripMenuItem_Click uses Globals.sec.
        If UCase(db.Get_Option(60020, True)) = "TRUE" Then
            UseSecurityObjects = True
            Globals.sec.Set_Form_Security(Me)
        End If
        ' This comparison is case-sensitive, so only the exact text "True" shows the Mobile menu;
        ' the same holds for option 70010 below.
        If db.Get_Option(100000, True) = "True" Then
            MobileToolStripMenuItem.Visible = True
        Else
            MobileToolStripMenuItem.Visible = False
        End If

        User_Lagerbestand = db.Get_Option(70010, True) = "True"
        If License.DMS = False Then
            DokumenteToolStripMenuItem.Visible = False
        End If

        db = Nothing
    End Sub

    ''' <summary>
    ''' Creates every folder level of TempPath from the drive downwards. TempPath must contain at
    ''' least one backslash, or teile(1) is out of range. For example, "C:\Temp\DPM\" splits into
    ''' C:, Temp, DPM and an empty part, so C:\Temp and then C:\Temp\DPM are created.
    ''' </summary>
    Public Sub Check_Tempdir()
        Dim teile As String() = My.Settings.TempPath.Split("\")

        Dim dirname As String = teile(0) + "\" + teile(1)
        If Not Directory.Exists(dirname) Then
            Directory.CreateDirectory(dirname)
        End If

        If teile.Length > 2 Then
            For i As Integer = 2 To teile.Length - 1
                dirname = dirname + "\" + teile(i)
                If Not Directory.Exists(dirname) Then
                    Directory.CreateDirectory(dirname)
                End If
            Next
        End If
        For i As Integer = 2 To teile.Length - 2

        Next
        ' Ensures the full TempPath exists even when it was given without a trailing separator.
        If Not Directory.Exists(My.Settings.TempPath) Then
            Directory.CreateDirectory(My.Settings.TempPath)
        End If

        'tempdateien löschen die älter als 4 tage sind
        Delete_Files(My.Settings.TempPath, 4)
        ' The DMS preview folder is read from row 6 of dms_settings, third column, and every file
        ' in it is removed (interval -1). A missing row or folder is swallowed by the empty Catch.
        Try
            If License.DMS Then
                Dim db As New clsDB
                db.Get_Tabledata("dms", "", "Select * from dms_settings where nreintrag=6", "", False, Nothing)
                Delete_Files(db.dsDaten.Tables(0).Rows(0)(2), -1)
            End If
        Catch

        End Try
    End Sub

    ''' <summary>
    ''' Deletes the top-level files in path whose age in whole days, counted from midnight of their
    ''' creation date, is at least intervall. A file created 4 calendar days ago qualifies for 4 at
    ''' any time of day. Any exception ends the loop, so files after a failing one are left in
    ''' place.
    ''' </summary>
    Public Sub Delete_Files(path As String, intervall As Integer)
        Try
            Dim tempfiles As String() = Directory.GetFiles(path)
            For Each tempfile As String In tempfiles
                Dim fi As New FileInfo(tempfile)
                Dim ts As TimeSpan = DateTime.Now.Subtract(fi.CreationTime.Date)
                If ts.Days >= intervall Then
                    System.IO.File.Delete(tempfile)
                End If

            Next
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Fills the combo box with an empty first entry followed by each file name in the
    ''' PrinterConfig folder under the report directory. GetFiles throws if that folder does not
    ''' exist.
    ''' </summary>
    Public Sub Refresh_Printerconfig()

        cbboxPrinterConfig.Items.Clear()

        Dim myPath As String = Application.StartupPath & "\" & Auswertungsverzeichnis & "\PrinterConfig"

        Dim di As New System.IO.DirectoryInfo(myPath)
        cbboxPrinterConfig.Items.Clear()
        cbboxPrinterConfig.Items.Add("")
        Dim fi As System.IO.FileInfo

        For Each fi In di.GetFiles
            cbboxPrinterConfig.Items.Add(fi.Name)
        Next
    End Sub
    ''' <summary>
    ''' Without Connectionstrings.cfg, the current ConnectionString is kept and True is returned.
    ''' With the file, the user picks a connection; on OK the cached column data, SQL statements,
    ''' internal tables and places are cleared so no data from a previous database remains.
    ''' </summary>
    Public Function check_db_connection() As Boolean
        If System.IO.File.Exists(Application.StartupPath + "\Connectionstrings.cfg") Then

            Dim frm As New frmDBConnection
            frm.BringToFront()
            frm.ShowDialog()
            If frm.DialogResult = DialogResult.OK Then
                My.Settings.ConnectionString = frm.Connectionstring
                Spaltendaten.Clear()
                SQLStatements.Clear()
                IntTables.Inttables.Tables.Clear()
                IntTables.orte.Clear()
                Return True
            Else
                Return False
            End If
        End If
        Return True
    End Function
    ''' <summary>
    ''' After showing the form, tsbtnfirst_Click is called to load the first record. The wait cursor
    ''' covers that load.
    ''' </summary>
    Private Sub PatientToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PatientToolStripMenuItem.Click

        Me.Cursor = Cursors.WaitCursor
        Dim frm As New Patient
        frm.MdiParent = Me
        frm.Show()
        frm.tsbtnfirst_Click(sender, e)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub AuswertungenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AuswertungenToolStripMenuItem.Click
        Dim frm As New frmAuswertung
        frm.MdiParent = Me
        frm.Show()
    End Sub

    Private Sub PruefzifferToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PruefzifferToolStripMenuItem.Click

        Dim val As String = InputBox("Zahl")
        MsgBox(Pruefziffer(val))
    End Sub

    ''' <summary>
    ''' Computes one check digit with a 10×10 table. Row 0 is the listed digit sequence, and each
    ''' later row is the previous one rotated left by one digit. Each input digit selects a row, the
    ''' running carry U selects the column, and the final U is mapped through aDigit. For "1": U =
    ''' aMatrix(1,0) = 9, and aDigit(9) = 1. Str adds a leading space to non-negative numbers, so
    ''' the result is " 1".
    ''' </summary>
    Public Function Pruefziffer(ByVal zahl As String) As String
        ' Matrix generieren
        Dim aMatrix(0 To 9, 0 To 9) As Integer
        Dim i As Long
        Dim j As Long
        Dim Sic As String
        Dim Old As String

        Sic = "0,9,4,6,8,2,7,1,3,5"
        Old = Sic
        ' Each pass copies the current sequence into row i, then moves its first digit to the end
        ' for the next row.
        For i = 0 To 9
            For j = 0 To 9
                aMatrix(i, j) = CInt(Mid$(Old, j * 2 + 1, 1))
            Next j
            Sic = Strings.Left(Old, 1)
            Old = Strings.Right(Old, Len(Old) - 2)
            Old = Old & "," & Sic
        Next i
        ' Prüfziffer ausrechnen
        Dim aDigit(0 To 9) As Integer
        aDigit(0) = 0
        aDigit(1) = 9
        aDigit(2) = 8
        aDigit(3) = 7
        aDigit(4) = 6
        aDigit(5) = 5
        aDigit(6) = 4
        aDigit(7) = 3
        aDigit(8) = 2
        aDigit(9) = 1
        Dim U As Integer
        Dim lZahl As Integer
        Dim lAnzahl As Integer

        lAnzahl = 0
        U = 0
        lZahl = Len(zahl)
        For i = 1 To lZahl
            ' Val yields 0 for a non-digit character, so letters act as 0. An empty input leaves U
            ' at 0, which gives " 0".
            j = Val(Mid$(zahl, i, 1))
            U = aMatrix(j, U)
        Next i
        Pruefziffer = Str(aDigit(U))
    End Function

    Private Sub RechnungenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RechnungenToolStripMenuItem.Click
        Dim frm As New frmFakturierung
        frm.MdiParent = Me
        frm.Show()
    End Sub

    Private Sub AuswertungenToolStripMenuItem1_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub FirmenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FirmenToolStripMenuItem.Click

        Dim frm As New frmFirma
        frm.MdiParent = Me
        frm.Show()
    End Sub

    Private Sub DruckerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DruckerToolStripMenuItem.Click
        Dim frm As New frmPrinterselect
        frm.MdiParent = Me
        frm.Show()
    End Sub

    Private Sub ZahlungsdateiVerarbeitenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ZahlungsdateiVerarbeitenToolStripMenuItem.Click

        Dim frm As New frmZahlung
        frm.MdiParent = Me
        frm.Show()
    End Sub

    Private Sub AuswertungenToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles AuswertungenToolStripMenuItem2.Click
        Dim frm As New frmAuswertung

        frm.MdiParent = Me
        frm.Show()
    End Sub

    ''' <summary>
    ''' After confirmation, the login dialog is shown again and again until the global LoggedIn
    ''' becomes True. The menu is then reset, and security is reapplied before four admin items are
    ''' hidden.
    ''' </summary>
    Private Sub AbmeldenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AbmeldenToolStripMenuItem.Click
        If MsgBox("Möchten Sie sich abmelden?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            LoggedIn = False

            Do Until LoggedIn = True
                Dim frm As New frmLogin
                frm.ShowDialog()
            Loop
            Globals.sec.Reset_Mainmenu(Me)
            Globals.sec.Set_Form_Security(Me)
            DruckerToolStripMenuItem.Visible = False
            EncryptToolStripMenuItem.Visible = False
            SepaToolStripMenuItem.Visible = False
            AgendaToolStripMenuItem.Visible = False


        End If
    End Sub

    ''' <summary>
    ''' Encrypts six address columns of every Privat row with encryptkey and writes them back.
    ''' Running it again encrypts text that is already encrypted.
    ''' </summary>
    Private Sub EncryptToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EncryptToolStripMenuItem.Click
        Dim db As New clsDB
        db.Get_Tabledata("Privat", "", "", "", False, Nothing)
        For Each row As DataRow In db.dsDaten.Tables(0).Rows
            row("Name") = Crypto.EncryptText(row("Name").ToString, encryptkey)
            row("Vorname") = Crypto.EncryptText(row("Vorname").ToString, encryptkey)
            row("Strasse") = Crypto.EncryptText(row("Strasse").ToString, encryptkey)
            row("PLZ") = Crypto.EncryptText(row("PLZ").ToString, encryptkey)
            row("Ort") = Crypto.EncryptText(row("Ort").ToString, encryptkey)
            row("Telp") = Crypto.EncryptText(row("Telp").ToString, encryptkey)
        Next
        db.Update_Data()
    End Sub

    ''' <summary>
    ''' Closing the MDI children first means no open form keeps working against the old connection
    ''' when frmMain_Load re-runs.
    ''' </summary>
    Private Sub ToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem3.Click

        For Each frm As Form In Me.MdiChildren
            frm.Close()
        Next
        frmMain_Load(sender, e)
    End Sub

    Private Sub SepaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SepaToolStripMenuItem.Click
    End Sub

    ''' <summary>
    ''' Builds the profile path from the PrinterConfig folder and the selected file name. The empty
    ''' first entry gives just the folder path.
    ''' </summary>
    Private Sub cbboxPrinterConfig_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbboxPrinterConfig.SelectedIndexChanged
        If MsgBox("Druckereinstellungen anpassen?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Dim pt As String = Application.StartupPath & "\" & Auswertungsverzeichnis & "\PrinterConfig\" & cbboxPrinterConfig.Text
            frmAuswertungen.Change_Profile(pt)

        End If
    End Sub

    ''' <summary>
    ''' evh is bound to the shared Globals.EVH instance, so any form raising Refresh_PrinterConfig
    ''' reloads this combo box.
    ''' </summary>
    Private Sub evh_Refresh_PrinterConfig() Handles evh.Refresh_PrinterConfig
        Refresh_Printerconfig()
    End Sub

    Private Sub SecurityObjekgeToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub MahnungenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MahnungenToolStripMenuItem.Click
        Dim frm As New Mahnungen
        frm.MdiParent = Me
        frm.Show()
    End Sub

    Private Sub frmMain_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        Label1.Left = Me.Width - 100 - Label1.Width
    End Sub

    Private Sub SuchenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SuchenToolStripMenuItem.Click
        Dim frm As New frmSuche
        frm.MdiParent = Me
        frm.Show()
    End Sub

    Private Sub RechnungskopienToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RechnungskopienToolStripMenuItem.Click
        Dim frm As New frmRechnungskopien
        frm.MdiParent = Me
        frm.Show()
    End Sub

    Private Sub CAMT054ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CAMT054ToolStripMenuItem.Click

    End Sub

    Private Sub AgendaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AgendaToolStripMenuItem.Click
        Dim frm As New frmAgenda
        frm.MdiParent = Me
        frm.Show()
    End Sub

    Private Sub ÜberDPMToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ÜberDPMToolStripMenuItem.Click
        If Applicationtype = ApplicationTypes.Projektabrechnung Then
            Dim form As New frmDemoMode("Über PADM")
            form.ShowDialog()
        Else
            Dim form As New frmDemoMode("Über DPM")
            form.ShowDialog()
        End If

    End Sub

    ''' <summary>
    ''' Documents still tracked in Filemanagement.Filecollection trigger a confirmation; answering
    ''' No cancels the close.
    ''' </summary>
    Private Sub frmMain_Closing(sender As Object, e As CancelEventArgs) Handles MyBase.Closing
        If Filemanagement.Filecollection.Count > 0 Then
            If MsgBox("Sie haben noch Dokumente, welche in Bearbeitung sind. Programm trotzdem beenden?", vbYesNo + vbQuestion) = vbNo Then
                e.Cancel = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' The backup and restore work is done entirely by clsDB using the chosen .bak path.
    ''' </summary>
    Private Sub DatenbankSicherungErstellenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DatenbankSicherungErstellenToolStripMenuItem.Click
        SaveFileDialog1.Filter = "Datenbank-Sicherungen (*.bak)|*.bak"

        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            Dim db As New clsDB
            db.SaveDatabase(SaveFileDialog1.FileName)
        End If

    End Sub

    Private Sub DatenbankSicherungZurückladenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DatenbankSicherungZurückladenToolStripMenuItem.Click
        If MsgBox("Sind Sie sicher, dass Sie einen gespeicherten Datenbestand wieder herstellen möchten?", vbYesNo + vbQuestion) = vbYes Then
            OpenFileDialog1.Filter = "Datenbank-Sicherungen (*.bak)|*.bak"
            If OpenFileDialog1.ShowDialog = DialogResult.OK Then

                Dim db As New clsDB
                db.RestoreDatabase(OpenFileDialog1.FileName)

            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs sqlbackup.cmd from the program folder without waiting for it to finish.
    ''' </summary>
    Private Sub DatenbankSicherungErstellenToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles DatenbankSicherungErstellenToolStripMenuItem1.Click
        Shell(Application.StartupPath + "\sqlbackup.cmd", AppWinStyle.NormalFocus)
    End Sub

    ''' <summary>
    ''' PreViewDir is looked up once from the same dms_settings row as in Check_Tempdir, then cached
    ''' and created if missing. Each file is deleted in its own Try, so locked files are skipped
    ''' while the rest are still removed.
    ''' </summary>
    Private Sub TemporäreVorschaudateienLöschenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TemporäreVorschaudateienLöschenToolStripMenuItem.Click
        If PreViewDir = "" Then
            Dim db As New clsDB
            db.Get_Tabledata("dms", "", "Select * from dms_Settings where nreintrag=6", "", False, Nothing)
            PreViewDir = db.dsDaten.Tables(0).Rows(0)(2)


            If Not IO.Directory.Exists(PreViewDir) Then
                System.IO.Directory.CreateDirectory(PreViewDir)
            End If

        End If



        Try
            Dim arrFileNames() As String = System.IO.Directory.GetFiles(PreViewDir, "*.*", IO.SearchOption.TopDirectoryOnly)

            For Each fileName As String In arrFileNames
                Try
                    System.IO.File.Delete(fileName)
                Catch
                End Try

            Next

        Catch
        End Try

    End Sub

    Private Sub SQLScriptAusführenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SQLScriptAusführenToolStripMenuItem.Click
        Dim frm As New frmSQLCript
        frm.MdiParent = Me
        frm.Show()
    End Sub

    Private Sub frmMain_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
    End Sub


    ''' <summary>
    ''' Forces internal lookup tables to be rebuilt on their next use.
    ''' </summary>
    Private Sub InterneTabellenLöschenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InterneTabellenLöschenToolStripMenuItem.Click
        IntTables.Inttables.Tables.Clear()
    End Sub

    Private Sub ProgrammEinstellungenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ProgrammEinstellungenToolStripMenuItem.Click
        Dim frm As New frmProgrammeinstellungen
        frm.MdiParent = Me
        frm.Show()
    End Sub

    Private Sub SpaltentitelToolStripMenuItem_Click_1(sender As Object, e As EventArgs)

    End Sub

    Private Sub FormulareToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FormulareToolStripMenuItem.Click
        Dim frm As New frmAuswertungen
        frm.MdiParent = Me
        frm.Show()
    End Sub

    Private Sub SecurityObjekteToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Offers the main form and every MDI child by name. For each name selected, it collects the
    ''' control listing only when the dialog returned OK; children sharing a name are all listed.
    ''' The text editor opens even when the result is empty.
    ''' </summary>
    Private Sub ObjektListerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ObjektListerToolStripMenuItem.Click
        Dim frm As New frmFormSelector
        frm.ListForms.Items.Clear()
        frm.ListForms.Items.Add(Me.Name)
        For Each chldfrm As Form In Me.MdiChildren
            frm.ListForms.Items.Add(chldfrm.Name)
        Next

        frm.ShowDialog()

        Dim security As New DPMSecurity
        Dim result As String = ""
        For Each item In frm.ListForms.SelectedItems
            If item = Me.Name Then
                Select Case frm.DialogResult
                    Case Windows.Forms.DialogResult.OK
                        result &= security.List_Form_Controls(Me)
                    Case Else
                End Select

            Else
                For Each chldfrm As Form In Me.MdiChildren
                    If chldfrm.Name = item Then
                        Select Case frm.DialogResult
                            Case Windows.Forms.DialogResult.OK
                                result &= security.List_Form_Controls(chldfrm)
                            Case Else
                        End Select

                    End If
                Next
            End If
        Next
        Dim frmtexteditor As New frmTexteditor
        frmtexteditor.TextBox1.Text = result

        frmtexteditor.Show()

    End Sub

    ''' <summary>
    ''' The four settings entries open the same form on different tabs: Tarif 0, Konto 1, Mailtexte
    ''' 2 and general settings 3. The tab is selected before Show.
    ''' </summary>
    Private Sub TarifToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TarifToolStripMenuItem.Click
        Dim frm As New frmProgrammeinstellungen
        frm.MdiParent = Me
        frm.TabControl1.SelectTab(0)
        frm.Show()
    End Sub

    Private Sub MailtexteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MailtexteToolStripMenuItem.Click
        Dim frm As New frmProgrammeinstellungen
        frm.MdiParent = Me
        frm.TabControl1.SelectTab(2)
        frm.Show()
    End Sub

    Private Sub AllgEinstellungenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AllgEinstellungenToolStripMenuItem.Click
        Dim frm As New frmProgrammeinstellungen
        frm.MdiParent = Me
        frm.TabControl1.SelectTab(3)
        frm.Show()
    End Sub

    Private Sub KontoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KontoToolStripMenuItem.Click
        Dim frm As New frmProgrammeinstellungen
        frm.MdiParent = Me
        frm.TabControl1.SelectTab(1)
        frm.Show()
    End Sub

    ''' <summary>
    ''' Delegates the transfer of the customer master data entirely to clsMobile.
    ''' </summary>
    Private Sub KundendatenTransferierenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KundendatenTransferierenToolStripMenuItem.Click
        Dim db As New clsMobile
        db.Transfer_Patientenstamm()
    End Sub

    Private Sub DokumenteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DokumenteToolStripMenuItem.Click
        Dim frm As New frmDokumentList
        frm.MdiParent = Me
        frm.Show()
    End Sub

    ''' <summary>
    ''' Opens frmrtf as a standalone window rather than an MDI child.
    ''' </summary>
    Private Sub TestToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TestToolStripMenuItem.Click
        Dim frm As New frmrtf
        frm.Show()
    End Sub
End Class
