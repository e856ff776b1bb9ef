''' <summary>
''' ComboBox, die ihre Liste aus Dataselection lädt (ohne Dataselection: die ganze Tabelle Table).
''' Jede Liste wird einmal pro Programmlauf gelesen und in IntTables.Inttables unter TableAlias
''' abgelegt und, solange es dort noch keine Tabelle dieses Namens gibt, auch unter Table (der Code
''' liest dort z.B. "rgtyp", "estyp", "abrtyp_bh"). Geladen wird, wenn Valuemember gesetzt wird und die
''' Liste dort fehlt (auch nachdem frmMain die Tabellen geleert hat); eine DataSource, die der Code
''' setzt, ersetzt die Liste.
''' </summary>
Public Class MyCombobox
    Inherits ComboBox

    Public Property Dataselection As String = ""
    Public Property Table As String = ""
    Public Property TableAlias As String = ""

    Public Shadows Property Valuemember As String
        Get
            Return MyBase.ValueMember
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(Table) Then Liste_laden()
            MyBase.ValueMember = value
        End Set
    End Property

    ''' <summary>
    ''' Wie die Suche von .NET in einer DataView: ein Wert als Text (z.B. aus Get_Datavalue) findet
    ''' auch die Zeile mit dieser Zahl (Mono vergleicht sonst nur mit Equals).
    ''' </summary>
    Public Shadows Property SelectedValue As Object
        Get
            Return MyBase.SelectedValue
        End Get
        Set(value As Object)
            Dim liste As DataTable = If(TypeOf MyBase.DataSource Is DataView, CType(MyBase.DataSource, DataView).Table, TryCast(MyBase.DataSource, DataTable))
            If TypeOf value Is String AndAlso liste IsNot Nothing AndAlso liste.Columns.Contains(MyBase.ValueMember) Then
                value = Convert.ChangeType(value, liste.Columns(MyBase.ValueMember).DataType)
            End If
            MyBase.SelectedValue = value
        End Set
    End Property

    Private Sub Liste_laden()
        Dim name As String = If(String.IsNullOrEmpty(TableAlias), Table, TableAlias)
        If Not IntTables.Inttables.Tables.Contains(name) Then
            Dim db As New clsDB
            db.Get_Tabledata(name, "", If(String.IsNullOrEmpty(Dataselection), "select * from " & Table, Dataselection), "", False, Nothing)
            Dim neu As DataTable = db.dsDaten.Tables(0)
            db.dsDaten.Tables.Remove(neu)
            db.Dispose()
            IntTables.Inttables.Tables.Add(neu)
            If Not IntTables.Inttables.Tables.Contains(Table) Then
                Dim kopie As DataTable = neu.Copy
                kopie.TableName = Table
                IntTables.Inttables.Tables.Add(kopie)
            End If
        End If
        ' Eine eigene DataView je Box: Boxen auf derselben Liste wählen unabhängig voneinander.
        ' Neu gebunden wird, wenn die Box noch keine Liste hat oder ihre Liste neu geladen wurde.
        Dim liste As DataTable = IntTables.Inttables.Tables(name)
        Dim ansicht As DataView = TryCast(MyBase.DataSource, DataView)
        If MyBase.DataSource Is Nothing OrElse (ansicht IsNot Nothing AndAlso ansicht.Table IsNot liste) Then
            MyBase.DataSource = New DataView(liste)
        End If
    End Sub

End Class
