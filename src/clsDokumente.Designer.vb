<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class clsDokumente
    Inherits System.Windows.Forms.UserControl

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
        Me.tsbtnHinzufuegen = New System.Windows.Forms.ToolStripButton()
        Me.tsbtnOeffnen = New System.Windows.Forms.ToolStripButton()
        Me.tsbtnBearbeiten = New System.Windows.Forms.ToolStripButton()
        Me.tsbtnZurueckspeichern = New System.Windows.Forms.ToolStripButton()
        Me.tsbtnLoeschen = New System.Windows.Forms.ToolStripButton()
        Me.c1Dokumente = New C1.Win.C1TrueDBGrid.C1TrueDBGrid()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbtnHinzufuegen, Me.tsbtnOeffnen, Me.tsbtnBearbeiten, Me.tsbtnZurueckspeichern, Me.tsbtnLoeschen})
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.TabIndex = 0
        '
        'tsbtnHinzufuegen
        '
        Me.tsbtnHinzufuegen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbtnHinzufuegen.Name = "tsbtnHinzufuegen"
        Me.tsbtnHinzufuegen.Text = "Hinzufügen"
        '
        'tsbtnOeffnen
        '
        Me.tsbtnOeffnen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbtnOeffnen.Name = "tsbtnOeffnen"
        Me.tsbtnOeffnen.Text = "Öffnen"
        '
        'tsbtnBearbeiten
        '
        Me.tsbtnBearbeiten.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbtnBearbeiten.Name = "tsbtnBearbeiten"
        Me.tsbtnBearbeiten.Text = "Bearbeiten"
        '
        'tsbtnZurueckspeichern
        '
        Me.tsbtnZurueckspeichern.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbtnZurueckspeichern.Name = "tsbtnZurueckspeichern"
        Me.tsbtnZurueckspeichern.Text = "Zurückspeichern"
        '
        'tsbtnLoeschen
        '
        Me.tsbtnLoeschen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbtnLoeschen.Name = "tsbtnLoeschen"
        Me.tsbtnLoeschen.Text = "Löschen"
        '
        'c1Dokumente
        '
        Me.c1Dokumente.Dock = System.Windows.Forms.DockStyle.Fill
        Me.c1Dokumente.Name = "c1Dokumente"
        Me.c1Dokumente.TabIndex = 1
        '
        'clsDokumente
        '
        Me.Controls.Add(Me.c1Dokumente)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Size = New System.Drawing.Size(800, 500)
        Me.Name = "clsDokumente"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbtnHinzufuegen As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnOeffnen As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnBearbeiten As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnZurueckspeichern As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnLoeschen As System.Windows.Forms.ToolStripButton
    Friend WithEvents c1Dokumente As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog

End Class
