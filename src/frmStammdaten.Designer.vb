<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStammdaten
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
        Me.tsbtnSpeichern = New System.Windows.Forms.ToolStripButton()
        Me.grdOptionen = New System.Windows.Forms.DataGridView()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbtnSpeichern})
        Me.ToolStrip1.Name = "ToolStrip1"
        '
        'tsbtnSpeichern
        '
        Me.tsbtnSpeichern.Name = "tsbtnSpeichern"
        Me.tsbtnSpeichern.Text = "Speichern"
        '
        'grdOptionen
        '
        Me.grdOptionen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdOptionen.AllowUserToAddRows = False
        Me.grdOptionen.Name = "grdOptionen"
        '
        'frmStammdaten
        '
        Me.ClientSize = New System.Drawing.Size(800, 500)
        Me.Controls.Add(Me.grdOptionen)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Text = "Stammdaten"
        Me.Name = "frmStammdaten"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbtnSpeichern As System.Windows.Forms.ToolStripButton
    Friend WithEvents grdOptionen As System.Windows.Forms.DataGridView
End Class
