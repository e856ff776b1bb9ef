''' <summary>
''' Schreibt einen Mailentwurf (.eml mit X-Unsent, die Dateien als Anhang) in My.Settings.TempPath und
''' öffnet ihn im Mailprogramm. Es wird kein Mailserver angesprochen.
''' </summary>
Public Class clsMailClient

    ''' <summary>Woher der Empfänger kommt: Behandlung = ihr Garant, sonst ihr Patient.</summary>
    Public Enum EmpfangerFrom
        Behandlung
    End Enum

    Public Function Entwurf_Erstellen(von As EmpfangerFrom, nr As Integer, mailtext As Integer, dateien As List(Of String)) As String
        Dim an, betreff, inhalt As String
        Using db As New clsDB
            ' Garant numbers of 50000 or more are looked up in firma and smaller positive ones in
            ' privat. With a garant of 0 or less, the patient's own address from privat is used.
            ' For example, nrgarant 50012 reads firma 50012, and nrgarant 812 reads privat 812.
            an = db.Get_Datavalue("select case when b.nrgarant >= 50000 then (select mail from firma where nrfirma=b.nrgarant) " &
                                  "when b.nrgarant > 0 then (select mail from privat where nrprivat=b.nrgarant) " &
                                  "else (select mail from privat where nrprivat=b.nrpatient) end from behandlu b where b.nrbehandlung=@p1", nr)
            betreff = db.Get_Datavalue("select betreff from mailtexte where nrmailtext=@p1", mailtext)
            inhalt = db.Get_Datavalue("select text from mailtexte where nrmailtext=@p1", mailtext)
        End Using
        ' A new GUID makes the boundary unique for each draft. The underscore cannot occur in
        ' base64, so no body or attachment line can match the boundary.
        Dim grenze As String = "DPM_" & Guid.NewGuid.ToString("N")
        Dim sb As New System.Text.StringBuilder
        sb.Append("X-Unsent: 1" & vbCrLf & "To: " & an & vbCrLf)
        ' The subject is written as a UTF-8 base64 encoded word, so umlauts survive in a header
        ' that must otherwise be ASCII.
        sb.Append("Subject: =?utf-8?B?" & Convert.ToBase64String(System.Text.Encoding.UTF8.GetBytes(betreff)) & "?=" & vbCrLf)
        sb.Append("MIME-Version: 1.0" & vbCrLf & "Content-Type: multipart/mixed; boundary=""" & grenze & """" & vbCrLf & vbCrLf)
        sb.Append("--" & grenze & vbCrLf & "Content-Type: text/plain; charset=utf-8" & vbCrLf & "Content-Transfer-Encoding: base64" & vbCrLf & vbCrLf)
        ' InsertLineBreaks wraps the base64 text every 76 characters, which keeps lines within
        ' mail line-length limits. Attachments are wrapped the same way.
        sb.Append(Convert.ToBase64String(System.Text.Encoding.UTF8.GetBytes(inhalt), Base64FormattingOptions.InsertLineBreaks) & vbCrLf)
        For Each d As String In dateien
            Dim name As String = IO.Path.GetFileName(d)
            Dim typ As String = If(name.ToLower.EndsWith(".pdf"), "application/pdf", "application/octet-stream")
            sb.Append("--" & grenze & vbCrLf & "Content-Type: " & typ & "; name=""" & name & """" & vbCrLf)
            sb.Append("Content-Disposition: attachment; filename=""" & name & """" & vbCrLf & "Content-Transfer-Encoding: base64" & vbCrLf & vbCrLf)
            sb.Append(Convert.ToBase64String(IO.File.ReadAllBytes(d), Base64FormattingOptions.InsertLineBreaks) & vbCrLf)
        Next
        ' The boundary with a trailing "--" closes the multipart body. Without it, mail programs
        ' may treat the last part as incomplete.
        sb.Append("--" & grenze & "--" & vbCrLf)
        ' Backslashes in the setting are turned into the system separator, so the folder also
        ' resolves on Unix.
        Dim ordner As String = My.Settings.TempPath.Replace("\"c, IO.Path.DirectorySeparatorChar)
        IO.Directory.CreateDirectory(ordner)
        ' Treatment number plus a millisecond timestamp keeps repeated drafts for the same
        ' treatment from overwriting each other. GetFullPath hands the opener an absolute path.
        Dim datei As String = IO.Path.GetFullPath(IO.Path.Combine(ordner, "Mail_" & nr.ToString & "_" & Now.ToString("yyyyMMdd_HHmmss_fff") & ".eml"))
        IO.File.WriteAllText(datei, sb.ToString)
        clspdfhelper.Oeffnen(datei)
        Return datei
    End Function

End Class
