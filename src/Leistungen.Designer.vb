<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Leistungen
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
        Me.cbboxnrbehandler = New DPM2016.MyCombobox()
        Me.dtdatum = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.txtErgänzung = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'cbboxnrbehandler
        '
        Me.cbboxnrbehandler.Location = New System.Drawing.Point(12, 12)
        Me.cbboxnrbehandler.Name = "cbboxnrbehandler"
        Me.cbboxnrbehandler.Size = New System.Drawing.Size(200, 20)
        '
        'dtdatum
        '
        Me.dtdatum.Location = New System.Drawing.Point(12, 42)
        Me.dtdatum.Name = "dtdatum"
        Me.dtdatum.Size = New System.Drawing.Size(200, 20)
        '
        'txtErgänzung
        '
        Me.txtErgänzung.Location = New System.Drawing.Point(12, 72)
        Me.txtErgänzung.Name = "txtErgänzung"
        Me.txtErgänzung.Size = New System.Drawing.Size(200, 20)
        '
        'Leistungen
        '
        Me.Size = New System.Drawing.Size(800, 500)
        Me.Controls.Add(Me.cbboxnrbehandler)
        Me.Controls.Add(Me.dtdatum)
        Me.Controls.Add(Me.txtErgänzung)
        Me.Name = "Leistungen"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents cbboxnrbehandler As DPM2016.MyCombobox
    Friend WithEvents dtdatum As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents txtErgänzung As System.Windows.Forms.TextBox
End Class
