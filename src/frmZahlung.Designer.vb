<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmZahlung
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
        Me.tsbtnDatei = New System.Windows.Forms.ToolStripButton()
        Me.lstProtokoll = New System.Windows.Forms.ListBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbtnDatei})
        Me.ToolStrip1.Name = "ToolStrip1"
        '
        'tsbtnDatei
        '
        Me.tsbtnDatei.Name = "tsbtnDatei"
        Me.tsbtnDatei.Text = "Zahlungsdatei wählen..."
        '
        'lstProtokoll
        '
        Me.lstProtokoll.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstProtokoll.Name = "lstProtokoll"
        '
        'OpenFileDialog1
        '
        '
        'frmZahlung
        '
        Me.ClientSize = New System.Drawing.Size(800, 500)
        Me.Controls.Add(Me.lstProtokoll)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Text = "Zahlungsdatei verarbeiten"
        Me.Name = "frmZahlung"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbtnDatei As System.Windows.Forms.ToolStripButton
    Friend WithEvents lstProtokoll As System.Windows.Forms.ListBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
End Class
