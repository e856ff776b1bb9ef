' Builds and drives the treatment tree for one patient. Get_Behandlungen loads the patient's
' active rows, hangs each under a status group node and selects the first row. Selecting a node,
' either by clicking or through that load, passes the node's number and the settings of
' Behandungdetail1 on to Leistungen1 and refreshes the tabs. Group nodes carry negative tags and
' entry nodes carry their positive number, which is how nodeselected tells them apart. AddChanges
' hooks the edit events of the contained controls so that edits set HasChanges, and Check_Changes
' asks the user what to do before those changes are dropped.
Imports DPM2016.Generic_Event_Handler

Partial Public Class Behandlung
    Inherits System.Windows.Forms.UserControl

    Private WithEvents evh As Generic_Event_Handler

    ''' <summary>
    ''' Returns True when the caller may go on and False only when the user picks Cancel. A
    ''' read-only form or an unchanged form goes on without asking. Yes returns True and leaves
    ''' HasChanges set, while No clears HasChanges before returning True.
    ''' </summary>
    Private Function Check_Changes() As Boolean
        If FormReadonly Then Return True

        If Me.HasChanges Then
            Select Case MsgBox("Daten wurden verändert. Wollen Sie die Änderungen speichern", MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel)
                Case MsgBoxResult.Yes
                    Return True
                Case MsgBoxResult.Cancel
                    Return False
                Case MsgBoxResult.No
                    Me.HasChanges = False
                    Return True
            End Select
        End If

        Return True

    End Function

    ''' <summary>
    ''' Collects every named descendant of Me and hooks its change event to the shared handlers.
    ''' Each control type raises a different event: text for text boxes, SelectedValueChanged for
    ''' combo boxes, CheckedChanged for check boxes and ValueChanged for date pickers. Handlers are
    ''' added on each call, so calling it twice raises each handler twice per edit.
    ''' </summary>
    Private Sub AddChanges(ByVal Container As Control)

        Dim L As New List(Of Control)

        ' The key "*" goes down the StartsWith branch of GetControl with an empty suffix, so every
        ' control whose name has at least one character is collected.
        GetControl(Me, "*", L)

        For Each C As Control In L

            If TypeOf C Is TextBox Then
                Dim t As TextBox = C
                AddHandler t.TextChanged, AddressOf ChangesMade
            End If

            If TypeOf C Is MaskedTextBox Then
                Dim t As MaskedTextBox = C
                AddHandler t.TextChanged, AddressOf ChangesMade
            End If

            If TypeOf C Is ComboBox Then
                Dim t As ComboBox = C
                AddHandler t.SelectedValueChanged, AddressOf ChangesMade
            End If

            If TypeOf C Is RichTextBox Then
                Dim t As RichTextBox = C
                AddHandler t.TextChanged, AddressOf ChangesMade
            End If

            If TypeOf C Is CheckBox Then
                ' This one check box is left unhooked, so toggling it never marks the form as
                ' changed.
                If C.Name <> "cboxNurAktive" Then
                    Dim t As CheckBox = C
                    AddHandler t.CheckedChanged, AddressOf ChangesMade
                End If
            End If

            If TypeOf C Is DateTimePicker Then
                Dim t As DateTimePicker = C
                AddHandler t.ValueChanged, AddressOf ChangesMade
            End If

            ' ItemCheck passes ItemCheckEventArgs, so it needs its own handler with the matching
            ' signature.
            If TypeOf C Is CheckedListBox Then
                Dim t As CheckedListBox = C
                AddHandler t.ItemCheck, AddressOf CheckedListBoxChange
            End If
        Next

    End Sub

    Private Sub ChangesMade(sender As Object, e As EventArgs)
        Me.HasChanges = True

        ' The type is read from the late-bound sender because one handler serves every hooked
        ' control type.
        Dim T As Type = sender.gettype

        If T.Name = "MaskedTextBox" Then
            Dim M As MaskedTextBox = sender
            ' Swaps this date text for the blank mask. Setting Text raises TextChanged again and
            ' re-enters this handler, but the new text no longer matches, so the recursion stops
            ' after one round.
            If M.Text = "01.01.1900" Then M.Text = "  .  .    "
        End If
    End Sub

    Private Sub CheckedListBoxChange(sender As Object, e As ItemCheckEventArgs)
        Me.HasChanges = True
    End Sub

    ''' <summary>
    ''' Walks the control tree depth first and appends matches to L. A null Key matches everything;
    ''' "*abc" matches names ending in abc, "abc*" matches names starting with abc, and anything
    ''' else must equal the whole name. All comparisons ignore case. For example, "txt*" on
    ''' "txtRgNummer" compares "txt" with the first three characters, lowercased. The result is True
    ''' when L holds at least one control.
    ''' </summary>
    Private Function GetControl(BaseControl As Control, Key As String, ByRef L As List(Of Control), Optional ReturnAtFirstElement As Boolean = False) As Boolean

        If L Is Nothing Then L = New List(Of Control)

        Dim Matches As Boolean
        Dim m As Boolean = False

        If Key IsNot Nothing Then Key = Key.ToLower

        If BaseControl.HasChildren Then
            For Each C As Control In BaseControl.Controls

                Matches = False

                If Key Is Nothing Then
                    Matches = True
                Else
                    ' Names shorter than the key are skipped before the Substring calls, which
                    ' would otherwise throw, but their children are still searched.
                    If C.Name.Length >= Key.Length Then
                        Key = Key.ToLower
                        If Key.StartsWith("*") Then
                            If Key.Substring(1) = C.Name.ToLower.Substring(C.Name.Length - (Key.Length - 1), Key.Length - 1) Then Matches = True
                        ElseIf Key.EndsWith("*") Then
                            If Key.Substring(0, Key.Length - 1) = C.Name.ToLower.Substring(0, Key.Length - 1) Then Matches = True
                        Else
                            If Key = C.Name.ToLower Then Matches = True
                        End If
                    End If
                End If

                If Matches Then
                    L.Add(C)
                    ' Once a match is found with ReturnAtFirstElement set, the search stops going
                    ' deeper. The recursive call does not pass the flag on, so grandchildren are
                    ' searched in full.
                    If ReturnAtFirstElement Then m = True
                End If

                If Not m Then GetControl(C, Key, L)
            Next
        End If

        If L.Count - 1 > -1 Then Return True Else Return False

    End Function

    ''' <summary>
    ''' Rebuilds the whole tree from the query result. Rows with status 1 to 3 go under Offen,
    ''' Abgeschlossen and Fakturiert. Outside Auftragsmanagement, statuses 4 and 5 go under the
    ''' second group, and any other status leaves the row out of the tree.
    ''' </summary>
    Public Sub Get_Behandlungen()
        DB.Get_Tabledata("Behandlu", " where aktiv=1 and nrpatient=" + PatientNr.ToString + " order by status, behandlungsbeginn desc", "", "", False, Nothing)
        treebehandlungen.Nodes.Clear()
        ' A patient without entries loads no treatment, so no invoice number may stay from before.
        Behandungdetail1.txtrgnummer.Text = ""

        Dim NodeBehandlungen As New DevComponents.AdvTree.Node
        Dim NodeOffen As New DevComponents.AdvTree.Node
        Dim NodeAbgeschlossen As New DevComponents.AdvTree.Node
        Dim NodeFakturiert As New DevComponents.AdvTree.Node
        Dim NodeKV As New DevComponents.AdvTree.Node
        Dim NodeKVOffen As New DevComponents.AdvTree.Node
        Dim NodeKVAbgeschlossen As New DevComponents.AdvTree.Node

        If Globals.Applicationtype = Globals.ApplicationTypes.Projektabrechnung Then
            NodeBehandlungen.Text = "Projekte"
            AbschlussMitRecallAnzeigeToolStripMenuItem.Visible = False
            AbshlussOhneRecallAnzeigeToolStripMenuItem.Visible = False
            RechungKVVorschauToolStripMenuItem.Text = "Rechnung/Offerte Vorschau"
            RechnungKVEntwurfToolStripMenuItem.Text = "Rechnung/Offerte Entwurf"
            GroupBox1.Width = 350
        Else
            NodeBehandlungen.Text = "Behandlungen"
        End If
        ' These negative tags mark group nodes, so nodeselected, which checks for Tag > 0, never
        ' loads them as entries.
        NodeBehandlungen.Tag = -1
        NodeBehandlungen.ImageIndex = 0
        NodeOffen.Text = "Offen"
        NodeOffen.Tag = -11
        NodeOffen.ImageIndex = 0
        NodeAbgeschlossen.Text = "Abgeschlossen"
        NodeAbgeschlossen.Tag = -12
        NodeAbgeschlossen.ImageIndex = 0
        NodeFakturiert.Text = "Fakturiert"
        NodeFakturiert.Tag = -13
        NodeFakturiert.ImageIndex = 0
        NodeBehandlungen.Nodes.Add(NodeOffen)
        NodeBehandlungen.Nodes.Add(NodeAbgeschlossen)
        NodeBehandlungen.Nodes.Add(NodeFakturiert)
        treebehandlungen.Nodes.Add(NodeBehandlungen)

        If Not Auftragsmanagement Then
            If Globals.Applicationtype = Globals.ApplicationTypes.Projektabrechnung Then
                NodeKV.Text = "Offerten"
            Else
                NodeKV.Text = "Kostenvoranschläge"
            End If
            NodeKV.Tag = -2
            NodeKV.ImageIndex = 1
            NodeKVOffen.Text = "Offen"
            NodeKVOffen.Tag = -22
            NodeKVOffen.ImageIndex = 1
            NodeKVAbgeschlossen.Text = "Abgeschlossen"
            NodeKVAbgeschlossen.Tag = -23
            NodeKVAbgeschlossen.ImageIndex = 1
            treebehandlungen.Nodes.Add(NodeKV)
            NodeKV.Nodes.Add(NodeKVOffen)
            NodeKV.Nodes.Add(NodeKVAbgeschlossen)
        End If

        ' Because the query orders by status and then by newest start, FirstNr ends up holding the
        ' newest row with the lowest status. It stays 0 when the patient has no rows.
        Dim FirstNr As Integer = 0

        ' Both loops build the nodes the same way. The Auftragsmanagement branch has no cases for
        ' statuses 4 and 5 because no group nodes exist for them in that mode.
        If Auftragsmanagement Then
            For Each R As DataRow In DB.dsDaten.Tables(0).Rows
                If FirstNr = 0 Then FirstNr = R("nrbehandlung")
                Dim N As New DevComponents.AdvTree.Node
                N.Tag = R("nrbehandlung")
                Dim Total As Double = R("Total")
                If Globals.Applicationtype = Globals.ApplicationTypes.Projektabrechnung Then
                    N.Text = R("behandlungsgrund") + " / " + R("behandlungsbeginn") + " / " + Total.ToString("N2")
                Else
                    N.Text = R("behandlungsbeginn") + " / " + Total.ToString("N2")
                End If
                Select Case R("status")
                    Case 1
                        N.ImageIndex = 2
                        NodeOffen.Nodes.Add(N)
                    Case 2
                        N.ImageIndex = 3
                        NodeAbgeschlossen.Nodes.Add(N)
                    Case 3
                        N.ImageIndex = 4
                        NodeFakturiert.Nodes.Add(N)
                End Select
            Next
        Else
            For Each R As DataRow In DB.dsDaten.Tables(0).Rows
                If FirstNr = 0 Then FirstNr = R("nrbehandlung")
                Dim N As New DevComponents.AdvTree.Node
                N.Tag = R("nrbehandlung")
                Dim Total As Double = R("Total")
                If Globals.Applicationtype = Globals.ApplicationTypes.Projektabrechnung Then
                    N.Text = R("behandlungsgrund") + " / " + R("behandlungsbeginn") + " / " + Total.ToString("N2")
                Else
                    N.Text = R("behandlungsbeginn") + " / " + Total.ToString("N2")
                End If
                Select Case R("status")
                    Case 1
                        N.ImageIndex = 2
                        NodeOffen.Nodes.Add(N)
                    Case 2
                        N.ImageIndex = 3
                        NodeAbgeschlossen.Nodes.Add(N)
                    Case 3
                        N.ImageIndex = 4
                        NodeFakturiert.Nodes.Add(N)
                    Case 4
                        N.ImageIndex = 2
                        NodeKVOffen.Nodes.Add(N)
                    Case 5
                        N.ImageIndex = 3
                        NodeKVAbgeschlossen.Nodes.Add(N)
                End Select
            Next
        End If

        treebehandlungen.ExpandAll()
        enable_disable_tabs(False)
        treebehandlungen.SelectedNode = Globals.FindNode(treebehandlungen.Nodes, FirstNr, CStr(FirstNr))
        ' With no rows, FirstNr stays 0, so nothing is loaded and the tabs stay disabled from the
        ' line above.
        If FirstNr <> 0 Then nodeselected()
        If Auftragsmanagement Then treebehandlungen.ContextMenuStrip = ctxMenuAuftragsamanagement
    End Sub

    Private Sub treebehandlungen_Click(sender As Object, e As EventArgs) Handles treebehandlungen.AfterNodeSelect

        nodeselected()

    End Sub

    ''' <summary>
    ''' Any exception, including a missing selection or an Abrechnungstyp text shorter than eight
    ''' characters in Substring, falls through to the outer Catch and disables the tabs. The Finally
    ''' block makes sure OnLoad is cleared on every path.
    ''' </summary>
    Public Sub nodeselected()
        Try
            ' Unsaved edits in the detail control are asked about before another entry overwrites
            ' them. The return value is not used, so Cancel does not stop the switch.
            If Behandungdetail1.HasChanges Then Behandungdetail1.Check_Changes()
            Globals.OnLoad = True
            If treebehandlungen.SelectedNode.Tag > 0 Then
                Behandungdetail1.SuspendLayout()
                Behandungdetail1.Patientnr = PatientNr
                Behandungdetail1.Behandlungsnr = CInt(treebehandlungen.SelectedNode.Tag)
                Leistungen1.Behandlungnr = CInt(treebehandlungen.SelectedNode.Tag)
                ' Behandlungsstatus is read after Behandlungsnr is set, so the order of these
                ' assignments matters.
                Leistungen1.Behandlungsstatus = Behandungdetail1.Behandlungsstatus
                Leistungen1.Dentotar = Behandungdetail1.cbboxNrAbrechnungstyp.Text.Substring(0, 8) = "Dentotar"
                Try
                    Leistungen1.cbboxnrbehandler.SelectedValue = Behandungdetail1.cbboxnrbehandler.SelectedValue
                Catch ex As Exception
                End Try
                enable_disable_tabs(True)
                refresh_tabs()
                ' Filling the fields fires the hooked change events, so the flag is cleared after
                ' loading.
                Behandungdetail1.HasChanges = False
                Behandungdetail1.ResumeLayout()
            Else
                enable_disable_tabs(False)
            End If
        Catch ex As Exception
            enable_disable_tabs(False)
        Finally
            Globals.OnLoad = False
        End Try
    End Sub

    ''' <summary>
    ''' Shows or hides the tabs together and adjusts them for the application type: the first tab is
    ''' renamed in Projektabrechnung, and the third tab is hidden otherwise. Errors, such as a
    ''' missing tab index, are ignored.
    ''' </summary>
    Public Sub enable_disable_tabs(enable As Boolean)
        Try
            SuperTabControl1.Tabs(1).Enabled = enable
            SuperTabControl1.Tabs(0).Enabled = enable
            SuperTabControl1.Visible = enable
            If Globals.Applicationtype = Globals.ApplicationTypes.Projektabrechnung Then
                SuperTabControl1.Tabs(0).Text = "Projekt"
            Else
                SuperTabControl1.Tabs(2).Visible = False
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub DDTBehandlungsbeginn_DoubleClick(sender As Object, e As EventArgs)
        ' The late-bound assignment sets the sender's Value to the current date and time.
        sender.value = Now
    End Sub

    Private Sub SuperTabControl1_SelectedTabChanged(sender As Object, e As DevComponents.DotNetBar.SuperTabStripSelectedTabChangedEventArgs) Handles SuperTabControl1.SelectedTabChanged
        Try
            refresh_tabs()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Copies the rate type, point value, Behandler, entry number, Dentotar flag and start date
    ''' from Behandungdetail1 into Leistungen1, then reloads its rows and calls load_data. CDbl and
    ''' CInt throw on text that is not numeric, so callers wrap this method in Try.
    ''' </summary>
    Public Sub refresh_tabs()
        Leistungen1.TaxPunkte = CType(Behandungdetail1.cbboxNrtaxpunkt.SelectedValue, Leistungen.Taxpunkttyp)
        Leistungen1.Frankenwert = CDbl(Behandungdetail1.mtxtTaxpunktwert.Text)
        Leistungen1.behandler = CInt(Behandungdetail1.cbboxnrbehandler.SelectedValue)
        Leistungen1.Behandlungnr = Behandungdetail1.Behandlungsnr
        Leistungen1.Dentotar = Behandungdetail1.cbboxNrAbrechnungstyp.Text.Substring(0, 8) = "Dentotar"
        Leistungen1.dtdatum.Value = Behandungdetail1.DDTBehandlungsbeginn.Value
        Leistungen1.txtErgänzung.Text = ""
        Leistungen1.refresh_leistungen()
        load_data()
    End Sub

    Private Sub LöschenToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub Benhandungdetail1_Load(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' The current caption of the menu item decides the status of the new entry: 4 for an offer or
    ''' cost estimate, 1 for an ordinary open entry. Which caption is checked depends on the
    ''' application type.
    ''' </summary>
    Private Sub tsbtnnewbehandlung_Click(sender As Object, e As EventArgs) Handles tsbtnnewbehandlung.Click
        If Globals.Applicationtype = Globals.ApplicationTypes.Projektabrechnung Then
            If NeueBehandlungToolStripMenuItem1.Text = "Neue Offerte" Then
                Neue_Behandlung(4)
            Else
                Neue_Behandlung(1)
            End If
        Else
            If NeueBehandlungToolStripMenuItem1.Text = "Neuer Kostenvoranschlag" Then
                Neue_Behandlung(4)
            Else
                Neue_Behandlung(1)
            End If
        End If
    End Sub
End Class
