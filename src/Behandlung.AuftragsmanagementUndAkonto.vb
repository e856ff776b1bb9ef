' Handles the order-management and akonto menus and toolbars of the treatment control. Order items
' close a treatment, print or mail invoices and reminders, or pass a numeric mode to
' Behandungdetail1.Vorschau_Offerte; the numbered ToolStripMenuItemNN handlers only forward to a
' named handler, so behaviour changes belong in the named one. Order actions key on
' treebehandlungen.SelectedNode.Tag, and reminders key on the first ten characters of
' Behandungdetail1.txtrgnummer. The akonto grid c1akonto is refilled by load_data; its handlers
' read the grid's current row and set the shared akontobuchung, akontoid and akontovorschau fields
' around Sofortrechnung calls.
Partial Public Class Behandlung
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Passes True as the second argument of Behandlung_Abschliessen, where the next handler passes
    ''' False. Both need a selected tree node with a Tag; with no selection the call throws, since
    ''' there is no Try.
    ''' </summary>
    Private Sub AbschlussMitRecallAnzeigeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AbschlussMitRecallAnzeigeToolStripMenuItem.Click
        Behandlung_Abschliessen(treebehandlungen.SelectedNode.Tag.ToString, True)
    End Sub

    Private Sub AbshlussOhneRecallAnzeigeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AbshlussOhneRecallAnzeigeToolStripMenuItem.Click
        Behandlung_Abschliessen(treebehandlungen.SelectedNode.Tag.ToString, False)
    End Sub
    ''' <summary>
    ''' Copies the invoice of the selected node through rg_Funktionen.Rechnungskopie; like the
    ''' closing handlers, it throws when no node is selected.
    ''' </summary>
    Private Sub AlsPDFPerMailToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AlsPDFPerMailToolStripMenuItem.Click
        rg_Funktionen.Rechnungskopie(treebehandlungen.SelectedNode.Tag.ToString, False, True, True)
    End Sub
    ''' <summary>
    ''' Runs in a fixed order: close first, then produce the immediate invoice from the state
    ''' closing left behind, then Do_Show_Recall. The next two handlers follow the same three steps
    ''' and differ only in the output step (print, PDF).
    ''' </summary>
    Private Sub AbschlussUndSofortrechnungAlsOutlookMailToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AbschlussUndSofortrechnungAlsOutlookMailToolStripMenuItem.Click
        BehandlungabschliessenToolStripMenuItem1_Click(sender, e)
        AlsMailToolStripMenuItem_Click(sender, e)
        Do_Show_Recall()
    End Sub
    Private Sub AbschlussUndSofortrechnungToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AbschlussUndSofortrechnungToolStripMenuItem.Click
        BehandlungabschliessenToolStripMenuItem1_Click(sender, e)
        SofortRechnungDruckenToolStripMenuItem_Click(sender, e)
        Do_Show_Recall()
    End Sub
    Private Sub AbschlussUndSofortrechungAlsPDFToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AbschlussUndSofortrechungAlsPDFToolStripMenuItem.Click
        BehandlungabschliessenToolStripMenuItem1_Click(sender, e)
        AlsPdfToolStripMenuItem1_Click(sender, e)
        Do_Show_Recall()
    End Sub
    ''' <summary>
    ''' Makes the same call as the Mit-Recall handler above, with True as the second argument.
    ''' </summary>
    Private Sub AbschlussUndVerbuchenOhneRGQuittungToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AbschlussUndVerbuchenOhneRGQuittungToolStripMenuItem.Click
        Behandlung_Abschliessen(treebehandlungen.SelectedNode.Tag.ToString, True)
    End Sub

    ''' <summary>
    ''' One handler serves three menu items; the clicked one picks reminder level 1, 2 or 3 for
    ''' Mahnung. Left keeps at most ten characters, so "1234567890-A" becomes "1234567890", and
    ''' shorter text is passed whole.
    ''' </summary>
    Private Sub ErsteMahnungDruckenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ErsteMahnungDruckenToolStripMenuItem.Click, ZweiteMahnungDruckenToolStripMenuItem.Click, LetzteMahnungDruckenToolStripMenuItem.Click
        Try
            ' The branch is chosen by the sender's Name at run time, so each Case string must
            ' match a menu item's Name exactly. A renamed item matches no Case and does nothing;
            ' a failing reminder is reported.
            Select Case sender.name
                Case "ErsteMahnungDruckenToolStripMenuItem"
                    Dim J As String = Microsoft.VisualBasic.Left(Me.Behandungdetail1.txtrgnummer.Text, 10)
                    rg_Funktionen.Mahnung(J, 1, False, False, False, False)
                Case "ZweiteMahnungDruckenToolStripMenuItem"
                    Dim J As String = Microsoft.VisualBasic.Left(Me.Behandungdetail1.txtrgnummer.Text, 10)
                    rg_Funktionen.Mahnung(J, 2, False, False, False, False)
                Case "LetzteMahnungDruckenToolStripMenuItem"
                    Dim J As String = Microsoft.VisualBasic.Left(Me.Behandungdetail1.txtrgnummer.Text, 10)
                    rg_Funktionen.Mahnung(J, 3, False, False, False, False)
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' This and the following tsam and ToolStripMenuItemNN handlers pass the original sender and e
    ''' on unchanged. The enabled and visible states of items 10, 17, 18, 19 and 24 are set in
    ''' ctxMenuAuftragsamanagement_Opening.
    ''' </summary>
    Private Sub tsamnew_Click(sender As Object, e As EventArgs) Handles tsamnew.Click
        NeueBehandlungToolStripMenuItem1_Click(sender, e)
    End Sub
    Private Sub tsamdelete_Click(sender As Object, e As EventArgs) Handles tsamdelete.Click

        BehandlungLöschenToolStripMenuItem1_Click(sender, e)
    End Sub
    Private Sub ToolStripMenuItem10_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem10.Click
        BehandlungabschliessenToolStripMenuItem1_Click(sender, e)
    End Sub

    Private Sub ToolStripMenuItem11_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem11.Click
        AbschlussMitRecallAnzeigeToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub ToolStripMenuItem12_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem12.Click
        AbshlussOhneRecallAnzeigeToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub ToolStripMenuItem13_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem13.Click
        AbschlussUndSofortrechnungToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub ToolStripMenuItem14_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem14.Click
        AbschlussUndSofortrechungAlsPDFToolStripMenuItem_Click(sender, e)

    End Sub

    Private Sub ToolStripMenuItem15_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem15.Click
        AbschlussUndSofortrechnungAlsOutlookMailToolStripMenuItem_Click(sender, e)

    End Sub

    Private Sub ToolStripMenuItem16_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem16.Click
        AbschlussUndVerbuchenOhneRGQuittungToolStripMenuItem_Click(sender, e)

    End Sub

    Private Sub ToolStripMenuItem17_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem17.Click
        BehandlungZurücksetzenToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub ToolStripMenuItem18_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem18.Click
        BehandlungKopierenToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub ToolStripMenuItem20_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem20.Click
        VorschauToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub ToolStripMenuItem21_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem21.Click
        EntwurfToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub ToolStripMenuItem22_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem22.Click

        AlsPdfToolStripMenuItem1_Click(sender, e)
    End Sub

    Private Sub ToolStripMenuItem23_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem23.Click
        AlsMailToolStripMenuItem_Click(sender, e)

    End Sub

    Private Sub ToolStripMenuItem25_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem25.Click
        AlsPDFToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub ToolStripMenuItem26_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem26.Click
        ÜberDruckerToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub ToolStripMenuItem27_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem27.Click
        AlsPDFPerMailToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub ToolStripMenuItem29_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem29.Click
        RechungKVVorschauToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub ToolStripMenuItem30_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem30.Click
        RechnungKVEntwurfToolStripMenuItem_Click(sender, e)
    End Sub

    ''' <summary>
    ''' The toolbar counterpart of the reminder menu handler, with Case strings matching the tsam
    ''' item names. ctxMenuAuftragsamanagement_Opening shows at most one of these three items, the
    ''' one matching the open reminder level.
    ''' </summary>
    Private Sub tsamerstemahnung_Click(sender As Object, e As EventArgs) Handles tsamerstemahnung.Click, tsamzweitemahnung.Click, tsamdrittemahnung.Click
        Try
            Select Case sender.name
                Case "tsamerstemahnung"
                    Dim J As String = Microsoft.VisualBasic.Left(Me.Behandungdetail1.txtrgnummer.Text, 10)
                    rg_Funktionen.Mahnung(J, 1, False, False, False, False)
                Case "tsamzweitemahnung"
                    Dim J As String = Microsoft.VisualBasic.Left(Me.Behandungdetail1.txtrgnummer.Text, 10)
                    rg_Funktionen.Mahnung(J, 2, False, False, False, False)
                Case "tsamdrittemahnung"
                    Dim J As String = Microsoft.VisualBasic.Left(Me.Behandungdetail1.txtrgnummer.Text, 10)
                    rg_Funktionen.Mahnung(J, 3, False, False, False, False)
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' Vorschau_Offerte modes come in three groups: 1–5, 11–15 and 21–25. In each group the ones
    ''' digit pairs with the same item kind: 1 Vorschau, 2 PDF, 3 PDF per mail, 4 Drucken, 5
    ''' Entwurf.
    ''' </summary>
    Private Sub VorschauToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles VorschauToolStripMenuItem1.Click
        Me.Behandungdetail1.Vorschau_Offerte(1)
    End Sub

    Private Sub OffertPDF_Click(sender As Object, e As EventArgs) Handles OffertPDF.Click
        Me.Behandungdetail1.Vorschau_Offerte(2)
    End Sub

    Private Sub PDFPerMailToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PDFPerMailToolStripMenuItem.Click
        Me.Behandungdetail1.Vorschau_Offerte(3)
    End Sub

    Private Sub DruckenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DruckenToolStripMenuItem.Click
        Me.Behandungdetail1.Vorschau_Offerte(4)
    End Sub

    ''' <summary>
    ''' Calls Sofortrechnung_normal directly. The Opening handler hides this item for statuses -11
    ''' and -13.
    ''' </summary>
    Private Sub ToolStripMenuItem19_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem19.Click
        Me.Behandungdetail1.Sofortrechnung_normal()
    End Sub

    Private Sub ToolStripMenuItem24_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem24.Click
        KopieErstellenToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub PDFToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PDFToolStripMenuItem.Click
        Me.Behandungdetail1.Vorschau_Offerte(12)
    End Sub

    Private Sub PDFPerMailToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles PDFPerMailToolStripMenuItem1.Click
        Me.Behandungdetail1.Vorschau_Offerte(13)
    End Sub

    Private Sub DruckenToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles DruckenToolStripMenuItem1.Click
        Me.Behandungdetail1.Vorschau_Offerte(14)
    End Sub

    Private Sub VorschauToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles VorschauToolStripMenuItem2.Click
        Me.Behandungdetail1.Vorschau_Offerte(11)
    End Sub

    Private Sub PDFToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles PDFToolStripMenuItem1.Click
        Me.Behandungdetail1.Vorschau_Offerte(22)
    End Sub

    Private Sub PDFPerMailToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles PDFPerMailToolStripMenuItem2.Click
        Me.Behandungdetail1.Vorschau_Offerte(23)
    End Sub

    Private Sub DruckenToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles DruckenToolStripMenuItem2.Click
        Me.Behandungdetail1.Vorschau_Offerte(24)
    End Sub

    Private Sub VorschauToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles VorschauToolStripMenuItem3.Click
        Me.Behandungdetail1.Vorschau_Offerte(21)
    End Sub



    ''' <summary>
    ''' The Entwurf handlers supply ones digit 5 for each group: 5, 15 and 25.
    ''' </summary>
    Private Sub EntwurfToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles EntwurfToolStripMenuItem1.Click
        Me.Behandungdetail1.Vorschau_Offerte(5)
    End Sub

    Private Sub EntwurfToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles EntwurfToolStripMenuItem2.Click
        Me.Behandungdetail1.Vorschau_Offerte(15)
    End Sub

    Private Sub EntwurfToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles EntwurfToolStripMenuItem3.Click
        Me.Behandungdetail1.Vorschau_Offerte(25)
    End Sub

    ''' <summary>
    ''' Reads the status from the parent's Tag, so a child node takes its parent's status. For a
    ''' root node, Parent is Nothing, reading its Tag throws, and the catch uses the node's own Tag
    ''' instead. A Tag that can't convert to Integer throws out of the catch, because that code is
    ''' not inside a Try.
    ''' </summary>
    Private Sub ctxMenuAuftragsamanagement_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ctxMenuAuftragsamanagement.Opening
        Dim intstatus As Integer

        Try
            intstatus = treebehandlungen.SelectedNode.Parent.Tag
        Catch ex As Exception
            intstatus = treebehandlungen.SelectedNode.Tag
        End Try
        ' Defaults are restored on every opening so the previous state does not carry over; the
        ' cases below then switch off what does not apply. Any status other than -11, -12 or -13
        ' keeps all the defaults.
        ToolStripMenuItem17.Enabled = True
        ToolStripMenuItem10.Enabled = True
        ToolStripMenuItem18.Enabled = True
        ToolStripMenuItem24.Enabled = True
        ToolStripMenuItem19.Visible = True
        ToolStripMenuItem10.Enabled = True
        ToolStripMenuItem10.Visible = True
        Select Case intstatus
            ' For -11: items 17 and 24 are disabled and 19 is hidden, while 10 and 18 stay usable.
            Case -11 'Offen
                ToolStripMenuItem17.Enabled = False
                ToolStripMenuItem10.Enabled = True
                ToolStripMenuItem18.Enabled = True
                ToolStripMenuItem24.Enabled = False
                ToolStripMenuItem19.Visible = False
            ' For -12: 18 and 24 are disabled, and 10 is hidden rather than disabled.
            Case -12
                ToolStripMenuItem17.Enabled = True
                ToolStripMenuItem10.Enabled = True
                ToolStripMenuItem18.Enabled = False
                ToolStripMenuItem24.Enabled = False
                ToolStripMenuItem19.Visible = True
                ToolStripMenuItem10.Visible = False

            ' For -13: only 19 and 10 change; 17, 18 and 24 keep their defaults.
            Case -13 'Abgeschlossen
                ToolStripMenuItem19.Visible = False
                ToolStripMenuItem10.Enabled = False
        End Select


        ' The three toolbar reminder items start hidden on every opening. For example, txtrgnummer
        ' "0000012345xyz" gives "0000012345", TryParse gives 12345, and the query filters
        ' nrfaktura=12345; a first row with Mahnstufe 2 then shows tsamzweitemahnung. Empty text,
        ' a non-numeric prefix, no rows, another Mahnstufe or any exception leaves all three
        ' hidden.
        tsamerstemahnung.Visible = False
        tsamzweitemahnung.Visible = False
        tsamdrittemahnung.Visible = False
        Try
            If Me.Behandungdetail1.txtrgnummer.Text <> "" Then
                Dim rgnummer As Long
                If Long.TryParse(Microsoft.VisualBasic.Left(Me.Behandungdetail1.txtrgnummer.Text, 10), rgnummer) Then
                    DB.Get_Tabledata("Mahnung", "", "Select * from View_Offene_Mahnungen where nrfaktura=" & rgnummer.ToString, "", False, Nothing)
                    If DB.dsDaten.Tables(0).Rows.Count > 0 Then
                        ' Only the first row's Mahnstufe is read; it is compared late-bound with
                        ' 1, 2 and 3.
                        Select Case DB.dsDaten.Tables(0).Rows(0)("Mahnstufe")
                            Case 1
                                ErsteMahnungDruckenToolStripMenuItem.Visible = True
                                tsamerstemahnung.Visible = True
                            Case 2
                                ZweiteMahnungDruckenToolStripMenuItem.Visible = True
                                tsamzweitemahnung.Visible = True
                            Case 3
                                LetzteMahnungDruckenToolStripMenuItem.Visible = True
                                tsamdrittemahnung.Visible = True
                        End Select
                    Else

                    End If
                End If
            End If
        Catch ex As Exception

        End Try


    End Sub
    ''' <summary>
    ''' Saves only when the dialog returns OK, and disposes the form on both paths. The new row
    ''' starts with nrfaktura 0, meaning not yet invoiced: load_data's total skips it, and
    ''' ctxmenuakonto_Opening keeps the invoice actions enabled for it.
    ''' </summary>
    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        Dim frmAkonto As New frmAkonto
        frmAkonto.ShowDialog()
        If frmAkonto.DialogResult = Windows.Forms.DialogResult.OK Then
            Dim dbakonto As New clsDB
            ' NewRow takes its columns from the table this query fills. Update_Data then writes
            ' the added row.
            dbakonto.Get_Tabledata("Akonto", "where id=-1", "", "", False, Nothing)
            Dim drnew As DataRow
            drnew = dbakonto.dsDaten.Tables(0).NewRow
            ' The treatment key comes from the selected node's Tag. With no selection this throws
            ' after the dialog has closed, and nothing is saved.
            drnew("nrbehandlung") = treebehandlungen.SelectedNode.Tag
            drnew("nrfaktura") = 0
            drnew("erstellt_am") = Now
            drnew("mutiert_am") = Now
            drnew("mutierer") = ActUser
            drnew("betrag") = frmAkonto.diwert.Value
            drnew("status") = 0
            drnew("aktiv") = 1
            dbakonto.dsDaten.Tables(0).Rows.Add(drnew)
            dbakonto.Update_Data()
            dbakonto = Nothing

            ' The grid and total are refreshed before the document is attached, so this step does
            ' not depend on the save below.
            load_data()
            ' Only when the dialog was confirmed: the document path from TextBox1 is stored
            ' against the first column of the newest akonto row by erstellt_am, the row just added.
            Dim DBa As New clsDB
            DBa.Get_Tabledata("aktono", "", "Select top 1 * from akonto order by erstellt_am desc", "", False, Nothing)
            Dim id As Integer
            ' The first column of that row is converted implicitly to Integer and becomes the id
            ' the document is stored under.
            id = DBa.dsDaten.Tables(0).Rows(0)(0)
            Dim clsDok As New clsDok
            clsDok.Save_Akonto_Document(id, frmAkonto.TextBox1.Text)
        End If
        frmAkonto.Dispose()

    End Sub

    Private Sub ToolStripButton4_Click(sender As Object, e As EventArgs) Handles ToolStripButton4.Click
        load_data()
    End Sub

    ''' <summary>
    ''' Fills c1akonto with every akonto row of the selected treatment, inactive ones included, and
    ''' sets column titles through Tabellenspalte.
    ''' </summary>
    Private Sub load_data()
        Try
            Dim DB As New clsDB
            Dim Spaltentitel As Tabellenspalte
            ' The grid is unbound first, so a failing query leaves it empty instead of showing
            ' another treatment's rows.
            c1akonto.DataSource = Nothing
            DB.Get_Tabledata("Aktonto", "", "Select * from akonto where nrbehandlung=" & treebehandlungen.SelectedNode.Tag.ToString, "", False, Nothing)
            c1akonto.DataSource = DB.dsDaten.Tables(0)
            c1akonto.DataMember = DB.dsDaten.Tables(0).TableName
            Spaltentitel = New Tabellenspalte
            Spaltentitel.Spaltentitel_aktualisieren(c1akonto, "Akonto", DB.dsDaten.Tables(0), True)

            ' Sums betrag over active rows that already carry an invoice number. For example, rows
            ' of 100 (nrfaktura 0), 250.5 (nrfaktura 4711, aktiv) and 80 (inactive) give 250.50,
            ' written with the current culture's decimal separator.
            Dim sum As Double = 0
            For Each r As DataRow In DB.dsDaten.Tables(0).Rows
                If r("aktiv") = True And r("nrfaktura").ToString <> "0" Then
                    sum += r("betrag")
                End If
            Next
            ToolStripLabel1.Text = sum.ToString("F2")

        Catch ex As Exception
            ' Any failure, including having no selected node, hides tab 2; nothing in this method
            ' shows it again.
            SuperTabControl1.Tabs(2).Visible = False
        End Try

    End Sub

    ''' <summary>
    ''' Opens the stored document path with the program the shell associates with it.
    ''' </summary>
    Private Sub RechnungsdokumentAnzeigenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RechnungsdokumentAnzeigenToolStripMenuItem.Click
        Try
            Dim ClsDok As New clsDok
            Process.Start(ClsDok.Get_Akonto_Dokument(c1akonto.Columns(0).Value.ToString))
        Catch ex As Exception
            ' On failure the message appears only when Get_Akonto_Dokument returns an empty
            ' string; every other failure passes silently.
            Dim ClsDok As New clsDok
            If ClsDok.Get_Akonto_Dokument(c1akonto.Columns(0).Value.ToString) = "" Then
                MsgBox("Es ist kein Rechnungsdokument für die Anzeige vorhanden.", MsgBoxStyle.Exclamation)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Replaces the document of the current grid row, whose id is read from column 0. Only PDF and
    ''' DOCX filters are offered, and a cancelled dialog exits without changes.
    ''' </summary>
    Private Sub RechnungsDokumentErsetzenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RechnungsDokumentErsetzenToolStripMenuItem.Click
        OpenFileDialog1.Filter = "PDF-Dokumente (*.pdf)|*.pdf|Word-Dokumente (*.docx)|*.docx"
        If OpenFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub

        If OpenFileDialog1.FileName <> "" Then
            Dim id As Integer = CType(c1akonto.Columns(0).Value, Integer)
            Dim clsdok As New clsDok
            clsdok.Save_Akonto_Document(id, OpenFileDialog1.FileName)
        End If
    End Sub

    ''' <summary>
    ''' akontoid and akontobuchung are set before Sofortrechnung and akontobuchung is cleared
    ''' afterwards, on failure as well, so later immediate invoices do not run as akonto bookings.
    ''' The grid reloads only on success.
    ''' </summary>
    Private Sub AkontoRechnungErstellenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AkontoRechnungErstellenToolStripMenuItem.Click
        Try
            akontobuchung = True
            akontoid = CType(c1akonto.Columns(0).Value, Integer)
            Me.Behandungdetail1.Sofortrechnung(True, False, 0)
            akontobuchung = False
            load_data()
        Catch ex As Exception
            akontobuchung = False
        End Try
    End Sub

    ''' <summary>
    ''' Works like the create handler but also sets akontovorschau. Both flags are cleared whatever
    ''' the outcome, and the grid reloads in every case.
    ''' </summary>
    Private Sub AkontoRechnungVorschauToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AkontoRechnungVorschauToolStripMenuItem.Click
        Try
            akontobuchung = True
            akontoid = CType(c1akonto.Columns(0).Value, Integer)
            akontovorschau = True
            Me.Behandungdetail1.Sofortrechnung(True, False, 0)
            akontobuchung = False
            akontovorschau = False
        Catch ex As Exception
            akontobuchung = False
            akontovorschau = False
        End Try
        load_data()
    End Sub

    ''' <summary>
    ''' Moves the current row to the row under the pointer, so the Columns(...).Value reads in the
    ''' context-menu handlers use the clicked row. Errors are ignored, and the current row then
    ''' stays where it was.
    ''' </summary>
    Private Sub c1akonto_MouseDown(sender As Object, e As MouseEventArgs) Handles c1akonto.MouseDown
        Try
            c1akonto.Bookmark = c1akonto.RowContaining(e.Y)
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Refuses the action when active payments with a status other than 9 reference the row's
    ''' invoice number. Otherwise the faktura and debitor rows get aktiv=0 and status 9, the dms
    ''' documents are deleted, and the akonto row is deactivated rather than deleted. The row
    ''' therefore stays in the grid but drops out of the total.
    ''' </summary>
    Private Sub AkontoRechnungLöschenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AkontoRechnungLöschenToolStripMenuItem.Click
        Dim DB As New clsDB
        DB.Get_Tabledata("Zahlung", "", "Select * from zahlung where aktiv=1 and status<>9 and nrfaktura=" & c1akonto.Columns("nrfaktura").Value.ToString, "", False, Nothing)
        If DB.dsDaten.Tables(0).Rows.Count > 0 Then
            MsgBox("Akonto-Rechnung kann nicht gelöscht werden, da bereits Zahlungen auf diese Rechnung eingegangen sind.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        DB.Exec_SQL("Update faktura set aktiv=0, status=9, mutiert_am=getdate() where nrfaktura=" & c1akonto.Columns("nrfaktura").Value.ToString)
        DB.Exec_SQL("Update debitor set aktiv=0, status=9, mutiert_am=getdate() where nrfaktura=" & c1akonto.Columns("nrfaktura").Value.ToString)
        DB.Exec_SQL("delete from dms_dokument where nrfaktura=" & c1akonto.Columns("nrfaktura").Value.ToString)
        DB.Exec_SQL("update akonto set aktiv=0, mutiert_am=getdate() where id=" & c1akonto.Columns("id").Value.ToString)
        load_data()
    End Sub


    Private Sub NeueAkontoZahlungToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NeueAkontoZahlungToolStripMenuItem.Click
        ToolStripButton3_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Works like the create handler but calls Sofortrechnung(True, True, 1). The grid reloads only
    ''' on success, and akontobuchung is cleared on both paths.
    ''' </summary>
    Private Sub AkontoRechnungPDFPerMailToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AkontoRechnungPDFPerMailToolStripMenuItem.Click
        Try
            akontobuchung = True
            akontoid = CType(c1akonto.Columns(0).Value, Integer)
            Me.Behandungdetail1.Sofortrechnung(True, True, 1)
            akontobuchung = False
            load_data()
        Catch ex As Exception
            akontobuchung = False
        End Try
    End Sub

    ''' <summary>
    ''' Everything starts enabled. A row whose nrfaktura is not 0 already has an invoice, so
    ''' creating, mailing and replacing the document are disabled, while showing, deleting and
    ''' preview stay available; for example, nrfaktura 0 leaves all items enabled. If reading or
    ''' comparing the value throws, for instance with no current row, the whole menu is disabled.
    ''' </summary>
    Private Sub ctxmenuakonto_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ctxmenuakonto.Opening
        ctxmenuakonto.Enabled = True
        AkontoRechnungErstellenToolStripMenuItem.Enabled = True
        AkontoRechnungPDFPerMailToolStripMenuItem.Enabled = True
        RechnungsDokumentErsetzenToolStripMenuItem.Enabled = True
        Try
            If c1akonto.Columns("nrfaktura").Value <> 0 Then
                AkontoRechnungErstellenToolStripMenuItem.Enabled = False
                AkontoRechnungPDFPerMailToolStripMenuItem.Enabled = False
                RechnungsDokumentErsetzenToolStripMenuItem.Enabled = False
            End If
        Catch ex As Exception
            ctxmenuakonto.Enabled = False
        End Try

    End Sub

End Class
