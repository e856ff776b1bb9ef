' Stand-in for the FastReport report renderer (not available here): takes registered DataTables, turns them
' into text lines (title = template file name, then each row as "column: value" lines), shows them in a
' preview window and writes them into a text-only PDF of its own making (Print writes it to the temp folder).
Namespace FastReport

    Public Class Report
        Implements IDisposable

        Private _fileName As String = ""
        Private ReadOnly _tables As New List(Of DataTable)
        Private _lines As List(Of String)

        ''' <summary>Remembers the template name; the template itself is not read.</summary>
        Public Sub Load(fileName As String)
            _fileName = If(fileName, "")
            _lines = Nothing
        End Sub

        Public Sub RegisterData(table As DataTable, name As String)
            If table Is Nothing Then Return
            _tables.Add(table)
            _lines = Nothing
        End Sub

        Public Sub Prepare()
            Dim lines As New List(Of String)
            lines.Add(Title())
            For Each table As DataTable In _tables
                For Each row As DataRow In table.Rows
                    If row.RowState = DataRowState.Deleted Then Continue For
                    lines.Add("")
                    For Each col As DataColumn In table.Columns
                        lines.Add(col.ColumnName & ": " & Convert.ToString(row(col), CultureInfo.CurrentCulture))
                    Next
                Next
            Next
            _lines = lines
        End Sub

        ''' <summary>Shows the prepared lines in a preview window.</summary>
        Public Sub Show()
            Dim lines = PreparedLines()
            Dim frm As New Form With {.Text = Title(), .Width = 700, .Height = 800, .StartPosition = FormStartPosition.CenterScreen}
            Dim list As New ListBox With {.Dock = DockStyle.Fill, .IntegralHeight = False}
            list.Items.AddRange(lines.ToArray())
            frm.Controls.Add(list)
            frm.Show()
        End Sub

        ''' <summary>"Prints" by writing the PDF into the temp folder.</summary>
        Public Sub Print()
            Dim name = Title() & "_" & Date.Now.ToString("yyyyMMdd_HHmmss_fff", CultureInfo.InvariantCulture) & ".pdf"
            SavePdf(Path.Combine(Path.GetTempPath(), name))
        End Sub

        Public Sub SavePdf(fileName As String)
            File.WriteAllBytes(fileName, TextPdf.Build(PreparedLines()))
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            _tables.Clear()
            _lines = Nothing
        End Sub

        Private Function Title() As String
            Dim t = Path.GetFileNameWithoutExtension(_fileName.Replace("\"c, "/"c))
            Return If(t = "", "Report", t)
        End Function

        Private Function PreparedLines() As List(Of String)
            If _lines Is Nothing Then Prepare()
            Return _lines
        End Function
    End Class

End Namespace
