''' <summary>
''' Formulare: die Auswertungen (Tabelle auswertung) mit Datei, SQL und Drucker bearbeiten.
''' Ein Druckerprofil (Auswertungen\PrinterConfig\*.txt) hat je Zeile "auswertungnr=Drucker"
''' (leerer Drucker = Standarddrucker); Change_Profile trägt diese Drucker bei den Auswertungen ein.
''' </summary>
Public Class frmAuswertungen
    Dim db As New clsDB

    Private Sub frmAuswertungen_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        db.Get_Tabledata("auswertung", "order by auswertungnr", "", "", False, Nothing)
        grdAuswertungen.DataSource = db.dsDaten.Tables(0)
    End Sub

    Private Sub tsbtnSpeichern_Click(sender As Object, e As EventArgs) Handles tsbtnSpeichern.Click
        grdAuswertungen.EndEdit()
        db.Update_Data()
    End Sub

    Public Sub Change_Profile(datei As String)
        If Not IO.File.Exists(datei) Then Exit Sub
        Dim pdb As New clsDB
        pdb.Get_Tabledata("auswertung", "", "", "", False, Nothing)
        For Each zeile As String In IO.File.ReadAllLines(datei)
            Dim teile As String() = zeile.Split("="c)
            If teile.Length = 2 AndAlso IsNumeric(teile(0)) Then
                For Each row As DataRow In pdb.dsDaten.Tables(0).Select("auswertungnr=" & CInt(teile(0)))
                    row("drucker") = teile(1).Trim
                Next
            End If
        Next
        pdb.Update_Data()
        pdb.Dispose()
    End Sub

End Class
