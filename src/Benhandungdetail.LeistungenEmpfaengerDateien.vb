' Reprices this treatment's service rows, picks the recipient address, opens the garantor and
' previews documents, and keeps the list of attached files in the treatment detail control.
' Changing the tax-point type can reprice the service rows from the Dentotar lookup table, write
' them back and then recalculate the totals. The recipient searches look up a patient or company
' and put its formatted address, read from the database, into txtEmpfaenger. Attached files are
' listed in lstdateien and kept as matching rows in the behandlungsdateien table. The handlers for
' the clinic type and the tax-point type check the OnLoad flag, and the tax-point handler also
' checks OnGetData, so that setting these values during loading causes no side effects.
Imports DevComponents.DotNetBar.SuperGrid
Imports clsPatient
Imports System.Net.Http
Imports System.Net.Http.Headers
Imports System.IO.Path
Imports System.IO
Imports System.Data
Imports DevComponents.WinForms
Imports DevComponents.DotNetBar
Imports System.Windows.Forms.ComboBox
Imports C1.Win.C1TrueDBGrid

Imports System.Linq
Imports System.Drawing.Bitmap
Imports System.Drawing.Imaging
Imports System.Data.SqlClient

Partial Public Class Benhandungdetail
    Inherits System.Windows.Forms.UserControl

    '**********************  Leistung ****************************************
    Private Function Leistungen_Aktualisieren() As Object

        ' Reprices the rows using the Dentotar table loaded in Inttables, then saves them and
        ' refreshes the totals.
        Dim dbLeistung As New clsDB
        Dim strKriterium As String
        Dim Sortierung As String

        Dim oDataView As Data.DataView
        Dim blnDentotar As Boolean

        ' Repricing only happens when the billing type text begins with Dentotar, compared
        ' case-sensitively. For any other type the loop changes nothing, but Update_Tabledata and
        ' Recalc_Totale below still run.
        blnDentotar = cbboxNrAbrechnungstyp.Text.StartsWith("Dentotar", StringComparison.Ordinal)
        Sortierung = ""
        ' All services of this treatment are loaded for update. Every change below is written back
        ' by the single Update_Tabledata call at the end.
        dbLeistung.Get_Tabledata_for_Update("Select * from leistung where Nrbehandlung=" & Me.Behandlungsnr.ToString, False)

        ' The chosen tax-point type is kept in the shared enumtaxpunkt field and decides which
        ' Dentotar column supplies the points for every row.
        enumtaxpunkt = cbboxNrtaxpunkt.SelectedValue

        For Each drLeistung As DataRow In dbLeistung.daten.Tables(0).Rows

            '************************ Dentotar Code
            If blnDentotar Then
                ' Selects the Dentotar entries whose Leistungnrneu equals the service's
                ' SSO_Nummer. The number is placed inside single quotes in the filter text.
                strKriterium = "Leistungnrneu='" + drLeistung("SSO_Nummer") + "'"
                oDataView = New DataView(Inttables.Inttables.Tables("Dentotar"), strKriterium, Sortierung, DataViewRowState.CurrentRows)
                If oDataView.Count > 0 Then

                    ' If several Dentotar entries match, each pass overwrites the row, so the last
                    ' match wins.
                    For Each drDT As DataRowView In oDataView

                        ' Rows with a nonzero Absolut value keep their points and total unchanged.
                        If drLeistung("Absolut") = 0 Then
                            ' Minmal takes pp_min, Privat takes pp_privat, and both Suva and
                            ' Dentotar take Taxpunkte_UV_MV_IV. Any other type leaves the row as
                            ' it is. Each branch also records the change time and user and copies
                            ' the point value from mtxtTaxpunktwert.
                            Select Case enumtaxpunkt
                                Case Is = Taxpunkttyp.Minmal
                                    drLeistung("taxpunkte") = drDT("pp_min")
                                    drLeistung("Mutiert_am") = Now
                                    drLeistung("Mutierer") = Globals.ActUser
                                    drLeistung("Frankenprotaxpunkt") = mtxtTaxpunktwert.Text
                                    ' The total is points times francs per point times quantity,
                                    ' passed through SwissCommercialRound. For example, 12.5
                                    ' points at 1.00 with Menge 2 gives 25 before rounding.
                                    drLeistung("total") = Globals.SwissCommercialRound(drLeistung("taxpunkte") * drLeistung("Frankenprotaxpunkt") * drLeistung("Menge"))
                                Case Is = Taxpunkttyp.Privat
                                    drLeistung("taxpunkte") = drDT("pp_privat")
                                    drLeistung("Mutiert_am") = Now
                                    drLeistung("Mutierer") = Globals.ActUser
                                    drLeistung("Frankenprotaxpunkt") = mtxtTaxpunktwert.Text
                                    drLeistung("total") = Globals.SwissCommercialRound(drLeistung("taxpunkte") * drLeistung("Frankenprotaxpunkt") * drLeistung("Menge"))
                                Case Is = Taxpunkttyp.Suva
                                    drLeistung("taxpunkte") = drDT("Taxpunkte_UV_MV_IV")
                                    drLeistung("Mutiert_am") = Now
                                    drLeistung("Mutierer") = Globals.ActUser
                                    drLeistung("Frankenprotaxpunkt") = mtxtTaxpunktwert.Text
                                    drLeistung("total") = Globals.SwissCommercialRound(drLeistung("taxpunkte") * drLeistung("Frankenprotaxpunkt") * drLeistung("Menge"))
                                Case Is = Taxpunkttyp.Dentotar
                                    drLeistung("taxpunkte") = drDT("Taxpunkte_UV_MV_IV")
                                    drLeistung("Mutiert_am") = Now
                                    drLeistung("Mutierer") = Globals.ActUser
                                    drLeistung("Frankenprotaxpunkt") = mtxtTaxpunktwert.Text
                                    drLeistung("total") = Globals.SwissCommercialRound(drLeistung("taxpunkte") * drLeistung("Frankenprotaxpunkt") * drLeistung("Menge"))
                            End Select

                        End If

                    Next
                End If
            End If
        Next
        dbLeistung.Update_Tabledata()
        ' Totals are recalculated only after the repriced rows have been written back.
        Recalc_Totale()
    End Function

    '********************** Event Klinikselection 
    Private Sub cbboxNRESTyp_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cbboxNRESTyp.SelectedIndexChanged

        ' Skipped while the control is loading, so setting the clinic type then does not also
        ' reset the invoice type.
        If OnLoad Then Exit Sub

        Try
            ' Looks up the selected type in the estyp table and preselects its Default_rgtyp as
            ' the invoice type. If no row matches, the invoice type stays as it was, and any error
            ' during the lookup is ignored.
            For Each drKlinikTyp As DataRow In Inttables.Inttables.Tables("estyp").Rows
                If drKlinikTyp("nrestyp") = cbboxNRESTyp.SelectedValue Then
                    cbboxNRRGtyp.SelectedValue = drKlinikTyp("Default_rgtyp")
                End If
            Next
        Catch

        End Try

    End Sub

    Private Sub lblGarantText_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    '****************************  ToolStrip
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Dim firmenfenster As frmFirma
        Dim patientenfenster As Patient

        Try
            Me.Cursor = Cursors.WaitCursor
            Dim strPatnr As String
            strPatnr = cbboxNrGarant.SelectedValue

            ' Garant numbers above 49999 open the company window and lower ones open the patient
            ' window. For example, 50000 opens frmFirma and 49999 opens Patient. The string value
            ' is converted to a number for this comparison.
            If strPatnr > 49999 Then
                firmenfenster = New frmFirma
                ' Both windows become MDI children of the main window and are shown before their
                ' number is assigned.
                firmenfenster.MdiParent = Globals.Mainwindow
                firmenfenster.Show()
                firmenfenster.Firmanr = strPatnr
            Else
                patientenfenster = New Patient
                patientenfenster.MdiParent = Globals.Mainwindow
                patientenfenster.Show()
                patientenfenster.PatientNr = strPatnr
            End If
        Catch

        Finally
            ' The cursor is reset in Finally, so it also returns to normal after an error.
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub tsbtnGarantAnzeigen_Click(sender As System.Object, e As System.EventArgs) Handles tsbtnGarantAnzeigen.Click
        ' The toolbar button runs exactly the same logic as Button1.
        Button1_Click(sender, e)
    End Sub


    Private Sub lblBehandlungsgrund_Click(sender As System.Object, e As System.EventArgs) Handles lblBehandlungsgrund.Click

    End Sub

    Private Sub txtBehandlungsgrund_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtBehandlungsgrund.TextChanged

    End Sub

    Private Sub DDTBehandlungsbeginn_Click(sender As System.Object, e As System.EventArgs) Handles DDTBehandlungsbeginn.Click

    End Sub

    Private Sub DDTBehandlungsbeginn_Leave(sender As System.Object, e As System.EventArgs) Handles DDTBehandlungsbeginn.Leave
        ' Leaving the start date copies it into the end date, overwriting any end date already
        ' entered.
        Me.DDTBehandlungsende.Value = DDTBehandlungsbeginn.Value
    End Sub

    Private Sub cbboxNrtaxpunkt_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbboxNrtaxpunkt.SelectedIndexChanged

        ' All three loading flags are checked so that setting the tax-point type while data is
        ' being loaded does not prompt. Repricing is offered only for treatments with status 1 or
        ' 4.
        If OnLoad Then Exit Sub
        If Me.OnGetData Then Exit Sub
        If Globals.OnLoad Then Exit Sub
        If Not Me.Behandlungsstatus = 1 And Not Me.Behandlungsstatus = 4 Then Exit Sub

        If MsgBox("Die Taxpunkte wurden geändert. Sollen die Leitungen neu berechnet werden?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
            Leistungen_Aktualisieren()
        End If

    End Sub

    Private Sub txtSuchePrivat_TextChanged(sender As Object, e As EventArgs) Handles txtSuchePrivat.TextChanged

    End Sub

    Private Sub txtSuchePrivat_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSuchePrivat.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim db As New clsDB
            Dim ADRNr As Integer
            ' db.Search returns the chosen patient number, or -1 for no result. A valid number is
            ' turned into a formatted address by the SQL function get_adresse_firmaprivat, and its
            ' first cell goes into txtEmpfaenger.
            ADRNr = db.Search("Patient", txtSuchePrivat.Text)
            If ADRNr <> -1 Then
                db.Get_Tabledata("Adr", "", "Select dbo.get_adresse_firmaprivat(" & ADRNr.ToString & ",0) as Adresse", "", False)
                txtEmpfaenger.Text = db.dsDaten.Tables(0).Rows(0)(0)
            End If
            db.Dispose()
        End If
    End Sub

    Private Sub txtSucheFirma_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSucheFirma.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim db As New clsDB
            Dim ADRNr As Integer
            ' Same flow as the patient search but with the Firma category. The address function is
            ' called the same way for both.
            ADRNr = db.Search("Firma", txtSucheFirma.Text)
            If ADRNr <> -1 Then
                db.Get_Tabledata("Adr", "", "Select dbo.get_adresse_firmaprivat(" & ADRNr.ToString & ",0) as Adresse", "", False)
                txtEmpfaenger.Text = db.dsDaten.Tables(0).Rows(0)(0)
            End If
            db.Dispose()
        End If

    End Sub

    Private Sub btnSucheFirma_Click(sender As Object, e As EventArgs) Handles btnSucheFirma.Click

        Dim db As New clsDB
        Dim ADRNr As Integer
        ' The button version of the Enter-key company search, with the same behaviour.
        ADRNr = db.Search("Firma", txtSucheFirma.Text)
        If ADRNr <> -1 Then
            db.Get_Tabledata("Adr", "", "Select dbo.get_adresse_firmaprivat(" & ADRNr.ToString & ",0) as Adresse", "", False)
            txtEmpfaenger.Text = db.dsDaten.Tables(0).Rows(0)(0)
        End If
        db.Dispose()

    End Sub

    Private Sub btnSuchePrivat_Click(sender As Object, e As EventArgs) Handles btnSuchePrivat.Click
        Dim db As New clsDB
        Dim ADRNr As Integer
        ' The button version of the Enter-key patient search, with the same behaviour.
        ADRNr = db.Search("Patient", txtSuchePrivat.Text)
        If ADRNr <> -1 Then
            db.Get_Tabledata("Adr", "", "Select dbo.get_adresse_firmaprivat(" & ADRNr.ToString & ",0) as Adresse", "", False)
            txtEmpfaenger.Text = db.dsDaten.Tables(0).Rows(0)(0)
        End If
        db.Dispose()
    End Sub

    Public Function Vorschau_Offerte(typ As Integer)
        ' The treatment is saved first so the generated document reflects the current values. Any
        ' typ not listed below only saves.
        Save_Data()
        ' The tens digit of typ picks the second argument (1 to 5 give 1, 11 to 15 give 2, 21 to
        ' 25 give 3), and the units digit minus one gives the third. Units 1 passes False with
        ' FromFaktura, units 2 to 4 pass True with the source for their group, and units 5 passes
        ' True with FromOfferte. For example, typ 13 passes 2, 2, True, FromAuftragsbestaegigung.
        Select Case typ

            Case 1
                Globals.Rg_Funktionen.Offerte_Auftragsbestaetigung_Lieferschein(Behandlungsnr, 1, 0, False, clspdfhelper.GetEmpfaengerType.FromFaktura)
            Case 2
                Globals.Rg_Funktionen.Offerte_Auftragsbestaetigung_Lieferschein(Behandlungsnr, 1, 1, True, clspdfhelper.GetEmpfaengerType.FromOfferte)
            Case 3
                Globals.Rg_Funktionen.Offerte_Auftragsbestaetigung_Lieferschein(Behandlungsnr, 1, 2, True, clspdfhelper.GetEmpfaengerType.FromOfferte)
            Case 4
                Globals.Rg_Funktionen.Offerte_Auftragsbestaetigung_Lieferschein(Behandlungsnr, 1, 3, True, clspdfhelper.GetEmpfaengerType.FromOfferte)
            Case 5
                Globals.Rg_Funktionen.Offerte_Auftragsbestaetigung_Lieferschein(Behandlungsnr, 1, 4, True, clspdfhelper.GetEmpfaengerType.FromOfferte)
            Case 11
                Globals.Rg_Funktionen.Offerte_Auftragsbestaetigung_Lieferschein(Behandlungsnr, 2, 0, False, clspdfhelper.GetEmpfaengerType.FromFaktura)
            Case 12
                Globals.Rg_Funktionen.Offerte_Auftragsbestaetigung_Lieferschein(Behandlungsnr, 2, 1, True, clspdfhelper.GetEmpfaengerType.FromAuftragsbestaegigung)
            Case 13
                Globals.Rg_Funktionen.Offerte_Auftragsbestaetigung_Lieferschein(Behandlungsnr, 2, 2, True, clspdfhelper.GetEmpfaengerType.FromAuftragsbestaegigung)
            Case 14
                Globals.Rg_Funktionen.Offerte_Auftragsbestaetigung_Lieferschein(Behandlungsnr, 2, 3, True, clspdfhelper.GetEmpfaengerType.FromAuftragsbestaegigung)
            Case 15
                Globals.Rg_Funktionen.Offerte_Auftragsbestaetigung_Lieferschein(Behandlungsnr, 2, 4, True, clspdfhelper.GetEmpfaengerType.FromOfferte)
            Case 21
                Globals.Rg_Funktionen.Offerte_Auftragsbestaetigung_Lieferschein(Behandlungsnr, 3, 0, False, clspdfhelper.GetEmpfaengerType.FromFaktura)
            Case 22
                Globals.Rg_Funktionen.Offerte_Auftragsbestaetigung_Lieferschein(Behandlungsnr, 3, 1, True, clspdfhelper.GetEmpfaengerType.FromLieferschein)
            Case 23
                Globals.Rg_Funktionen.Offerte_Auftragsbestaetigung_Lieferschein(Behandlungsnr, 3, 2, True, clspdfhelper.GetEmpfaengerType.FromLieferschein)
            Case 24
                Globals.Rg_Funktionen.Offerte_Auftragsbestaetigung_Lieferschein(Behandlungsnr, 3, 3, True, clspdfhelper.GetEmpfaengerType.FromLieferschein)
            Case 25
                Globals.Rg_Funktionen.Offerte_Auftragsbestaetigung_Lieferschein(Behandlungsnr, 3, 4, True, clspdfhelper.GetEmpfaengerType.FromOfferte)
        End Select
    End Function

    Private Sub ToolStripButton1_Click_2(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        Dim ofd As New OpenFileDialog

        If ofd.ShowDialog = DialogResult.OK Then
            ' Only files that exist are added. The path is shown in lstdateien and stored in
            ' behandlungsdateien, with apostrophes doubled so the SQL string literal stays intact.
            If File.Exists(ofd.FileName) Then
                lstdateien.Items.Add(ofd.FileName)
                Dim strInsert As String
                strInsert = "Insert behandlungsdateien (nrbehandlung,dateiverweis,mutierer) values(" & Behandlungsnr.ToString & ",'" & Replace(ofd.FileName, "'", "''") & "'," & ActUser.ToString & ")"
                Dim ddb As New clsDB
                ddb.Exec_SQL(strInsert)
            Else
                MsgBox("Die Datei " & ofd.FileName & " ist nicht vorhanden.", MsgBoxStyle.Exclamation)
            End If
        End If


    End Sub

    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        Try
            Dim db As New clsDB
            ' Deletes the stored row of this treatment whose path matches the selected entry, then
            ' removes the entry from the list. If an error occurs, it is ignored and the remaining
            ' steps are skipped.
            db.Exec_SQL("Delete from Behandlungsdateien where nrbehandlung=" & Behandlungsnr.ToString & " and dateiverweis='" & Replace(CStr(lstdateien.SelectedItem), "'", "''") & "'")

            lstdateien.Items.Remove(lstdateien.SelectedItem)
        Catch

        End Try
    End Sub

    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        ' Checks every listed path and shows one message for each missing file. Existing files
        ' cause no action.
        For Each strdatei As String In lstdateien.Items
            If File.Exists(strdatei) Then

            Else
                MsgBox("Die Datei " & strdatei & " ist nicht vorhanden!")
            End If
        Next
    End Sub

End Class
