<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRechnungskopien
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
        Me.tsbtnKopie = New System.Windows.Forms.ToolStripButton()
        Me.tsbtnKopiePDF = New System.Windows.Forms.ToolStripButton()
        Me.grdRechnungen = New System.Windows.Forms.DataGridView()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbtnKopie, Me.tsbtnKopiePDF})
        Me.ToolStrip1.Name = "ToolStrip1"
        '
        'tsbtnKopie
        '
        Me.tsbtnKopie.Name = "tsbtnKopie"
        Me.tsbtnKopie.Text = "Kopie drucken"
        '
        'tsbtnKopiePDF
        '
        Me.tsbtnKopiePDF.Name = "tsbtnKopiePDF"
        Me.tsbtnKopiePDF.Text = "Kopie als PDF"
        '
        'grdRechnungen
        '
        Me.grdRechnungen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdRechnungen.AllowUserToAddRows = False
        Me.grdRechnungen.ReadOnly = True
        Me.grdRechnungen.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdRechnungen.MultiSelect = False
        Me.grdRechnungen.Name = "grdRechnungen"
        '
        'frmRechnungskopien
        '
        Me.ClientSize = New System.Drawing.Size(800, 500)
        Me.Controls.Add(Me.grdRechnungen)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Text = "Rechnungskopien"
        Me.Name = "frmRechnungskopien"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbtnKopie As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnKopiePDF As System.Windows.Forms.ToolStripButton
    Friend WithEvents grdRechnungen As System.Windows.Forms.DataGridView
End Class
