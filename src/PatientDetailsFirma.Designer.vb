<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PatientDetailsFirma
    Inherits DPM2016.PatientDetails

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'lblName
        '
        Me.lblName.Text = "Name/Firma"
        '
        'PatientDetailsFirma
        '
        Me.Name = "PatientDetailsFirma"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
