''' <summary>
''' Tabelle wählen: Tablename zeigt beim Lesen die Tabellen der Datenbank zur Wahl und gibt die gewählte
''' zurück ("" bei Abbrechen).
''' </summary>
Public Class frmSysadminTableSelector

    Public ReadOnly Property Tablename As String
        Get
            Dim db As New clsDB
            db.Get_Tabledata("Tabellen", "", "select table_name from information_schema.tables where table_schema='public' and table_type='BASE TABLE' order by table_name", "", False, Nothing)
            db.Dispose()
            lstTabellen.Items.Clear()
            For Each row As DataRow In db.dsDaten.Tables(0).Rows
                lstTabellen.Items.Add(row(0))
            Next
            If Me.ShowDialog() = DialogResult.OK AndAlso lstTabellen.SelectedItem IsNot Nothing Then
                Return lstTabellen.SelectedItem.ToString
            End If
            Return ""
        End Get
    End Property

End Class
