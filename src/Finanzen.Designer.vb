<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Finanzen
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
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.c1Rechnungen = New C1.Win.C1TrueDBGrid.C1TrueDBGrid()
        Me.lblRechnungen = New System.Windows.Forms.Label()
        Me.c1Zahlungen = New C1.Win.C1TrueDBGrid.C1TrueDBGrid()
        Me.lblZahlungen = New System.Windows.Forms.Label()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.SplitContainer1.Panel1.Controls.Add(Me.c1Rechnungen)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblRechnungen)
        Me.SplitContainer1.Panel2.Controls.Add(Me.c1Zahlungen)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lblZahlungen)
        Me.SplitContainer1.Size = New System.Drawing.Size(800, 500)
        Me.SplitContainer1.SplitterDistance = 250
        Me.SplitContainer1.TabIndex = 0
        '
        'c1Rechnungen
        '
        Me.c1Rechnungen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.c1Rechnungen.Name = "c1Rechnungen"
        Me.c1Rechnungen.TabIndex = 1
        '
        'lblRechnungen
        '
        Me.lblRechnungen.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblRechnungen.Name = "lblRechnungen"
        Me.lblRechnungen.Size = New System.Drawing.Size(800, 20)
        Me.lblRechnungen.TabIndex = 0
        Me.lblRechnungen.Text = "Rechnungen"
        '
        'c1Zahlungen
        '
        Me.c1Zahlungen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.c1Zahlungen.Name = "c1Zahlungen"
        Me.c1Zahlungen.TabIndex = 1
        '
        'lblZahlungen
        '
        Me.lblZahlungen.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblZahlungen.Name = "lblZahlungen"
        Me.lblZahlungen.Size = New System.Drawing.Size(800, 20)
        Me.lblZahlungen.TabIndex = 0
        Me.lblZahlungen.Text = "Zahlungen"
        '
        'Finanzen
        '
        Me.Controls.Add(Me.SplitContainer1)
        Me.Size = New System.Drawing.Size(800, 500)
        Me.Name = "Finanzen"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents c1Rechnungen As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents lblRechnungen As System.Windows.Forms.Label
    Friend WithEvents c1Zahlungen As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents lblZahlungen As System.Windows.Forms.Label

End Class
