Public Class frmMsgbox

    Public Shadows Sub set_text(text As String, ja As String, nein As String, abbrechen As String)
    End Sub

End Class
