''' <summary>Schreibt Meldungen an das Ende von dpm.log im Temp-Verzeichnis.</summary>
Public Class clsLog

    Public Enum Logtype
        Info = 0
        ApplError = 1
        DBError = 2
    End Enum

    Public Sub Writelog(text As String, typ As Logtype)
        ' Any error, such as a missing TempPath folder or a locked file, is swallowed, so logging
        ' never interrupts the caller.
        Try
            Dim pfad As String = System.IO.Path.Combine(My.Settings.TempPath, "dpm.log")
            System.IO.File.AppendAllText(pfad, Now.ToString("yyyy-MM-dd HH:mm:ss") & vbTab & typ.ToString & vbTab & text & vbCrLf)
        Catch
        End Try
    End Sub

End Class
