Partial Public Module Globals

    ''' <summary>
    ''' Lizenz aus keyfile.key: Zeilen "Gueltigbis=yyyy-MM-dd", "DMS=True|False" und
    ''' "Signatur=&lt;Base64&gt;", eine RSA-SHA256-Signatur über die beiden ersten Zeilen, geprüft mit dem
    ''' öffentlichen Schlüssel unten. Ohne gültige Datei läuft das Programm im Demo-Modus.
    ''' </summary>
    Public Class License
        ''' <summary>
        ''' RSA public key in the XML form that FromXmlString reads; it can only verify signatures,
        ''' not create them.
        ''' </summary>
        Private Const PublicKey As String = "<RSAKeyValue><Modulus>u6HCUgHRNLbX6smLUvSeW1NLhleiO49Dg7+LXOgzhn81HlXR0CooEaH9Mqox98MiY86h8mQFzl8V/sLBwi0RPUQATMG9s514EC7j4IOVM+ei5nDa7EX7Q9Lca3BizWgGTk8uZ1g3bsX7BCCZFQqYjIwsJL7wvyZDpfYRFhRuSet4pykVB96ap9hmHb5muWSMZe6QzBCZk7vbjaGelYy5YyzwIlo0fFHBhQKM8X+O/jSui3bT85W7IW3lkKDVhIff+GMkUKsB1yxLIKw6wyJKsSsy5ZG75KBK2blI1v2xo7je0NLtLqdDAAhm6iOLQ98xnMeKNlq2ZjFTzZqHUu02tQ==</Modulus><Exponent>AQAB</Exponent></RSAKeyValue>"

        Public Shared DemoMode As Boolean = True
        Public Shared DMS As Boolean = False
        Public Shared Gueltigbis As Date

        Public Shared Sub Read_LicenseFile(datei As String)
            ' Reset first, so a failed read falls back to demo mode even after an earlier
            ' successful one.
            DemoMode = True
            DMS = False
            ' Any exception, such as a missing file, fewer than three lines, bad Base64 or an
            ' unparsable date, lands in the empty Catch and leaves demo mode on.
            Try
                Dim zeilen As String() = System.IO.File.ReadAllLines(datei)
                ' The signed text is exactly the first two lines joined by a single LF;
                ' ReadAllLines drops the file's own line endings, so files with CRLF verify too.
                Dim inhalt As String = zeilen(0) & vbLf & zeilen(1)
                Dim signatur As Byte() = Convert.FromBase64String(zeilen(2).Substring("Signatur=".Length))
                Using rsa As New RSACryptoServiceProvider()
                    rsa.FromXmlString(PublicKey)
                    If Not rsa.VerifyData(Encoding.UTF8.GetBytes(inhalt), CryptoConfig.MapNameToOID("SHA256"), signatur) Then Exit Sub
                End Using
                Gueltigbis = Date.ParseExact(zeilen(0).Substring("Gueltigbis=".Length), "yyyy-MM-dd", Globalization.CultureInfo.InvariantCulture)
                ' Case-sensitive: only the exact text True enables DMS.
                DMS = zeilen(1).Substring("DMS=".Length) = "True"
                ' Set last, so demo mode ends only when both the signature and the date are valid.
                DemoMode = False
            Catch
            End Try
        End Sub
    End Class

End Module
