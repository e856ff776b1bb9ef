' Parallel laufende Testklassen lesen My.Settings gleichzeitig zum ersten Mal; unter Mono wirft das
' sporadisch ("Item has already been added. Key: TempPath"). Fenster gehören ohnehin in einen Thread.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Hilfen für die Tests: Datenbankverbindung und das Beantworten modaler Dialoge.</summary>
Public Module TestHilfe

    ''' <summary>Verbindet mit der Datenbank aus DPM_DB (sonst der Vorgabe dpm).</summary>
    Public Sub Verbinden()
        Dim name As String = Environment.GetEnvironmentVariable("DPM_DB")
        If Not String.IsNullOrEmpty(name) Then
            DPM2016.My.MySettings.Default.ConnectionString = "Host=localhost;Port=5432;Database=" & name & ";Username=dpm;Password=dpm"
        End If
        ' Der Testhost ist Application.StartupPath; dort erwartet das Programm die Druckerprofile.
        IO.Directory.CreateDirectory(Application.StartupPath & "\" & Auswertungsverzeichnis & "\PrinterConfig")
    End Sub

    Public Function Wert(sql As String, Optional parameter As Object = "") As String
        Using db As New clsDB
            Return db.Get_Datavalue(sql, parameter)
        End Using
    End Function

    Public Sub Ausfuehren(sql As String)
        Using db As New clsDB
            db.Exec_SQL(sql)
        End Using
    End Sub

    ''' <summary>Alle Steuerelemente unter c, auch in Gruppen.</summary>
    Public Function Alle(c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control).SelectMany(Function(k) {k}.Concat(Alle(k)))
    End Function

End Module

''' <summary>
''' Klickt, solange es lebt, in jedem offenen modalen Dialog den Knopf mit dem Text knopf
''' (WinForms-Timer, läuft also in der Nachrichtenschleife des Dialogs). Mit eingabe schreibt er sie
''' zuerst in das Eingabefeld des Dialogs (den Dateinamen im Dateidialog, sonst das erste Textfeld).
''' </summary>
Public Class DialogKlicker
    Implements IDisposable

    Private WithEvents timer As New Timer With {.Interval = 100}
    Private ReadOnly knopf As String, eingabe As String
    Public Geklickt As Integer

    Public Sub New(knopf As String, Optional eingabe As String = Nothing)
        Me.knopf = knopf
        Me.eingabe = eingabe
        timer.Start()
    End Sub

    Private Sub timer_Tick(sender As Object, e As EventArgs) Handles timer.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
            If Not f.Modal Then Continue For
            Dim b As Button = Alle(f).OfType(Of Button).FirstOrDefault(Function(k) k.Text.Replace("&", "") = knopf)
            If b Is Nothing Then Continue For
            If eingabe IsNot Nothing Then
                Dim box As Control = Alle(f).OfType(Of ComboBox).FirstOrDefault(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
                If box Is Nothing Then box = Alle(f).FirstOrDefault(Function(c) c.GetType Is GetType(TextBox))
                If box Is Nothing Then Continue For
                box.Text = eingabe
            End If
            Geklickt += 1
            b.PerformClick()
            Exit Sub
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        timer.Dispose()
    End Sub

End Class
