''' <summary>Rich-Text-Editor: RTF-Dateien öffnen, bearbeiten und speichern.</summary>
Public Class frmrtf

    Private Sub tsbtnOeffnen_Click(sender As Object, e As EventArgs) Handles tsbtnOeffnen.Click
        ' Only .rtf files are offered.
        OpenFileDialog1.Filter = "Rich Text (*.rtf)|*.rtf"
        If OpenFileDialog1.ShowDialog = DialogResult.OK Then
            ' LoadFile with a path reads the file as RTF, replacing the current content.
            RichTextBox1.LoadFile(OpenFileDialog1.FileName)
        End If
    End Sub

    Private Sub tsbtnSpeichern_Click(sender As Object, e As EventArgs) Handles tsbtnSpeichern.Click
        SaveFileDialog1.Filter = "Rich Text (*.rtf)|*.rtf"
        If SaveFileDialog1.ShowDialog = DialogResult.OK Then
            ' SaveFile with a path writes the content as RTF to the chosen file.
            RichTextBox1.SaveFile(SaveFileDialog1.FileName)
        End If
    End Sub

End Class
