' Builds the context menu of the treatment tree and carries out its actions: closing, resetting,
' copying and printing a treatment or estimate. The Opening handler reads the Tag of the selected
' node, or of its parent, to choose which items are enabled, visible and how they are labelled.
' Each action reads treebehandlungen.SelectedNode.Tag as the record number. The close and reset
' routines change Status on the Behandlu row, reload the tree with Get_Behandlungen, select the
' same record again with FindNode and then call nodeselected. Events raised through evh reuse
' these routines, but only when their patient number matches PatientNr.
Imports DevComponents.DotNetBar
Imports DevComponents.AdvTree
Imports DevComponents.DotNetBar.SuperGrid.Style
Imports DevComponents.DotNetBar.SuperGrid
Imports DevComponents.Editors
Imports DevComponents.DotNetBar.Controls
Imports System.ComponentModel
Imports DevComponents.Editors.DateTimeAdv
Imports fastReport
Imports DevComponents.AdvTree.Layout

Partial Public Class Behandlung
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Runs each time the menu opens, so every enabled flag, visible flag and caption is set again
    ''' from the current selection rather than kept from the last opening.
    ''' </summary>
    Private Sub ctxmenubehandlung_Opening(sender As Object, e As CancelEventArgs) Handles ctxmenubehandlung.Opening
        'Menues fuer Behandlungen aller Stati initial freischalten et vice versa
        Try

            ' Holds the group code of the selection; the Select Case blocks below compare it with
            ' the negative codes -11, -12, -13, -23 and -2.
            Dim itemtag As Integer

            ' A record node sits under a group node, so the parent's Tag is used first. For a
            ' top-level node, Parent is Nothing and reading its Tag throws, so the Catch falls
            ' back to the node's own Tag. Example: a record tagged 4711 under a group tagged -12
            ' gives itemtag -12.
            Try
                itemtag = CType(treebehandlungen.SelectedNode.Parent.Tag, Integer)
            Catch
                itemtag = CType(treebehandlungen.SelectedNode.Tag, Integer)

            End Try

            ' Starts from a fully enabled, fully visible menu; the cases below only switch items
            ' off or rename them for the matching group.
            NeueBehandlungToolStripMenuItem.Enabled = True
            BehandlungabschliessenToolStripMenuItem1.Enabled = True
            BehandlungZurücksetzenToolStripMenuItem.Enabled = True
            BehandlungLöschenToolStripMenuItem1.Enabled = True
            BehandlungKopierenToolStripMenuItem.Enabled = True
            SofortRechnungDruckenToolStripMenuItem.Enabled = True
            KopieErstellenToolStripMenuItem.Enabled = True
            BehandlungKopierenToolStripMenuItem.Enabled = True

            NeueBehandlungToolStripMenuItem.Visible = True
            BehandlungAbschliessenToolStripMenuItem.Visible = True
            BehandlungZurücksetzenToolStripMenuItem.Visible = True
            BehandlungKopierenToolStripMenuItem.Visible = True
            SofortRechnungDruckenToolStripMenuItem.Visible = True
            KopieErstellenToolStripMenuItem.Visible = True
            BehandlungKopierenToolStripMenuItem.Visible = True

            ' The -23 cases rename this item to an estimate print caption, so it is reset here;
            ' without this, a later opening on a normal treatment would keep that caption.
            SofortRechnungDruckenToolStripMenuItem.Text = "Sofort-Rechnung drucken"
            ' The mail captions include the MailClient value, so they follow whatever mail program
            ' is configured.
            AbschlussUndSofortrechnungAlsOutlookMailToolStripMenuItem.Text = "Abschluss und Sofortrechnung als " + MailClient + "-Mail"
            AlsMailToolStripMenuItem.Text = "als PDF an " + MailClient + "-Mail"
            AlsPDFPerMailToolStripMenuItem.Text = "als PDF per " + MailClient + "-Mail"


            ' Re-enables the whole menu, because the Catch at the end of this handler disables it
            ' after an error and nothing else in this handler turns it back on.
            ctxmenubehandlung.Enabled = True

            ' Applies in both application types before the labels are chosen. Example: a record
            ' under group -13 can be reset and copied, but cannot be closed or printed again as an
            ' immediate invoice.
            Select Case itemtag
                Case -11
                    'Für Rechnung ab-, aber nicht zurücksetzen
                    BehandlungZurücksetzenToolStripMenuItem.Enabled = False
                    BehandlungabschliessenToolStripMenuItem1.Enabled = True
                    KopieErstellenToolStripMenuItem.Enabled = False
                    SofortRechnungDruckenToolStripMenuItem.Enabled = False

                Case -12
                    BehandlungZurücksetzenToolStripMenuItem.Enabled = True
                    BehandlungabschliessenToolStripMenuItem1.Enabled = False
                    SofortRechnungDruckenToolStripMenuItem.Enabled = True
                    KopieErstellenToolStripMenuItem.Enabled = False
                Case -13
                    'Für bezahlte Rechnung zurücksetzen, aber nicht abschliessen
                    BehandlungZurücksetzenToolStripMenuItem.Enabled = True
                    BehandlungabschliessenToolStripMenuItem1.Enabled = False
                    SofortRechnungDruckenToolStripMenuItem.Enabled = False
                    KopieErstellenToolStripMenuItem.Enabled = True
            End Select

            ' The two branches match case by case and differ only in wording: "Offerte"/"Projekt"
            ' for Projektabrechnung, "Kostenvoranschlag"/"Behandlung" otherwise.
            If Applicationtype = ApplicationTypes.Projektabrechnung Then
                Select Case itemtag
                    Case -23
                        '--Für Kostenvoranschlag -> keine Löschung möglich
                        BehandlungabschliessenToolStripMenuItem1.Text = "Offerte abschliessen"
                        BehandlungabschliessenToolStripMenuItem1.Enabled = False
                        NeueBehandlungToolStripMenuItem1.Text = "Neue Offerte"
                        BehandlungZurücksetzenToolStripMenuItem.Text = "Offerte zurücksetzen"
                        BehandlungZurücksetzenToolStripMenuItem.Visible = True
                        BehandlungLöschenToolStripMenuItem1.Text = "Offerte löschen"
                        BehandlungKopierenToolStripMenuItem.Text = "Offerte kopieren"
                        SofortRechnungDruckenToolStripMenuItem.Enabled = False
                        KopieErstellenToolStripMenuItem.Enabled = False
                        SofortRechnungDruckenToolStripMenuItem.Text = "Offerte drucken"
                        SofortRechnungDruckenToolStripMenuItem.Enabled = True

                    Case -2
                        '--Abgeschlossener Kostenvoranschlag->keine Änderung
                        BehandlungabschliessenToolStripMenuItem1.Text = "Offerte abschliessen"
                        BehandlungabschliessenToolStripMenuItem1.Enabled = False
                        BehandlungabschliessenToolStripMenuItem1.Enabled = False
                        NeueBehandlungToolStripMenuItem1.Text = "Neue Offerte"
                        BehandlungZurücksetzenToolStripMenuItem.Text = "Offerte zurücksetzen"
                        BehandlungZurücksetzenToolStripMenuItem.Enabled = False
                        BehandlungLöschenToolStripMenuItem1.Text = "Offerte löschen"
                        BehandlungLöschenToolStripMenuItem1.Enabled = False
                        BehandlungKopierenToolStripMenuItem.Text = "Offerte kopieren"

                    ' Select Case takes the first matching case, so -2 never reaches this one.
                    ' What does reach it is -11, -12, -13 and any top-level node with a positive
                    ' Tag, so these all get the project labels.
                    Case Is > -20
                        '--Für alle anderen Behandlungen-->Erwas unterschielich bezeichnen
                        BehandlungabschliessenToolStripMenuItem1.Text = "Projekt abschliessen"
                        NeueBehandlungToolStripMenuItem1.Text = "Neues Projekt"
                        BehandlungZurücksetzenToolStripMenuItem.Text = "Projekt zurücksetzen"
                        BehandlungZurücksetzenToolStripMenuItem.Visible = True
                        BehandlungLöschenToolStripMenuItem1.Text = "Projekt löschen"
                        BehandlungKopierenToolStripMenuItem.Text = "Projekt kopieren"

                    Case Is < -20 And BehandlungabschliessenToolStripMenuItem1.Text = "Offerte abschliessen"
                        BehandlungabschliessenToolStripMenuItem1.Enabled = True
                        BehandlungabschliessenToolStripMenuItem1.Text = "Offerte abschliessen"
                        NeueBehandlungToolStripMenuItem1.Text = "Neue Offerte"
                        BehandlungZurücksetzenToolStripMenuItem.Text = "Offerte zurücksetzen"
                        BehandlungZurücksetzenToolStripMenuItem.Visible = False
                        BehandlungLöschenToolStripMenuItem1.Text = "Offerte löschen"
                        BehandlungKopierenToolStripMenuItem.Text = "Offerte kopieren"
                        SofortRechnungDruckenToolStripMenuItem.Enabled = False
                        KopieErstellenToolStripMenuItem.Enabled = False

                End Select
            Else
                Select Case itemtag
                    Case -23
                        '--Für Kostenvoranschlag -> keine Löschung möglich
                        BehandlungabschliessenToolStripMenuItem1.Text = "Kostenvoranschlag abschliessen"
                        BehandlungabschliessenToolStripMenuItem1.Enabled = False
                        NeueBehandlungToolStripMenuItem1.Text = "Neuer Kostenvoranschlag"
                        BehandlungZurücksetzenToolStripMenuItem.Text = "Kostenvoranschlag zurücksetzen"
                        BehandlungZurücksetzenToolStripMenuItem.Visible = True
                        BehandlungLöschenToolStripMenuItem1.Text = "Kostenvoranschlag löschen"
                        BehandlungKopierenToolStripMenuItem.Text = "Kostenvoranschlag kopieren"
                        SofortRechnungDruckenToolStripMenuItem.Enabled = False
                        KopieErstellenToolStripMenuItem.Enabled = False
                        SofortRechnungDruckenToolStripMenuItem.Text = "Kostenvoranschlag drucken"
                        SofortRechnungDruckenToolStripMenuItem.Enabled = True
                    Case -2
                        '--Abgeschlossener Kostenvoranschlag->keine Änderung
                        BehandlungabschliessenToolStripMenuItem1.Text = "Kostenvoranschlag abschliessen"
                        BehandlungabschliessenToolStripMenuItem1.Enabled = False
                        BehandlungabschliessenToolStripMenuItem1.Enabled = False
                        NeueBehandlungToolStripMenuItem1.Text = "Neuer Kostenvoranschlag"
                        BehandlungZurücksetzenToolStripMenuItem.Text = "Kostenvoranschlag zurücksetzen"
                        BehandlungZurücksetzenToolStripMenuItem.Enabled = False
                        BehandlungLöschenToolStripMenuItem1.Text = "Kostenvoranschlag löschen"
                        BehandlungLöschenToolStripMenuItem1.Enabled = False
                        BehandlungKopierenToolStripMenuItem.Text = "Kostenvoranschlag kopieren"

                    ' Same first-match rule as in the other branch: -11, -12, -13 and positive
                    ' tags get the treatment labels here, and -2 was already handled above.
                    Case Is > -20
                        '--Für alle anderen Behandlungen-->Erwas unterschielich bezeichnen
                        BehandlungabschliessenToolStripMenuItem1.Text = "Behandlung abschliessen"
                        NeueBehandlungToolStripMenuItem1.Text = "Neue Behandlung"
                        BehandlungZurücksetzenToolStripMenuItem.Text = "Behandlung zurücksetzen"
                        BehandlungZurücksetzenToolStripMenuItem.Visible = True
                        BehandlungLöschenToolStripMenuItem1.Text = "Behandlung löschen"
                        BehandlungKopierenToolStripMenuItem.Text = "Behandlung kopieren"
                    Case Is < -20 And BehandlungabschliessenToolStripMenuItem1.Text = "Kostenvoranschlag abschliessen"
                        BehandlungabschliessenToolStripMenuItem1.Enabled = True
                        BehandlungabschliessenToolStripMenuItem1.Text = "Kostenvoranschlag abschliessen"
                        NeueBehandlungToolStripMenuItem1.Text = "Neuer Kostenvoranschlag"
                        BehandlungZurücksetzenToolStripMenuItem.Text = "Kostenvoranschlag zurücksetzen"
                        BehandlungZurücksetzenToolStripMenuItem.Visible = False
                        BehandlungLöschenToolStripMenuItem1.Text = "Kostenvoranschlag löschen"
                        BehandlungKopierenToolStripMenuItem.Text = "Kostenvoranschlag kopieren"
                        SofortRechnungDruckenToolStripMenuItem.Enabled = False
                        KopieErstellenToolStripMenuItem.Enabled = False
                End Select

            End If

            'Menüpunkte drop_down
            If Not MenuString = "" Then
                ' MenuString holds semicolon-separated indexes of sub-items under the close item
                ' that should be hidden. Example: "0;2" hides the first and third entries. A
                ' non-numeric entry makes CType throw, and the outer Catch then disables the whole
                ' menu.
                Dim ms() As String = MenuString.Split(";")
                Dim idx As Integer
                For idx = 0 To ms.Length - 1
                    Dim itm = CType(ms(idx), Integer)
                    BehandlungabschliessenToolStripMenuItem1.DropDownItems(itm).Visible = False
                Next
            End If


            'Text des Abschluss und Sofortrechung aus Einstellungen holen
            Dim menutext As String
            ' A non-empty option value replaces the designer caption of the matching
            ' close-and-invoice item; an empty one leaves the caption unchanged. Keys 9103 to 9106
            ' each map to one item.
            menutext = DB.Get_Option(9103, True)
            If menutext <> "" Then
                AbschlussUndSofortrechnungToolStripMenuItem.Text = menutext
            End If

            menutext = DB.Get_Option(9104, True)
            If menutext <> "" Then
                AbschlussUndSofortrechungAlsPDFToolStripMenuItem.Text = menutext
            End If

            menutext = DB.Get_Option(9105, True)
            If menutext <> "" Then
                AbschlussUndSofortrechnungAlsOutlookMailToolStripMenuItem.Text = menutext
            End If
            menutext = DB.Get_Option(9106, True)
            If menutext <> "" Then
                AbschlussUndVerbuchenOhneRGQuittungToolStripMenuItem.Text = menutext
            End If

            'Falls nötig, Mahnung drucken
            ErsteMahnungDruckenToolStripMenuItem.Visible = False
            ZweiteMahnungDruckenToolStripMenuItem.Visible = False
            LetzteMahnungDruckenToolStripMenuItem.Visible = False
            tsamerstemahnung.Visible = False
            tsamzweitemahnung.Visible = False
            tsamdrittemahnung.Visible = False
            ' All six reminder items are hidden just above, so only the one matching the current
            ' reminder level can end up visible. Any failure in this lookup, such as an invoice
            ' number that does not parse, is swallowed and leaves them all hidden.
            Try
                Dim Mahnstufe
                If Behandungdetail1.txtrgnummer.Text <> "" Then
                    ' Only the first 10 characters of the invoice number are converted to a Long
                    ' for the query. Example: "1234567890-1" becomes 1234567890; text that is not
                    ' numeric throws into the Catch below.
                    DB.Get_Tabledata("Mahnung", "", "Select * from View_Offene_Mahnungen where nrfaktura=" & CLng(Microsoft.VisualBasic.Left(Behandungdetail1.txtrgnummer.Text, 10)).ToString(), "", False, Nothing)
                    If DB.dsDaten.Tables(0).Rows.Count > 0 Then
                        Mahnstufe = DB.dsDaten.Tables(0).Rows(0).Item("Mahnstufe")
                        ' Levels 1, 2 and 3 show the first, second and last reminder items, each
                        ' with its tsam partner. Any other level, or no open reminder row, shows
                        ' none of them.
                        Select Case Mahnstufe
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
                    End If
                End If
            Catch
            End Try

            'Security nachführen

            If UCase(DB.Get_Option(60020, True)) = "FALSE" Then Exit Sub
            ' Reached only when option 60020 is not "FALSE" in any letter case; that comparison
            ' returns early, so form security is skipped entirely in that case.
            Dim mysec As DPMSecurity
            mysec = New DPMSecurity
            mysec.Set_Form_Security(Me.ParentForm)


        Catch ex As Exception
            ' Any error while preparing the menu is shown to the user, and the menu is disabled so
            ' that no item can act on a half-configured state.
            MsgBox(ex.Message)
            ctxmenubehandlung.Enabled = False
        End Try

    End Sub

    ''' <summary>
    ''' First reads Status only to choose the wording: 2 or 3 gives the project or treatment label,
    ''' and any other status gives "Kostenvoranschlag". It then branches on the Verrechnet result
    ''' for the selected record.
    ''' </summary>
    Private Sub BehandlungZurücksetzenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BehandlungZurücksetzenToolStripMenuItem.Click

        Dim db As clsdb = New clsDB
        Dim behandlungsnummer As Integer = CType(treebehandlungen.SelectedNode.Tag, Integer)
        Dim rgquittungen As clsFakturierung
        Dim Rücksetzsdatei As String
        ' Reads the row of the selected record; Rows(0) assumes the record exists, otherwise this
        ' line throws.
        db.Get_Tabledata("Behandlu", "where nrbehandlung=" & behandlungsnummer.ToString, "", "", False, Nothing)

        If db.dsDaten.Tables(0).Rows(0).Item("Status") = 2 Or db.dsDaten.Tables(0).Rows(0).Item("Status") = 3 Then

            If Applicationtype = ApplicationTypes.Projektabrechnung Then
                Rücksetzsdatei = "Projekt "
            Else
                Rücksetzsdatei = "Behandlung "
            End If
        Else
            Rücksetzsdatei = "Kostenvoranschlag"
        End If
        db.Dispose()

        rgquittungen = New clsFakturierung
        ' Result 0 asks for confirmation and then resets. Result 1 cancels the invoice first and
        ' then resets. Result 2 refuses with a message. Any other value does nothing.
        Select Case rgquittungen.Verrechnet(treebehandlungen.SelectedNode.Tag)
            Case 0
                If MsgBox(Rücksetzsdatei & " zurücksetzen?", vbYesNo + vbQuestion, Rücksetzsdatei & " zurücksetzen") = vbYes Then
                    Behandlung_Zurücksetzen(treebehandlungen.SelectedNode.Tag.ToString())
                End If
            Case 1
                Dim Str As String
                If Applicationtype = ApplicationTypes.Projektabrechnung Then

                    Str = "Rechnung stornieren und Projekt zurücksetzen?"
                Else
                    Str = "Rechnung stornieren und Behandlung zurücksetzen?"
                End If
                If MsgBox(Str, vbYesNo + vbQuestion) = vbYes Then
                    ' The invoice is cancelled before Behandlung_Zurücksetzen runs, and the
                    ' documents are deleted only after both steps and only when the license
                    ' includes DMS.
                    rgquittungen.Storno(treebehandlungen.SelectedNode.Tag)
                    Behandlung_Zurücksetzen(treebehandlungen.SelectedNode.Tag.ToString())
                    If License.DMS = True Then
                        Dim dok As New clsDok
                        dok.Delete_Doks(CType(treebehandlungen.SelectedNode.Tag, String))
                        dok = Nothing
                    End If

                End If

            Case 2
                If Applicationtype = ApplicationTypes.Projektabrechnung Then
                    MsgBox("Projekt kann nicht zurückgesetzt werden, da bereits Zahlung für die Rechnung eingegangen sind.", MsgBoxStyle.Exclamation)
                Else
                    MsgBox("Behandlung kann nicht zurückgesetzt werden, da bereits Zahlung für die Rechnung eingegangen sind.", MsgBoxStyle.Exclamation)
                End If
        End Select


    End Sub

    ''' <summary>
    ''' Resets one record only when the value from SQL 29 for it is zero. Status goes back to 1 for
    ''' statuses up to 3 and to 4 for higher ones, which undoes Behandlung_Abschliessen. Example:
    ''' closed treatment 2 becomes 1, closed estimate 5 becomes 4.
    ''' </summary>
    Private Sub Behandlung_Zurücksetzen(nrbehandlung As Integer)
        ' Saved before the tree is reloaded so that the same node can be selected again
        ' afterwards. It comes from the current selection, not from nrbehandlung, so a reset
        ' raised through evh reselects whatever node was selected at that moment.
        Dim behandlung = CType(treebehandlungen.SelectedNode.Tag, Integer)
        Dim db As clsDB = New clsDB
        Dim SQLStr = db.Get_SQL(29)  'Zahlungen
        Dim daten As String = db.Get_Datavalue(SQLStr, nrbehandlung)
        ' A non-zero value from the payment query stops the reset before the row is loaded or
        ' changed.
        If daten <> 0 Then
            MsgBox("Behandlung kann nicht zurückgesetzt werden, da Zahlungen vorhanden sind.", MsgBoxStyle.Exclamation)
            db.Dispose()
            Exit Sub
        End If
        db.Get_Tabledata("Behandlu", "where nrbehandlung=" & nrbehandlung.ToString, "", "", False, Nothing)


        ' Marks the record active again and stamps it with the time and ActUser, then writes the
        ' row back with Update_Data.
        db.dsDaten.Tables(0).Rows(0).Item("aktiv") = 1
        If db.dsDaten.Tables(0).Rows(0).Item("Status") > 3 Then
            db.dsDaten.Tables(0).Rows(0).Item("Status") = 4
        Else
            db.dsDaten.Tables(0).Rows(0).Item("Status") = 1
        End If

        db.dsDaten.Tables(0).Rows(0).Item("mutiert_am") = Now
        db.dsDaten.Tables(0).Rows(0).Item("mutierer") = ActUser
        db.Update_Data()
        db.Dispose()

        ' The tree is rebuilt so the node shows its new group, then the record is reselected and
        ' nodeselected refreshes the dependent views.
        Get_Behandlungen()

        treebehandlungen.SelectedNode = FindNode(treebehandlungen.Nodes, behandlung, behandlung)
        nodeselected()
    End Sub


    ''' <summary>
    ''' Closes a record in two steps. First it handles an invoice date that lies in the past, then
    ''' it asks for confirmation. On Yes it saves the detail view and moves Status from 1 to 2, or
    ''' from any other value to 5. Treatments may then go on to the recall prompt; estimates stop
    ''' earlier.
    ''' </summary>
    Public Sub Behandlung_Abschliessen(nrbehandlung As Integer, Optional show_recall As Boolean = True)
        InAbschluss = False
        Dim isKVA As Boolean = False
        Dim db As clsDB = New clsdb
        Dim behandlungsnummer As Integer = CType(treebehandlungen.SelectedNode.Tag, Integer)
        Dim mystr As String

        db.Get_Tabledata("Behandlu", "where nrbehandlung=" & nrbehandlung.ToString, "", "", False, Nothing)
        ' Status 1 counts as a treatment or project; any other status is handled as an estimate or
        ' offer, which later skips the recall step.
        If db.dsDaten.Tables(0).Rows(0).Item("Status") = 1 Then
            mystr = "Behandlung "
            If Applicationtype = ApplicationTypes.Projektabrechnung Then
                mystr = "Projekt"
            End If
        Else
            isKVA = True
            mystr = "Kostenvoranschlag"
            If Applicationtype = ApplicationTypes.Projektabrechnung Then
                mystr = "Offerte"
            End If
        End If

        'noch offener Rechnungsbetrag?
        If db.dsDaten.Tables(0).Rows(0).Item("rgdatum").ToString <> "" AndAlso IsDate(db.dsDaten.Tables(0).Rows(0).Item("rgdatum")) AndAlso CDate(db.dsDaten.Tables(0).Rows(0).Item("rgdatum")) < Now Then
            Dim msg As frmMsgbox = New frmMsgbox
            msg.set_text("Das Rechnungsdatum liegt in der Vergangenheit.", "Löschen und weiter", "weiter", "Abbruch")

            Select Case msg.ShowDialog()
                Case DialogResult.Yes
                    db.dsDaten.Tables(0).Rows(0).Item("rgdatum") = DBNull.Value
                    db.Update_Data()
                Case DialogResult.No
                    '--NIX
                Case DialogResult.Cancel, DialogResult.Abort
                    msg.Dispose()
                    db.Dispose()
                    Exit Sub
            End Select
            msg.Dispose()

        End If


        If MsgBox(mystr & " abschliessen?", vbYesNo + vbQuestion) = vbYes Then

            ' Saves the detail view first and then reads the row again, so the status and end date
            ' below are set on a fresh copy of the row and not on the one loaded before the
            ' dialog.
            Behandungdetail1.Save_Data()

            db.Get_Tabledata("Behandlu", "where nrbehandlung=" & nrbehandlung.ToString, "", "", False, Nothing)
            If db.dsDaten.Tables(0).Rows(0).Item("Status") = 1 Then
                db.dsDaten.Tables(0).Rows(0).Item("Status") = 2
                mystr = "Behandlung "
            Else
                db.dsDaten.Tables(0).Rows(0).Item("Status") = 5
                isKVA = True
                mystr = "Kostenvoranschlag"
            End If

            '-- Check, ob Ende leer, sonst einsetzen, wenn ok
            If db.dsDaten.Tables(0).Rows(0).Item("Behandlungsende").ToString = "" Then
                db.dsDaten.Tables(0).Rows(0).Item("Behandlungsende") = db.dsDaten.Tables(0).Rows(0).Item("Behandlungsbeginn")
            End If


            db.dsDaten.Tables(0).Rows(0).Item("mutiert_am") = System.DateTime.Now
            db.dsDaten.Tables(0).Rows(0).Item("mutierer") = ActUser
            db.Update_Data()

            db.Dispose()

            Get_Behandlungen()

            ' Uses the tag of the node that was selected on entry, not nrbehandlung, to reselect
            ' after the tree is rebuilt.
            treebehandlungen.SelectedNode = FindNode(treebehandlungen.Nodes, behandlungsnummer, behandlungsnummer)

            nodeselected()


            ' Estimates and offers leave here, and so does a caller passing show_recall False;
            ' only closed treatments reach Do_Show_Recall.
            If isKVA = True Then
                Exit Sub
            End If

            '--- Check ob nach z.Zt. Recall

            If show_recall = False Then
                Exit Sub
            End If
            Do_Show_Recall()

        Else
            db.Dispose()
        End If
        InAbschluss = False

    End Sub

    ''' <summary>
    ''' Reads ZAZRecall for the current patient. A positive value adds that many months to the
    ''' current time, and the result is passed to Fire_Recall_Anzeigen. Example: ZAZRecall 6 gives a
    ''' date six months from now. A missing row or a non-numeric value throws and is ignored.
    ''' </summary>
    Public Sub Do_Show_Recall()
        Dim p As New clsDB
        p.Get_Tabledata("Privat", "where nrprivat=" & PatientNr.ToString, "", "", False, Nothing)
        Try
            If p.dsdaten.Tables(0).Rows(0).Item("ZAZRecall") > 0 Then

                Dim ndate As Date = DateAdd(DateInterval.Month, p.dsDaten.Tables(0).Rows(0).Item("ZAZRecall"), Now)
                evh.Fire_Recall_Anzeigen(ndate, PatientNr, 1)
            End If
        Catch ex As Exception

        End Try
        p.Dispose()

    End Sub
    ''' <summary>
    ''' Ignores changes for other patients and for patient 0. The node caption is rebuilt as start
    ''' date " / " total, the same pattern evh_Total_Berechnet splits on. If FindNode returns
    ''' Nothing, the error is swallowed.
    ''' </summary>
    Private Sub evh_Behandlung_changed(behandlungsnummer As Integer, patient_nr As Integer) Handles evh.Behandlung_changed
        '-- Update dazugehörigen node

        If PatientNr = patient_nr And patient_nr <> 0 Then
            Dim node As DevComponents.AdvTree.Node = Globals.FindNode(treebehandlungen.Nodes, behandlungsnummer, behandlungsnummer)
            Try
                node.Text = Behandungdetail1.DDTBehandlungsbeginn.Text & " / " & Behandungdetail1.txtcTotal.Text
            Catch
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the tree for the current patient and selects the new record by its number.
    ''' </summary>
    Private Sub evh_Behandlung_Inserted(patient_nr As Integer, Behandlungsnummer As Integer) Handles evh.Behandlung_Inserted
        If PatientNr = patient_nr Then
            Get_Behandlungen()
            treebehandlungen.SelectedNode = FindNode(treebehandlungen.Nodes, Behandlungsnummer, Behandlungsnummer)
        End If
    End Sub

    ''' <summary>
    ''' Applies the new point value only when the changed record is the selected one, then
    ''' recalculates the services. Having no selection throws and is ignored.
    ''' </summary>
    Private Sub evh_Taxpunktwert_changed(behandlungsnummer As Integer, patient_nr As Integer, taxpunktwert As Double) Handles evh.Taxpunktwert_changed
        Try
            If treebehandlungen.SelectedNode.Tag = behandlungsnummer Then
                Leistungen1.Frankenwert = taxpunktwert
                Leistungen1.Recalc_Leistungen()
            End If
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Forwards the event only for the patient shown here; the reset then runs with its normal
    ''' payment check.
    ''' </summary>
    Private Sub evh_Behandlung_Zurücksetzen(behandlungsnummer As Integer, patient As Integer) Handles evh.Behandlung_Zurücksetzen
        If PatientNr = patient Then
            Behandlung_Zurücksetzen(behandlungsnummer)
        End If
    End Sub
    ''' <summary>
    ''' Closing through an event always allows the recall prompt.
    ''' </summary>
    Private Sub evh_Behandlung_Abschliessen(behandlungsnummer As Integer, patient As Integer) Handles evh.Behandlung_Abschliessen
        If PatientNr = patient Then
            Behandlung_Abschliessen(behandlungsnummer, True)
        End If
    End Sub

    Private Sub NeuerKostenvoranschlagToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NeuerKostenvoranschlagToolStripMenuItem.Click
        Neue_Behandlung(4)
    End Sub

    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        Get_Behandlungen()
    End Sub

    ''' <summary>
    ''' Makes the same Rechnungskopie call as ÜberDruckerToolStripMenuItem_Click, with all three
    ''' flags False.
    ''' </summary>
    Private Sub KopieErstellenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KopieErstellenToolStripMenuItem.Click


        Rg_Funktionen.Rechnungskopie(treebehandlungen.SelectedNode.Tag.ToString, False, False, False)

    End Sub

    Private Sub SofortRechnungDruckenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SofortRechnungDruckenToolStripMenuItem.Click

        Behandungdetail1.Sofortrechnung_normal()

    End Sub

    ''' <summary>
    ''' This and the three handlers below pass the click on to the preview or design handler of
    ''' Behandungdetail1, together with the original sender and arguments.
    ''' </summary>
    Private Sub VorschauToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VorschauToolStripMenuItem.Click
        Behandungdetail1.VorschaRechnungToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub EntwurfToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EntwurfToolStripMenuItem.Click
        Behandungdetail1.DesignRechnungToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub RechungKVVorschauToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RechungKVVorschauToolStripMenuItem.Click
        Behandungdetail1.VorschaRechnungToolStripMenuItem_Click(sender, e)

    End Sub

    Private Sub RechnungKVEntwurfToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RechnungKVEntwurfToolStripMenuItem.Click
        Behandungdetail1.DesignRechnungToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub treebehandlungen_AfterNodeSelect(sender As Object, e As AdvTreeNodeEventArgs) Handles treebehandlungen.AfterNodeSelect

    End Sub

    ''' <summary>
    ''' Unlike evh_Behandlung_Inserted, this also calls nodeselected, so the detail views reload for
    ''' the reselected record.
    ''' </summary>
    Private Sub evh_Refresh_Behandlung(behandlungsnr As Integer, patient_nr As Integer) Handles evh.Refresh_Behandlung
        If PatientNr = patient_nr Then
            Get_Behandlungen()
            treebehandlungen.SelectedNode = FindNode(treebehandlungen.Nodes, behandlungsnr, behandlungsnr)
            nodeselected()
        End If
    End Sub



    Private Sub AlsPDFToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AlsPDFToolStripMenuItem.Click

        ' Differs from the printer copy only in the third flag, which is True here.
        Rg_Funktionen.Rechnungskopie(treebehandlungen.SelectedNode.Tag.ToString, False, True, False)

    End Sub



    Private Sub ÜberDruckerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ÜberDruckerToolStripMenuItem.Click

        Rg_Funktionen.Rechnungskopie(treebehandlungen.SelectedNode.Tag.ToString, False, False, False)

    End Sub

    ''' <summary>
    ''' Keeps the caption text before " /" and appends the total in N2 format for the current
    ''' culture. Example: "A / 120.00" with Total 135.5 becomes "A / 135.50". A caption without "
    ''' /", or one where it is at index 0, is left unchanged.
    ''' </summary>
    Private Sub evh_Total_Berechnet(behandlungsnummer As Integer, Total As Double) Handles evh.Total_Berechnet

        Try
            If treebehandlungen.SelectedNode.Tag = behandlungsnummer Then
                Dim str As String = treebehandlungen.SelectedNode.Text
                Dim i As Integer
                i = str.IndexOf(" /")
                If i > 0 Then
                    str = str.Substring(0, i)
                    str = str & " / " & Total.ToString("N2")
                    treebehandlungen.SelectedNode.Text = str
                End If
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Both PDF handlers call Sofortrechnung_als_pdf and differ only in their arguments: False, 0
    ''' here and True, 1 for the mail variant below.
    ''' </summary>
    Private Sub AlsPdfToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles AlsPdfToolStripMenuItem1.Click
        Behandungdetail1.Sofortrechnung_als_pdf(False, 0)
    End Sub

    Private Sub AlsMailToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AlsMailToolStripMenuItem.Click
        Behandungdetail1.Sofortrechnung_als_pdf(True, 1)
    End Sub

End Class
