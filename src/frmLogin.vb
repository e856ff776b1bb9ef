''' <summary>
''' Anmeldung. Check_User meldet einen aktiven Benutzer, dessen Login der Betriebssystem-Benutzer
''' ist, sofort an; sonst fragt der Dialog Name und Kennwort. Abbrechen schliesst mit Abort.
''' </summary>
Public Class frmLogin

    Public Function Check_User() As Boolean
        Dim db As New clsDB
        Dim nr As String = db.Get_Datavalue("select nrbenutzer from benutzer where aktiv=true and lower(login)=lower(@p1)", Environment.UserName)
        db.Dispose()
        If nr = "" Then Return False
        ActUser = CInt(nr)
        LoggedIn = True
        Return True
    End Function

    ''' <summary>Prüft Login und Kennwort; bei Erfolg sind ActUser und LoggedIn gesetzt.</summary>
    Public Function Anmelden(login As String, passwort As String) As Boolean
        Dim db As New clsDB
        db.Get_Tabledata("Benutzer", "", "select nrbenutzer from benutzer where aktiv=true and lower(login)=lower(@p1) and passwort=@p2", "", False, New Object() {login, passwort})
        db.Dispose()
        If db.dsDaten.Tables(0).Rows.Count = 0 Then Return False
        ActUser = db.dsDaten.Tables(0).Rows(0)("nrbenutzer")
        LoggedIn = True
        Return True
    End Function

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        If Anmelden(txtBenutzer.Text, txtPasswort.Text) Then
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Else
            MsgBox("Benutzername oder Kennwort ist falsch.", MsgBoxStyle.Exclamation)
            txtPasswort.Text = ""
            txtPasswort.Focus()
        End If
    End Sub

    Private Sub frmLogin_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If Me.DialogResult <> DialogResult.OK Then Me.DialogResult = DialogResult.Abort
    End Sub

End Class
