''' <summary>Hinweis auf den Demo-Modus, oder mit einem Text der Über-Dialog.</summary>
Public Class frmDemoMode

    Public Sub New(text As String)
        InitializeComponent()
        ' An empty text selects the demo notice. Any other text becomes the window title and is
        ' followed by product name and version.
        If text = "" Then
            Me.Text = "Demo-Modus"
            lblText.Text = "Es wurde keine gültige Lizenzdatei gefunden." & vbCrLf & vbCrLf &
                "Das Programm läuft im Demo-Modus und kann 30 Tage verwendet werden."
        Else
            Me.Text = text
            lblText.Text = text & vbCrLf & vbCrLf & Globals.Productname & " " & Application.ProductVersion
        End If
    End Sub

End Class
