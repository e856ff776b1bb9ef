''' <summary>
''' Datenbankwahl: listet die Verbindungen aus Connectionstrings.cfg (eine Verbindungszeichenfolge pro
''' Zeile) und gibt die gewählte in Connectionstring zurück.
''' </summary>
Public Class frmDBConnection

    Public Connectionstring As String = ""

    Private Sub frmDBConnection_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lstConnections.Items.Clear()
        For Each zeile As String In System.IO.File.ReadAllLines(Application.StartupPath + "\Connectionstrings.cfg")
            If zeile.Trim <> "" Then lstConnections.Items.Add(zeile.Trim)
        Next
        If lstConnections.Items.Count > 0 Then lstConnections.SelectedIndex = 0
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click, lstConnections.DoubleClick
        If lstConnections.SelectedItem Is Nothing Then Exit Sub
        Connectionstring = lstConnections.SelectedItem.ToString
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

End Class
