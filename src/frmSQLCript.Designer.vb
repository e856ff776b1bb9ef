<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSQLCript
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
        Me.tsbtnLaden = New System.Windows.Forms.ToolStripButton()
        Me.tsbtnAusfuehren = New System.Windows.Forms.ToolStripButton()
        Me.txtSQL = New System.Windows.Forms.TextBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbtnLaden, Me.tsbtnAusfuehren})
        Me.ToolStrip1.Name = "ToolStrip1"
        '
        'tsbtnLaden
        '
        Me.tsbtnLaden.Name = "tsbtnLaden"
        Me.tsbtnLaden.Text = "Script laden..."
        '
        'tsbtnAusfuehren
        '
        Me.tsbtnAusfuehren.Name = "tsbtnAusfuehren"
        Me.tsbtnAusfuehren.Text = "Ausführen"
        '
        'txtSQL
        '
        Me.txtSQL.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSQL.Multiline = True
        Me.txtSQL.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtSQL.Name = "txtSQL"
        '
        'OpenFileDialog1
        '
        '
        'frmSQLCript
        '
        Me.ClientSize = New System.Drawing.Size(800, 500)
        Me.Controls.Add(Me.txtSQL)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Text = "SQL-Script"
        Me.Name = "frmSQLCript"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbtnLaden As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnAusfuehren As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtSQL As System.Windows.Forms.TextBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
End Class
