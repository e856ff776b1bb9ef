<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDokumentList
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
        Me.grdDokumente = New System.Windows.Forms.DataGridView()
        Me.SuspendLayout()
        '
        'grdDokumente
        '
        Me.grdDokumente.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdDokumente.AllowUserToAddRows = False
        Me.grdDokumente.ReadOnly = True
        Me.grdDokumente.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdDokumente.MultiSelect = False
        Me.grdDokumente.Name = "grdDokumente"
        '
        'frmDokumentList
        '
        Me.ClientSize = New System.Drawing.Size(800, 500)
        Me.Controls.Add(Me.grdDokumente)
        Me.Text = "Dokumente"
        Me.Name = "frmDokumentList"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents grdDokumente As System.Windows.Forms.DataGridView
End Class
