<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProgrammeinstellungen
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
        Me.grdTarif = New System.Windows.Forms.DataGridView()
        Me.grdKonto = New System.Windows.Forms.DataGridView()
        Me.grdMailtexte = New System.Windows.Forms.DataGridView()
        Me.grdAllgemein = New System.Windows.Forms.DataGridView()
        Me.tpTarif = New System.Windows.Forms.TabPage()
        Me.tpKonto = New System.Windows.Forms.TabPage()
        Me.tpMailtexte = New System.Windows.Forms.TabPage()
        Me.tpAllgemein = New System.Windows.Forms.TabPage()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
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
        'grdTarif
        '
        Me.grdTarif.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdTarif.AllowUserToAddRows = False
        Me.grdTarif.Name = "grdTarif"
        '
        'grdKonto
        '
        Me.grdKonto.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdKonto.AllowUserToAddRows = False
        Me.grdKonto.Name = "grdKonto"
        '
        'grdMailtexte
        '
        Me.grdMailtexte.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdMailtexte.AllowUserToAddRows = False
        Me.grdMailtexte.Name = "grdMailtexte"
        '
        'grdAllgemein
        '
        Me.grdAllgemein.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdAllgemein.AllowUserToAddRows = False
        Me.grdAllgemein.Name = "grdAllgemein"
        '
        'tpTarif
        '
        Me.tpTarif.Text = "Tarif"
        Me.tpTarif.Controls.Add(Me.grdTarif)
        Me.tpTarif.Name = "tpTarif"
        '
        'tpKonto
        '
        Me.tpKonto.Text = "Konto"
        Me.tpKonto.Controls.Add(Me.grdKonto)
        Me.tpKonto.Name = "tpKonto"
        '
        'tpMailtexte
        '
        Me.tpMailtexte.Text = "Mailtexte"
        Me.tpMailtexte.Controls.Add(Me.grdMailtexte)
        Me.tpMailtexte.Name = "tpMailtexte"
        '
        'tpAllgemein
        '
        Me.tpAllgemein.Text = "Allg. Einstellungen"
        Me.tpAllgemein.Controls.Add(Me.grdAllgemein)
        Me.tpAllgemein.Name = "tpAllgemein"
        '
        'TabControl1
        '
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Controls.Add(Me.tpTarif)
        Me.TabControl1.Controls.Add(Me.tpKonto)
        Me.TabControl1.Controls.Add(Me.tpMailtexte)
        Me.TabControl1.Controls.Add(Me.tpAllgemein)
        Me.TabControl1.Name = "TabControl1"
        '
        'frmProgrammeinstellungen
        '
        Me.ClientSize = New System.Drawing.Size(800, 500)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Text = "Programm-Einstellungen"
        Me.Name = "frmProgrammeinstellungen"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbtnSpeichern As System.Windows.Forms.ToolStripButton
    Friend WithEvents grdTarif As System.Windows.Forms.DataGridView
    Friend WithEvents grdKonto As System.Windows.Forms.DataGridView
    Friend WithEvents grdMailtexte As System.Windows.Forms.DataGridView
    Friend WithEvents grdAllgemein As System.Windows.Forms.DataGridView
    Friend WithEvents tpTarif As System.Windows.Forms.TabPage
    Friend WithEvents tpKonto As System.Windows.Forms.TabPage
    Friend WithEvents tpMailtexte As System.Windows.Forms.TabPage
    Friend WithEvents tpAllgemein As System.Windows.Forms.TabPage
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
End Class
