''' <summary>
''' Liste der Patienten (privat) oder Firmen (firma), deren Name mit dem Suchtext beginnt. Als Dialog
''' von clsDB.Search geben OK und Doppelklick die gewählte Nummer zurück (Nummer); als MDI-Fenster
''' (Menü Suchen) öffnet der Doppelklick das Patientenfenster auf diesem Patienten.
''' </summary>
Public Class frmSuche
    Public Nummer As Integer = -1
    Public Treffer As DataTable
    Private Art As String = "Patient"

    ''' <summary>Zeigt die Treffer von kind ("Patient" oder "Firma") für text und gibt ihre Anzahl zurück.</summary>
    Public Function Suchen(kind As String, text As String) As Integer
        Dim db As New clsDB
        Art = kind
        txtSuche.Text = text
        If kind = "Firma" Then
            db.Get_Tabledata("Firma", "", "select nrfirma as nr, name1 as name, name2 as zusatz, plz, ort from firma where name1 ilike @p1 order by name1, ort, nrfirma", "", False, text & "%")
        Else
            db.Get_Tabledata("Privat", "", "select nrprivat as nr, name, vorname, plz, ort, gebdat from privat where nrprivat>0 and name ilike @p1 order by name, vorname, ort, nrprivat", "", False, text & "%")
        End If
        Treffer = db.dsDaten.Tables(0)
        dgSuche.DataSource = Treffer
        db.Dispose()
        Return Treffer.Rows.Count
    End Function

    Private Sub txtSuche_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSuche.KeyDown
        If e.KeyCode = Keys.Enter Then Suchen(Art, txtSuche.Text)
    End Sub

    Private Sub Waehlen(sender As Object, e As EventArgs) Handles btnOK.Click, dgSuche.DoubleClick
        If dgSuche.CurrentRow Is Nothing Then Exit Sub
        Nummer = dgSuche.CurrentRow.Cells("nr").Value
        If Me.Modal Then
            Me.DialogResult = DialogResult.OK
        Else
            Dim frm As New Patient
            frm.MdiParent = Me.MdiParent
            frm.Show()
            frm.PatientNr = Nummer
        End If
    End Sub

    Private Sub btnAbbrechen_Click(sender As Object, e As EventArgs) Handles btnAbbrechen.Click
        Me.Close()
    End Sub

End Class
