<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrinterselect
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
        Me.tslblProfil = New System.Windows.Forms.ToolStripLabel()
        Me.txtProfil = New System.Windows.Forms.ToolStripTextBox()
        Me.tsbtnSpeichern = New System.Windows.Forms.ToolStripButton()
        Me.grdDrucker = New System.Windows.Forms.DataGridView()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tslblProfil, Me.txtProfil, Me.tsbtnSpeichern})
        Me.ToolStrip1.Name = "ToolStrip1"
        '
        'tslblProfil
        '
        Me.tslblProfil.Name = "tslblProfil"
        Me.tslblProfil.Text = "Profil"
        '
        'txtProfil
        '
        Me.txtProfil.Name = "txtProfil"
        Me.txtProfil.TextBox.MinimumSize = New System.Drawing.Size(120, 0)
        Me.txtProfil.Size = New System.Drawing.Size(120, 25)
        '
        'tsbtnSpeichern
        '
        Me.tsbtnSpeichern.Name = "tsbtnSpeichern"
        Me.tsbtnSpeichern.Text = "Profil speichern"
        '
        'grdDrucker
        '
        Me.grdDrucker.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdDrucker.AllowUserToAddRows = False
        Me.grdDrucker.Name = "grdDrucker"
        '
        'frmPrinterselect
        '
        Me.ClientSize = New System.Drawing.Size(800, 500)
        Me.Controls.Add(Me.grdDrucker)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Text = "Drucker"
        Me.Name = "frmPrinterselect"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tslblProfil As System.Windows.Forms.ToolStripLabel
    Friend WithEvents txtProfil As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents tsbtnSpeichern As System.Windows.Forms.ToolStripButton
    Friend WithEvents grdDrucker As System.Windows.Forms.DataGridView
End Class
