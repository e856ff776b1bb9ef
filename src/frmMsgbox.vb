''' <summary>Frage mit drei Knöpfen; sie antworten Yes, No und Cancel.</summary>
Public Class frmMsgbox

    Public Shadows Sub set_text(text As String, ja As String, nein As String, abbrechen As String)
        lblText.Text = text
        btnJa.Text = ja
        btnNein.Text = nein
        btnAbbrechen.Text = abbrechen
    End Sub

End Class
