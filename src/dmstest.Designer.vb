<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dmstest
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
        Me.tslblPatient = New System.Windows.Forms.ToolStripLabel()
        Me.txtPatientnr = New System.Windows.Forms.ToolStripTextBox()
        Me.ClsDokumente1 = New DPM2016.clsDokumente()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tslblPatient, Me.txtPatientnr})
        Me.ToolStrip1.Name = "ToolStrip1"
        '
        'tslblPatient
        '
        Me.tslblPatient.Name = "tslblPatient"
        Me.tslblPatient.Text = "Patient Nr."
        '
        'txtPatientnr
        '
        Me.txtPatientnr.Name = "txtPatientnr"
        Me.txtPatientnr.TextBox.MinimumSize = New System.Drawing.Size(120, 0)
        Me.txtPatientnr.Size = New System.Drawing.Size(120, 25)
        '
        'ClsDokumente1
        '
        Me.ClsDokumente1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ClsDokumente1.Name = "ClsDokumente1"
        '
        'dmstest
        '
        Me.ClientSize = New System.Drawing.Size(800, 500)
        Me.Controls.Add(Me.ClsDokumente1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Text = "DMS Test"
        Me.Name = "dmstest"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tslblPatient As System.Windows.Forms.ToolStripLabel
    Friend WithEvents txtPatientnr As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ClsDokumente1 As DPM2016.clsDokumente
End Class
