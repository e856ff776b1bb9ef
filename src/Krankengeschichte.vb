''' <summary>
''' Journal (Krankengeschichte) des Patienten, der neueste Eintrag zuoberst, und ein Feld für einen
''' neuen Eintrag.
''' </summary>
Public Class Krankengeschichte
    Private m_patientnr As Integer

    ''' <summary>Setzen lädt das Journal dieses Patienten.</summary>
    Public Property Patientnr As Integer
        Get
            Return m_patientnr
        End Get
        Set(value As Integer)
            m_patientnr = value
            Refresh_KG()
        End Set
    End Property

    Public Sub Refresh_KG()
        Dim db As New clsDB
        db.Get_Tabledata("Krankengeschichte", "", "select k.id, k.datum, k.eintrag, u.name as benutzer from krankengeschichte k " &
                         "left join benutzer u on u.nrbenutzer=k.mutierer where k.nrpatient=@p1 order by k.datum desc, k.id desc", "", False, m_patientnr)
        c1Journal.DataSource = db.dsDaten.Tables(0)
        db.Dispose()
    End Sub

    Private Sub btnHinzufuegen_Click(sender As Object, e As EventArgs) Handles btnHinzufuegen.Click
        If txtEintrag.Text.Trim = "" Then Exit Sub
        Dim db As New clsDB
        db.Get_Tabledata("Krankengeschichte", "", "select * from krankengeschichte where nrpatient=@p1", "", False, m_patientnr)
        Dim r As DataRow = db.dsDaten.Tables(0).NewRow
        r("nrpatient") = m_patientnr
        r("datum") = Now
        r("eintrag") = txtEintrag.Text
        r("mutierer") = ActUser
        db.dsDaten.Tables(0).Rows.Add(r)
        db.Update_Data()
        db.Dispose()
        txtEintrag.Text = ""
        Refresh_KG()
    End Sub

    ' Die Spalten entstehen erst beim Binden, auf einem verborgenen Reiter erst, wenn er angezeigt wird.
    Private Sub c1Journal_DataBindingComplete(sender As Object, e As DataGridViewBindingCompleteEventArgs) Handles c1Journal.DataBindingComplete
        Dim spaltentitel As New Tabellenspalte
        spaltentitel.Spaltentitel_aktualisieren(c1Journal, "Krankengeschichte", c1Journal.DataSource, True)
    End Sub

End Class
