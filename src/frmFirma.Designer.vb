<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFirma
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
        Me.tsbtnNeu = New System.Windows.Forms.ToolStripButton()
        Me.tsbtnSpeichern = New System.Windows.Forms.ToolStripButton()
        Me.grdFirma = New System.Windows.Forms.DataGridView()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbtnNeu, Me.tsbtnSpeichern})
        Me.ToolStrip1.Name = "ToolStrip1"
        '
        'tsbtnNeu
        '
        Me.tsbtnNeu.Name = "tsbtnNeu"
        Me.tsbtnNeu.Text = "Neue Firma"
        '
        'tsbtnSpeichern
        '
        Me.tsbtnSpeichern.Name = "tsbtnSpeichern"
        Me.tsbtnSpeichern.Text = "Speichern"
        '
        'grdFirma
        '
        Me.grdFirma.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdFirma.AllowUserToAddRows = False
        Me.grdFirma.Name = "grdFirma"
        '
        'frmFirma
        '
        Me.ClientSize = New System.Drawing.Size(800, 500)
        Me.Controls.Add(Me.grdFirma)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Text = "Firmen"
        Me.Name = "frmFirma"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbtnNeu As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnSpeichern As System.Windows.Forms.ToolStripButton
    Friend WithEvents grdFirma As System.Windows.Forms.DataGridView
End Class
