<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAkonto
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
        Me.lblBetrag = New System.Windows.Forms.Label()
        Me.diwert = New System.Windows.Forms.NumericUpDown()
        Me.lblDokument = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.btnDurchsuchen = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnAbbrechen = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        CType(Me.diwert, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblBetrag
        '
        Me.lblBetrag.AutoSize = True
        Me.lblBetrag.Location = New System.Drawing.Point(12, 16)
        Me.lblBetrag.Name = "lblBetrag"
        Me.lblBetrag.Text = "Betrag"
        '
        'diwert
        '
        Me.diwert.DecimalPlaces = 2
        Me.diwert.Location = New System.Drawing.Point(110, 12)
        Me.diwert.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.diwert.Name = "diwert"
        Me.diwert.Size = New System.Drawing.Size(140, 22)
        Me.diwert.TabIndex = 0
        Me.diwert.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblDokument
        '
        Me.lblDokument.AutoSize = True
        Me.lblDokument.Location = New System.Drawing.Point(12, 50)
        Me.lblDokument.Name = "lblDokument"
        Me.lblDokument.Text = "Dokument"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(110, 46)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(330, 22)
        Me.TextBox1.TabIndex = 1
        '
        'btnDurchsuchen
        '
        Me.btnDurchsuchen.Location = New System.Drawing.Point(446, 45)
        Me.btnDurchsuchen.Name = "btnDurchsuchen"
        Me.btnDurchsuchen.Size = New System.Drawing.Size(34, 24)
        Me.btnDurchsuchen.TabIndex = 2
        Me.btnDurchsuchen.Text = "..."
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Location = New System.Drawing.Point(300, 86)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(85, 28)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "OK"
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAbbrechen.Location = New System.Drawing.Point(395, 86)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(85, 28)
        Me.btnAbbrechen.TabIndex = 4
        Me.btnAbbrechen.Text = "Abbrechen"
        '
        'frmAkonto
        '
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnAbbrechen
        Me.ClientSize = New System.Drawing.Size(494, 126)
        Me.Controls.Add(Me.lblBetrag)
        Me.Controls.Add(Me.diwert)
        Me.Controls.Add(Me.lblDokument)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.btnDurchsuchen)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnAbbrechen)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAkonto"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Neue Akonto-Zahlung"
        CType(Me.diwert, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblBetrag As System.Windows.Forms.Label
    Friend WithEvents diwert As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblDokument As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents btnDurchsuchen As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnAbbrechen As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
End Class
