Public Class frmAuswertungen

    Public Sub Chenge_Profile(datei As String)
    End Sub

End Class
