''' <summary>
''' Stammdaten des Patienten (Zeile in privat). Wie in Benhandungdetail heisst jedes Feld Präfix
''' (txt, chk, ddt, cbbox) + Spaltenname; PatientNr lädt die Zeile, PatSaved schreibt sie zurück.
''' Geschlecht wird als Index der Auswahl gespeichert: "1" weiblich, "2" männlich (VTX: 1 = F).
''' </summary>
Public Class PatientDetails
    Private WithEvents evh As Generic_Event_Handler = Globals.EVH
    Private m_nrpatient As Integer

    Public Property HasChanges As Boolean
    ''' <summary>"Name Vorname"; der Titel des Patientenfensters folgt diesem Wert.</summary>
    Public Property Patientname As String = ""

    Public Property PatientNr As Integer
        Get
            Return m_nrpatient
        End Get
        Set(value As Integer)
            m_nrpatient = value
            Laden(Me, value)
            HasChanges = False
            Patientname = txtName.Text & " " & txtVorname.Text
            evh.Fire_PatName_Changed(Patientname, value)
        End Set
    End Property

    Private Sub ChangesMade(sender As Object, e As EventArgs) Handles txtName.TextChanged, txtVorname.TextChanged, txtStrasse.TextChanged,
            txtPLZ.TextChanged, txtOrt.TextChanged, txtTelp.TextChanged, ddtGEBDAT.TextChanged, cbboxgeschlecht.SelectedIndexChanged,
            txtahvnr.TextChanged, txtGLN.TextChanged, ddtGueltigab.TextChanged, chkaktiv.CheckedChanged
        HasChanges = True
    End Sub

    ''' <summary>A closed window's control stops listening, so it no longer saves or renames on PatSaved.</summary>
    Private Sub PatientDetails_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        evh = Nothing
    End Sub

    Private Sub evh_PatSaved(Nr As Integer) Handles evh.PatSaved
        If Nr <> PatientNr Then Exit Sub
        Speichern(Me, Nr)
        HasChanges = False
        Patientname = txtName.Text & " " & txtVorname.Text
        evh.Fire_PatName_Changed(Patientname, Nr)
    End Sub

    ''' <summary>Lädt die privat-Zeile nr in die Felder von container (auch in Gruppen).</summary>
    Friend Shared Sub Laden(container As Control, nr As Integer)
        Dim db As New clsDB
        db.Get_Tabledata("Privat", "", "select * from privat where nrprivat=@p1", "", False, nr)
        Get_Data_Controls(container, db.dsDaten.Tables(0).Rows(0))
        db.Dispose()
    End Sub

    ''' <summary>Schreibt die Felder von container in die privat-Zeile nr (mit mutiert_am, mutierer).</summary>
    Friend Shared Sub Speichern(container As Control, nr As Integer)
        Dim db As New clsDB
        db.Get_Tabledata("Privat", "", "select * from privat where nrprivat=@p1", "", False, nr)
        Dim R As DataRow = db.dsDaten.Tables(0).Rows(0)
        Save_Controldata(container, R)
        R.Item("mutiert_am") = Now
        R.Item("mutierer") = ActUser
        db.Update_Data()
        db.Dispose()
    End Sub

    ''' <summary>Spalte, die das Feld zeigt (Name ohne Präfix), oder "".</summary>
    Private Shared Function Spalte(ctl As Control, t As DataTable) As String
        For Each praefix As String In {"txt", "chk", "ddt", "cbbox"}
            If ctl.Name.ToLower.StartsWith(praefix) AndAlso t.Columns.Contains(ctl.Name.Substring(praefix.Length)) Then
                Return ctl.Name.Substring(praefix.Length)
            End If
        Next
        Return ""
    End Function

    Private Shared Sub Get_Data_Controls(container As Control, R As DataRow)
        For Each ctl As Control In container.Controls
            Get_Data_Controls(ctl, R)
            Dim c As String = Spalte(ctl, R.Table)
            If c = "" Then Continue For
            If TypeOf ctl Is CheckBox Then
                CType(ctl, CheckBox).Checked = R.Item(c).Equals(True)
            ElseIf TypeOf ctl Is DevComponents.Editors.DateTimeAdv.DateTimeInput Then
                ' An empty date shows as DateTime.MinValue (empty field).
                CType(ctl, DevComponents.Editors.DateTimeAdv.DateTimeInput).Value = If(IsDBNull(R.Item(c)), DateTime.MinValue, R.Item(c))
            ElseIf TypeOf ctl Is ComboBox Then
                CType(ctl, ComboBox).SelectedIndex = Val(R.Item(c).ToString)
            Else
                ctl.Text = R.Item(c).ToString
            End If
        Next
    End Sub

    Private Shared Sub Save_Controldata(container As Control, R As DataRow)
        For Each ctl As Control In container.Controls
            Save_Controldata(ctl, R)
            Dim c As String = Spalte(ctl, R.Table)
            If c = "" Then Continue For
            If TypeOf ctl Is CheckBox Then
                R.Item(c) = CType(ctl, CheckBox).Checked
            ElseIf TypeOf ctl Is DevComponents.Editors.DateTimeAdv.DateTimeInput Then
                ' Dates before 1901, such as the MinValue of an empty field, are stored as NULL.
                Dim d As Date = CType(ctl, DevComponents.Editors.DateTimeAdv.DateTimeInput).Value
                R.Item(c) = If(d.Year < 1901, DBNull.Value, d)
            ElseIf TypeOf ctl Is ComboBox Then
                R.Item(c) = CType(ctl, ComboBox).SelectedIndex.ToString
            ElseIf R.Table.Columns(c).DataType Is GetType(String) Then
                R.Item(c) = ctl.Text
            Else
                R.Item(c) = Val(ctl.Text)
            End If
        Next
    End Sub

End Class
