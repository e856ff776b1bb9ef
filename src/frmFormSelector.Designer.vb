<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFormSelector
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
        Me.ListForms = New System.Windows.Forms.ListBox()
        Me.SuspendLayout()
        '
        'ListForms
        '
        Me.ListForms.Location = New System.Drawing.Point(12, 12)
        Me.ListForms.Name = "ListForms"
        Me.ListForms.Size = New System.Drawing.Size(200, 20)
        '
        'frmFormSelector
        '
        Me.ClientSize = New System.Drawing.Size(800, 500)
        Me.Controls.Add(Me.ListForms)
        Me.Text = "Formulare wählen"
        Me.Name = "frmFormSelector"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ListForms As System.Windows.Forms.ListBox
End Class
