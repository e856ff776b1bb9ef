Public Class frmReportView

    Public Sub New(reportnr As Integer, design As Boolean, titel As String, where As String, key As String, alsPDF As Boolean)
        InitializeComponent()
    End Sub

    Public Sub Fakturierung(reportnr As Integer, behandlungsnr As Integer, titel As String, rate As Integer, p1 As Integer, p2 As Integer, erste_Rechnung As Boolean)
    End Sub

    Public Sub Print_Rechnung(alsPDF As Boolean, entwurf As Boolean, p1 As Integer, p2 As Integer, p3 As Integer, titel As String)
    End Sub

End Class
