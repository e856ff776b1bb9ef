Public Class clsDok
    Public Sub Delete_Doks(nrbehandlung As String)
    End Sub

    Public Function Get_Aktono_Dokument(id As Object) As String
        Return ""
    End Function

    Public Sub Save_Akonto_Document(id As Integer, datei As Object)
    End Sub
End Class
