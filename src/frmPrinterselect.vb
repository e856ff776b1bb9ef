''' <summary>
''' Drucker: je Auswertung einen der installierten Drucker wählen (leer = Standarddrucker) und die Wahl
''' als Druckerprofil Auswertungen\PrinterConfig\&lt;Profil&gt;.txt speichern, eine Zeile
''' "auswertungnr=Drucker" je Auswertung; danach wird die Profilliste des Hauptfensters erneuert.
''' </summary>
Public Class frmPrinterselect

    Private Sub frmPrinterselect_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim db As New clsDB
        ' Coalesce turns a missing printer into '', which matches the empty combo entry that
        ' stands for the standard printer.
        db.Get_Tabledata("auswertung", "", "select auswertungnr, bezeichnung, coalesce(drucker,'') as drucker from auswertung where aktiv=true order by auswertungnr", "", False, Nothing)
        db.Dispose()
        Dim tbl As DataTable = db.dsDaten.Tables(0)
        grdDrucker.DataSource = tbl
        grdDrucker.Columns("auswertungnr").ReadOnly = True
        grdDrucker.Columns("bezeichnung").ReadOnly = True
        ' The bound text column is replaced by a combo column bound to the same field, so choices
        ' are limited to the listed printers.
        grdDrucker.Columns.Remove("drucker")
        Dim col As New DataGridViewComboBoxColumn With {.Name = "drucker", .HeaderText = "Drucker", .DataPropertyName = "drucker", .Width = 300}
        col.Items.Add("")
        For Each drucker As String In Drawing.Printing.PrinterSettings.InstalledPrinters
            col.Items.Add(drucker)
        Next
        ' Stored printers that are no longer installed are added too; a combo cell whose value is
        ' missing from Items raises a DataError.
        For Each row As DataRow In tbl.Rows
            If Not col.Items.Contains(row("drucker")) Then col.Items.Add(row("drucker"))
        Next
        grdDrucker.Columns.Add(col)
    End Sub

    Private Sub tsbtnSpeichern_Click(sender As Object, e As EventArgs) Handles tsbtnSpeichern.Click
        Profil_Speichern(txtProfil.Text)
    End Sub

    Public Sub Profil_Speichern(profil As String)
        If profil.Trim = "" Then Exit Sub
        grdDrucker.EndEdit()
        Dim zeilen As New List(Of String)
        ' The DataTable is read rather than the grid cells, which is why EndEdit must commit the
        ' cell being edited first.
        For Each row As DataRow In CType(grdDrucker.DataSource, DataTable).Rows
            zeilen.Add(row("auswertungnr").ToString & "=" & row("drucker").ToString)
        Next
        ' WriteAllLines replaces an existing profile of the same name, and it fails if the
        ' PrinterConfig folder does not exist.
        IO.File.WriteAllLines(Application.StartupPath & "\" & Auswertungsverzeichnis & "\PrinterConfig\" & profil.Trim & ".txt", zeilen)
        Globals.EVH.Fire_Refresh_PrinterConfig()
    End Sub

End Class
