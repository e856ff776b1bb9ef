''' <summary>Firmen (Tabelle firma): alle Felder im Raster, neue Firma und Speichern.</summary>
Public Class frmFirma
    ''' <summary>
    ''' Kept for the form's lifetime so that Speichern writes back the same DataTable that Load
    ''' filled and Neu extended.
    ''' </summary>
    Dim db As New clsDB
    Dim m_firmanr As Integer

    ''' <summary>Setzen wählt die Firma mit dieser Nummer im Raster.</summary>
    Public Property Firmanr As Integer
        Get
            Return m_firmanr
        End Get
        Set(value As Integer)
            m_firmanr = value
            For Each row As DataGridViewRow In grdFirma.Rows
                ' The loop does not stop at a match, so if several rows carry the number, the
                ' cursor ends on the last one.
                If Not row.IsNewRow AndAlso row.Cells("nrfirma").Value = value Then
                    grdFirma.CurrentCell = row.Cells("name1")
                End If
            Next
        End Set
    End Property

    Private Sub frmFirma_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        db.Get_Tabledata("firma", "order by nrfirma", "", "", False, Nothing)
        grdFirma.DataSource = db.dsDaten.Tables(0)
    End Sub

    Private Sub tsbtnNeu_Click(sender As Object, e As EventArgs) Handles tsbtnNeu.Click
        ' A key is fetched before the row is built. String columns get "" and Boolean columns
        ' False, so they are not left DBNull.
        Dim nr As Integer = db.Get_DBKey("firma")
        Dim row As DataRow = db.dsDaten.Tables(0).NewRow
        For Each c As DataColumn In db.dsDaten.Tables(0).Columns
            If c.DataType Is GetType(String) Then row(c) = ""
            If c.DataType Is GetType(Boolean) Then row(c) = False
        Next
        row("nrfirma") = nr
        row("aktiv") = True
        db.dsDaten.Tables(0).Rows.Add(row)
        ' Setting Firmanr moves the grid cursor onto the new row.
        Firmanr = nr
    End Sub

    Private Sub tsbtnSpeichern_Click(sender As Object, e As EventArgs) Handles tsbtnSpeichern.Click
        grdFirma.EndEdit()
        For Each row As DataRow In db.dsDaten.Tables(0).Rows
            ' Only added or modified rows get the change date and user before Update_Data writes
            ' them.
            If row.RowState <> DataRowState.Unchanged Then
                row("mutiert_am") = Now
                row("mutierer") = ActUser
            End If
        Next
        db.Update_Data()
    End Sub

End Class
