''' <summary>Stammdaten: die Optionen (Tabelle optionen) bearbeiten und speichern.</summary>
Public Class frmStammdaten
    ''' <summary>
    ''' Kept for the form's lifetime so Speichern writes the grid's edits through the same clsDB
    ''' that loaded them.
    ''' </summary>
    Dim db As New clsDB

    Private Sub frmStammdaten_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        db.Get_Tabledata("optionen", "order by nroption", "", "", False, Nothing)
        grdOptionen.DataSource = db.dsDaten.Tables(0)
        grdOptionen.Columns("nroption").ReadOnly = True
    End Sub

    Private Sub tsbtnSpeichern_Click(sender As Object, e As EventArgs) Handles tsbtnSpeichern.Click
        ' Commits a cell still in edit mode; otherwise its value would be left out of the save.
        grdOptionen.EndEdit()
        db.Update_Data()
    End Sub

End Class
