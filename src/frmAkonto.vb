''' <summary>
''' Lets the user pick a file, PDF or Word or any type, and puts the chosen path into TextBox1.
''' </summary>
Public Class frmAkonto

    Private Sub btnDurchsuchen_Click(sender As Object, e As EventArgs) Handles btnDurchsuchen.Click
        OpenFileDialog1.Filter = "PDF-Dokumente (*.pdf)|*.pdf|Word-Dokumente (*.docx)|*.docx|Alle Dateien (*.*)|*.*"
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then TextBox1.Text = OpenFileDialog1.FileName
    End Sub

End Class
