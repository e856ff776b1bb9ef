<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFakturierung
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
        Me.grdRechnungen = New System.Windows.Forms.DataGridView()
        Me.SuspendLayout()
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
        'frmFakturierung
        '
        Me.ClientSize = New System.Drawing.Size(800, 500)
        Me.Controls.Add(Me.grdRechnungen)
        Me.Text = "Rechnungen"
        Me.Name = "frmFakturierung"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents grdRechnungen As System.Windows.Forms.DataGridView
End Class
