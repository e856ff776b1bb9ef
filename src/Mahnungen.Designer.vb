<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Mahnungen
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tsbtnDrucken = New System.Windows.Forms.ToolStripButton()
        Me.grdMahnungen = New System.Windows.Forms.DataGridView()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbtnDrucken})
        Me.ToolStrip1.Name = "ToolStrip1"
        '
        'tsbtnDrucken
        '
        Me.tsbtnDrucken.Name = "tsbtnDrucken"
        Me.tsbtnDrucken.Text = "Mahnung drucken"
        '
        'grdMahnungen
        '
        Me.grdMahnungen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdMahnungen.AllowUserToAddRows = False
        Me.grdMahnungen.ReadOnly = True
        Me.grdMahnungen.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdMahnungen.MultiSelect = False
        Me.grdMahnungen.Name = "grdMahnungen"
        '
        'Mahnungen
        '
        Me.ClientSize = New System.Drawing.Size(800, 500)
        Me.Controls.Add(Me.grdMahnungen)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Text = "Mahnungen"
        Me.Name = "Mahnungen"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbtnDrucken As System.Windows.Forms.ToolStripButton
    Friend WithEvents grdMahnungen As System.Windows.Forms.DataGridView
End Class
