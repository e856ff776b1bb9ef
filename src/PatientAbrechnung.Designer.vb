<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PatientAbrechnung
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
        Me.lblZAZRecall = New System.Windows.Forms.Label()
        Me.txtZAZRecall = New System.Windows.Forms.TextBox()
        Me.chkMail_Kommunikation = New System.Windows.Forms.CheckBox()
        Me.chkgarant = New System.Windows.Forms.CheckBox()
        Me.chkgesvertreter = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'lblZAZRecall
        '
        Me.lblZAZRecall.AutoSize = True
        Me.lblZAZRecall.Location = New System.Drawing.Point(20, 23)
        Me.lblZAZRecall.Name = "lblZAZRecall"
        Me.lblZAZRecall.TabIndex = 0
        Me.lblZAZRecall.Text = "Recall-Intervall (Monate)"
        '
        'txtZAZRecall
        '
        Me.txtZAZRecall.Location = New System.Drawing.Point(220, 20)
        Me.txtZAZRecall.Name = "txtZAZRecall"
        Me.txtZAZRecall.Size = New System.Drawing.Size(60, 22)
        Me.txtZAZRecall.TabIndex = 1
        '
        'chkMail_Kommunikation
        '
        Me.chkMail_Kommunikation.AutoSize = True
        Me.chkMail_Kommunikation.Location = New System.Drawing.Point(220, 50)
        Me.chkMail_Kommunikation.Name = "chkMail_Kommunikation"
        Me.chkMail_Kommunikation.TabIndex = 2
        Me.chkMail_Kommunikation.Text = "Rechnungen per Mail"
        '
        'chkgarant
        '
        Me.chkgarant.AutoSize = True
        Me.chkgarant.Location = New System.Drawing.Point(220, 80)
        Me.chkgarant.Name = "chkgarant"
        Me.chkgarant.TabIndex = 3
        Me.chkgarant.Text = "Kann Garant sein"
        '
        'chkgesvertreter
        '
        Me.chkgesvertreter.AutoSize = True
        Me.chkgesvertreter.Location = New System.Drawing.Point(220, 110)
        Me.chkgesvertreter.Name = "chkgesvertreter"
        Me.chkgesvertreter.TabIndex = 4
        Me.chkgesvertreter.Text = "Gesetzlicher Vertreter"
        '
        'PatientAbrechnung
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lblZAZRecall)
        Me.Controls.Add(Me.txtZAZRecall)
        Me.Controls.Add(Me.chkMail_Kommunikation)
        Me.Controls.Add(Me.chkgarant)
        Me.Controls.Add(Me.chkgesvertreter)
        Me.Name = "PatientAbrechnung"
        Me.Size = New System.Drawing.Size(800, 500)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblZAZRecall As System.Windows.Forms.Label
    Friend WithEvents txtZAZRecall As System.Windows.Forms.TextBox
    Friend WithEvents chkMail_Kommunikation As System.Windows.Forms.CheckBox
    Friend WithEvents chkgarant As System.Windows.Forms.CheckBox
    Friend WithEvents chkgesvertreter As System.Windows.Forms.CheckBox
End Class
