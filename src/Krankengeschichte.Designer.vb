<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Krankengeschichte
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtEintrag = New System.Windows.Forms.TextBox()
        Me.btnHinzufuegen = New System.Windows.Forms.Button()
        Me.c1Journal = New C1.Win.C1TrueDBGrid.C1TrueDBGrid()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.txtEintrag)
        Me.Panel1.Controls.Add(Me.btnHinzufuegen)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(4)
        Me.Panel1.Size = New System.Drawing.Size(800, 80)
        Me.Panel1.TabIndex = 0
        '
        'txtEintrag
        '
        Me.txtEintrag.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtEintrag.Multiline = True
        Me.txtEintrag.Name = "txtEintrag"
        Me.txtEintrag.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtEintrag.TabIndex = 0
        '
        'btnHinzufuegen
        '
        Me.btnHinzufuegen.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnHinzufuegen.Name = "btnHinzufuegen"
        Me.btnHinzufuegen.Size = New System.Drawing.Size(140, 72)
        Me.btnHinzufuegen.TabIndex = 1
        Me.btnHinzufuegen.Text = "Eintrag hinzufügen"
        '
        'c1Journal
        '
        Me.c1Journal.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.c1Journal.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.c1Journal.DefaultCellStyle.WrapMode = System.Windows.Forms.DataGridViewTriState.True
        Me.c1Journal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.c1Journal.Name = "c1Journal"
        Me.c1Journal.TabIndex = 2
        '
        'Krankengeschichte
        '
        Me.Controls.Add(Me.c1Journal)
        Me.Controls.Add(Me.Panel1)
        Me.Size = New System.Drawing.Size(800, 500)
        Me.Name = "Krankengeschichte"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtEintrag As System.Windows.Forms.TextBox
    Friend WithEvents btnHinzufuegen As System.Windows.Forms.Button
    Friend WithEvents c1Journal As C1.Win.C1TrueDBGrid.C1TrueDBGrid

End Class
