Public Class clspdfhelper
    Public Enum GetEmpfaengerType
        FromFaktura
        FromLastFaktura
        FromOfferte
        FromAuftragsbestaegigung
        FromLieferschein
    End Enum

    Public Sub Create_Archivdoc(typ As GetEmpfaengerType, datei As String, titel As String, nr As Integer)
    End Sub

    Public Sub HandlePDF(alsPDF As Boolean, alsMail As Boolean, mailtext As Integer, von As clsMailClient.EmpfangerFrom, nr As Integer)
    End Sub
End Class
