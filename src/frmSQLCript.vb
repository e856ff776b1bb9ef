''' <summary>SQL-Script: führt das eingegebene oder aus einer Datei geladene SQL auf der Datenbank aus.</summary>
Public Class frmSQLCript

    Private Sub tsbtnLaden_Click(sender As Object, e As EventArgs) Handles tsbtnLaden.Click
        OpenFileDialog1.Filter = "SQL-Scripts (*.sql)|*.sql|Alle Dateien (*.*)|*.*"
        If OpenFileDialog1.ShowDialog = DialogResult.OK Then
            ' Replaces the editor text with the whole file; nothing runs until Ausführen is
            ' clicked.
            txtSQL.Text = IO.File.ReadAllText(OpenFileDialog1.FileName)
        End If
    End Sub

    Private Sub tsbtnAusfuehren_Click(sender As Object, e As EventArgs) Handles tsbtnAusfuehren.Click
        ' Empty or whitespace-only text runs nothing.
        If txtSQL.Text.Trim = "" Then Exit Sub
        Dim db As New clsDB
        ' Any exception is shown as a message instead of propagating, so db is disposed after
        ' either outcome.
        Try
            db.Exec_SQL(txtSQL.Text)
            MsgBox("Das Script wurde ausgeführt.", MsgBoxStyle.Information)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
        db.Dispose()
    End Sub

End Class
