''' <summary>
''' Datenzugriff. Get_Tabledata füllt dsDaten mit einer Tabelle und merkt sich Adapter und
''' CommandBuilder, damit Update_Data Änderungen und neue Zeilen zurückschreibt;
''' Get_Tabledata_for_Update / daten / Update_Tabledata sind dasselbe Paar für einen zweiten Satz.
''' </summary>
Public Class clsDB
    Implements IDisposable

    Public dsDaten As New DataSet
    Public daten As New DataSet

    Private ReadOnly connection As NpgsqlConnection
    Private adapter As NpgsqlDataAdapter
    Private builder As NpgsqlCommandBuilder
    Private adapterUpdate As NpgsqlDataAdapter
    Private builderUpdate As NpgsqlCommandBuilder

    Public Sub New()
        connection = New NpgsqlConnection(My.Settings.ConnectionString)
    End Sub

    ''' <summary>
    ''' Passt die zwei T-SQL-Formen an, die kein Datenbankobjekt abdecken kann:
    ''' "select top N …" wird "select … limit N", "insert X (…)" wird "insert into X (…)".
    ''' </summary>
    Private Function Adapt_SQL(sql As String) As String
        Dim m As Match = Regex.Match(sql, "^\s*select\s+top\s+(\d+)\s+(.*)$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
        If m.Success Then sql = "select " & m.Groups(2).Value & " limit " & m.Groups(1).Value
        Return Regex.Replace(sql, "^\s*insert\s+(?!into\b)(\w+)\s*\(", "insert into $1 (", RegexOptions.IgnoreCase)
    End Function

    Private Function Create_Command(sql As String) As NpgsqlCommand
        Return New NpgsqlCommand(Adapt_SQL(sql), connection)
    End Function

    ''' <summary>
    ''' Lädt sql, oder, wenn sql leer ist, "select * from tabelle where" in dsDaten.Tables(0).
    ''' parameter (ein Wert oder ein Array) wird als @p1, @p2, … gebunden.
    ''' </summary>
    Public Function Get_Tabledata(tabelle As String, where As String, sql As String, Optional sort As String = "", Optional cached As Boolean = False, Optional parameter As Object = Nothing) As Boolean
        If sql = "" Then sql = "select * from " & tabelle & " " & where
        Dim cmd As NpgsqlCommand = Create_Command(sql)
        If parameter IsNot Nothing Then
            Dim werte As Object() = If(TypeOf parameter Is Object(), CType(parameter, Object()), New Object() {parameter})
            For i As Integer = 0 To werte.Length - 1
                cmd.Parameters.AddWithValue("p" & (i + 1), werte(i))
            Next
        End If
        adapter = New NpgsqlDataAdapter(cmd)
        builder = New NpgsqlCommandBuilder(adapter)
        dsDaten = New DataSet
        dsDaten.Tables.Add(tabelle)
        adapter.Fill(dsDaten.Tables(0))
        Return True
    End Function

    Public Sub Update_Data()
        adapter.Update(dsDaten.Tables(0))
    End Sub

    Public Function Get_Tabledata_for_Update(sql As String, cached As Boolean) As Boolean
        adapterUpdate = New NpgsqlDataAdapter(Create_Command(sql))
        builderUpdate = New NpgsqlCommandBuilder(adapterUpdate)
        daten = New DataSet
        daten.Tables.Add("daten")
        adapterUpdate.Fill(daten.Tables(0))
        Return True
    End Function

    Public Sub Update_Tabledata()
        adapterUpdate.Update(daten.Tables(0))
    End Sub

    ''' <summary>Wert einer Option als Text, "" wenn es sie nicht gibt.</summary>
    Public Function Get_Option(nr As Integer, Optional cached As Boolean = True) As String
        Return Get_Datavalue("select wert from optionen where nroption=@p1", nr)
    End Function

    ''' <summary>Gespeichertes SQL-Statement (in SQLStatements zwischengespeichert).</summary>
    Public Function Get_SQL(nr As Integer) As String
        If Not SQLStatements.ContainsKey(nr) Then
            SQLStatements(nr) = Get_Datavalue("select sqlstatement from sqlstatements where nrsql=@p1", nr)
        End If
        Return SQLStatements(nr)
    End Function

    ''' <summary>
    ''' Erste Zelle des Ergebnisses als Text ("" wenn keine Zeile); value wird als Parameter @p1
    ''' gebunden, wenn einer angegeben ist.
    ''' </summary>
    Public Function Get_Datavalue(sql As String, value As Object) As String
        Using cmd As NpgsqlCommand = Create_Command(sql)
            If Not (TypeOf value Is String AndAlso value = "") Then cmd.Parameters.AddWithValue("p1", value)
            Open()
            Dim result As Object = cmd.ExecuteScalar()
            If result Is Nothing OrElse IsDBNull(result) Then Return ""
            Return result.ToString
        End Using
    End Function

    Public Sub Exec_SQL(sql As String)
        Using cmd As NpgsqlCommand = Create_Command(sql)
            Open()
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Private Sub Open()
        If connection.State <> ConnectionState.Open Then connection.Open()
    End Sub

    ''' <summary>
    ''' Nächster freier Schlüssel der Tabelle (Primärschlüssel + 1); Firmen beginnen bei 50000.
    ''' </summary>
    Public Function Get_DBKey(tabelle As String) As Integer
        Dim spalte As String = Get_Datavalue("select a.attname from pg_index i join pg_attribute a on a.attrelid=i.indrelid and a.attnum=any(i.indkey) " &
                                             "where i.indisprimary and i.indrelid=to_regclass(lower(@p1))", tabelle)
        Dim erster As Integer = If(tabelle.ToLower = "firma", 50000, 1)
        Dim maxwert As String = Get_Datavalue("select max(" & spalte & ") from " & tabelle.ToLower, "")
        If maxwert = "" Then Return erster
        Return Math.Max(CInt(maxwert) + 1, erster)
    End Function

    Public Sub Get_Spaltendata()
        Get_Tabledata("Spaltendaten", "", "select * from spaltendaten order by tabelle, reihenfolge")
    End Sub

    ''' <summary>Legt für jede Spalte der Tabelle, die noch keinen Spaltentitel hat, eine Zeile an.</summary>
    Public Sub Generate_SpaltenData(tabelle As String)
        Using cmd As NpgsqlCommand = Create_Command(
            "insert into spaltendaten (tabelle, spalte, spaltentitel, sichtbar, reihenfolge) " &
            "select c.table_name, c.column_name, c.column_name, true, c.ordinal_position from information_schema.columns c " &
            "where c.table_schema='public' and c.table_name=lower(@p1) and not exists " &
            "(select 1 from spaltendaten s where lower(s.tabelle)=c.table_name and lower(s.spalte)=c.column_name)")
            cmd.Parameters.AddWithValue("p1", tabelle)
            Open()
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>Nummer der Auswertung, die zu einem Rechnungstyp (estyp) gedruckt wird.</summary>
    Public Function Get_ReportNr(estyp As String) As Integer
        Return Val(Get_Datavalue("select reportnr from estyp where estyp=@p1", estyp))
    End Function

    ''' <summary>Rechnet die nicht absoluten Leistungen einer Behandlung mit dem neuen Taxpunktwert.</summary>
    Public Sub Recalc_Leistungen(nrbehandlung As Integer, taxpunktwert As Double)
        Using cmd As NpgsqlCommand = Create_Command(
            "update leistung set frankenprotaxpunkt=@wert, total=round(taxpunkte*@wert*menge*20)/20, mutiert_am=now() " &
            "where nrbehandlung=@nr and aktiv and not absolut")
            cmd.Parameters.AddWithValue("wert", taxpunktwert)
            cmd.Parameters.AddWithValue("nr", nrbehandlung)
            Open()
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>Kind "Patient" sucht in privat, "Firma" in firma; -1 wenn nichts gewählt wurde.</summary>
    Public Function Search(kind As String, text As String) As Integer
        Dim frm As New frmSuche
        Dim nr As Integer = -1
        ' One match is returned at once; several are shown in frmSuche to choose from.
        Select Case frm.Suchen(kind, text)
            Case 0
            Case 1
                nr = frm.Treffer.Rows(0).Item("nr")
            Case Else
                If frm.ShowDialog() = DialogResult.OK Then nr = frm.Nummer
        End Select
        frm.Dispose()
        Return nr
    End Function

    ''' <summary>Sichert die Datenbank mit pg_dump (Archivformat) in die Datei.</summary>
    Public Sub SaveDatabase(datei As String)
        Run_PgTool("pg_dump", "-Fc -f """ & datei & """")
    End Sub

    ''' <summary>Stellt die Datenbank aus einer Sicherung von SaveDatabase wieder her.</summary>
    Public Sub RestoreDatabase(datei As String)
        NpgsqlConnection.ClearAllPools()
        Run_PgTool("pg_restore", "--clean --if-exists --no-owner """ & datei & """")
    End Sub

    Private Sub Run_PgTool(programm As String, argumente As String)
        Dim cs As New NpgsqlConnectionStringBuilder(My.Settings.ConnectionString)
        Dim psi As New ProcessStartInfo(programm, "-h " & cs.Host & " -p " & cs.Port & " -U " & cs.Username & " -d " & cs.Database & " " & argumente)
        psi.UseShellExecute = False
        psi.RedirectStandardError = True
        psi.EnvironmentVariables("PGPASSWORD") = cs.Password
        Using p As Process = Process.Start(psi)
            Dim fehler As String = p.StandardError.ReadToEnd()
            p.WaitForExit()
            If p.ExitCode <> 0 Then Throw New Exception(programm & ": " & fehler)
        End Using
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        connection.Dispose()
    End Sub

End Class
