<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PatientDetails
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
        Me.lblName = New System.Windows.Forms.Label()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.lblVorname = New System.Windows.Forms.Label()
        Me.txtVorname = New System.Windows.Forms.TextBox()
        Me.lblStrasse = New System.Windows.Forms.Label()
        Me.txtStrasse = New System.Windows.Forms.TextBox()
        Me.lblPLZ = New System.Windows.Forms.Label()
        Me.txtPLZ = New System.Windows.Forms.TextBox()
        Me.txtOrt = New System.Windows.Forms.TextBox()
        Me.lblTelp = New System.Windows.Forms.Label()
        Me.txtTelp = New System.Windows.Forms.TextBox()
        Me.lblGebdat = New System.Windows.Forms.Label()
        Me.ddtGEBDAT = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.lblGeschlecht = New System.Windows.Forms.Label()
        Me.cbboxgeschlecht = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtahvnr = New System.Windows.Forms.TextBox()
        Me.lblGLN = New System.Windows.Forms.Label()
        Me.txtGLN = New System.Windows.Forms.TextBox()
        Me.lblGueltigab = New System.Windows.Forms.Label()
        Me.ddtGueltigab = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.chkaktiv = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.Location = New System.Drawing.Point(20, 23)
        Me.lblName.Name = "lblName"
        Me.lblName.TabIndex = 0
        Me.lblName.Text = "Name"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(150, 20)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(250, 22)
        Me.txtName.TabIndex = 1
        '
        'lblVorname
        '
        Me.lblVorname.AutoSize = True
        Me.lblVorname.Location = New System.Drawing.Point(20, 53)
        Me.lblVorname.Name = "lblVorname"
        Me.lblVorname.TabIndex = 2
        Me.lblVorname.Text = "Vorname"
        '
        'txtVorname
        '
        Me.txtVorname.Location = New System.Drawing.Point(150, 50)
        Me.txtVorname.Name = "txtVorname"
        Me.txtVorname.Size = New System.Drawing.Size(250, 22)
        Me.txtVorname.TabIndex = 3
        '
        'lblStrasse
        '
        Me.lblStrasse.AutoSize = True
        Me.lblStrasse.Location = New System.Drawing.Point(20, 83)
        Me.lblStrasse.Name = "lblStrasse"
        Me.lblStrasse.TabIndex = 4
        Me.lblStrasse.Text = "Strasse"
        '
        'txtStrasse
        '
        Me.txtStrasse.Location = New System.Drawing.Point(150, 80)
        Me.txtStrasse.Name = "txtStrasse"
        Me.txtStrasse.Size = New System.Drawing.Size(250, 22)
        Me.txtStrasse.TabIndex = 5
        '
        'lblPLZ
        '
        Me.lblPLZ.AutoSize = True
        Me.lblPLZ.Location = New System.Drawing.Point(20, 113)
        Me.lblPLZ.Name = "lblPLZ"
        Me.lblPLZ.TabIndex = 6
        Me.lblPLZ.Text = "PLZ / Ort"
        '
        'txtPLZ
        '
        Me.txtPLZ.Location = New System.Drawing.Point(150, 110)
        Me.txtPLZ.Name = "txtPLZ"
        Me.txtPLZ.Size = New System.Drawing.Size(60, 22)
        Me.txtPLZ.TabIndex = 7
        '
        'txtOrt
        '
        Me.txtOrt.Location = New System.Drawing.Point(215, 110)
        Me.txtOrt.Name = "txtOrt"
        Me.txtOrt.Size = New System.Drawing.Size(185, 22)
        Me.txtOrt.TabIndex = 8
        '
        'lblTelp
        '
        Me.lblTelp.AutoSize = True
        Me.lblTelp.Location = New System.Drawing.Point(20, 143)
        Me.lblTelp.Name = "lblTelp"
        Me.lblTelp.TabIndex = 9
        Me.lblTelp.Text = "Telefon"
        '
        'txtTelp
        '
        Me.txtTelp.Location = New System.Drawing.Point(150, 140)
        Me.txtTelp.Name = "txtTelp"
        Me.txtTelp.Size = New System.Drawing.Size(250, 22)
        Me.txtTelp.TabIndex = 10
        '
        'lblGebdat
        '
        Me.lblGebdat.AutoSize = True
        Me.lblGebdat.Location = New System.Drawing.Point(20, 173)
        Me.lblGebdat.Name = "lblGebdat"
        Me.lblGebdat.TabIndex = 11
        Me.lblGebdat.Text = "Geburtsdatum"
        '
        'ddtGEBDAT
        '
        Me.ddtGEBDAT.Location = New System.Drawing.Point(150, 170)
        Me.ddtGEBDAT.Name = "ddtGEBDAT"
        Me.ddtGEBDAT.Size = New System.Drawing.Size(100, 22)
        Me.ddtGEBDAT.TabIndex = 12
        '
        'lblGeschlecht
        '
        Me.lblGeschlecht.AutoSize = True
        Me.lblGeschlecht.Location = New System.Drawing.Point(20, 203)
        Me.lblGeschlecht.Name = "lblGeschlecht"
        Me.lblGeschlecht.TabIndex = 13
        Me.lblGeschlecht.Text = "Geschlecht"
        '
        'cbboxgeschlecht
        '
        Me.cbboxgeschlecht.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbboxgeschlecht.Items.AddRange(New Object() {"", "weiblich", "männlich"})
        Me.cbboxgeschlecht.Location = New System.Drawing.Point(150, 200)
        Me.cbboxgeschlecht.Name = "cbboxgeschlecht"
        Me.cbboxgeschlecht.Size = New System.Drawing.Size(100, 22)
        Me.cbboxgeschlecht.TabIndex = 14
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(20, 233)
        Me.Label13.Name = "Label13"
        Me.Label13.TabIndex = 15
        Me.Label13.Text = "AHV-Nr."
        '
        'txtahvnr
        '
        Me.txtahvnr.Location = New System.Drawing.Point(150, 230)
        Me.txtahvnr.Name = "txtahvnr"
        Me.txtahvnr.Size = New System.Drawing.Size(150, 22)
        Me.txtahvnr.TabIndex = 16
        '
        'lblGLN
        '
        Me.lblGLN.AutoSize = True
        Me.lblGLN.Location = New System.Drawing.Point(20, 263)
        Me.lblGLN.Name = "lblGLN"
        Me.lblGLN.TabIndex = 17
        Me.lblGLN.Text = "GLN"
        '
        'txtGLN
        '
        Me.txtGLN.Location = New System.Drawing.Point(150, 260)
        Me.txtGLN.Name = "txtGLN"
        Me.txtGLN.Size = New System.Drawing.Size(150, 22)
        Me.txtGLN.TabIndex = 18
        '
        'lblGueltigab
        '
        Me.lblGueltigab.AutoSize = True
        Me.lblGueltigab.Location = New System.Drawing.Point(20, 293)
        Me.lblGueltigab.Name = "lblGueltigab"
        Me.lblGueltigab.TabIndex = 19
        Me.lblGueltigab.Text = "Gültig ab"
        '
        'ddtGueltigab
        '
        Me.ddtGueltigab.Location = New System.Drawing.Point(150, 290)
        Me.ddtGueltigab.Name = "ddtGueltigab"
        Me.ddtGueltigab.Size = New System.Drawing.Size(100, 22)
        Me.ddtGueltigab.TabIndex = 20
        '
        'chkaktiv
        '
        Me.chkaktiv.AutoSize = True
        Me.chkaktiv.Location = New System.Drawing.Point(150, 320)
        Me.chkaktiv.Name = "chkaktiv"
        Me.chkaktiv.TabIndex = 21
        Me.chkaktiv.Text = "Aktiv"
        '
        'PatientDetails
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.lblVorname)
        Me.Controls.Add(Me.txtVorname)
        Me.Controls.Add(Me.lblStrasse)
        Me.Controls.Add(Me.txtStrasse)
        Me.Controls.Add(Me.lblPLZ)
        Me.Controls.Add(Me.txtPLZ)
        Me.Controls.Add(Me.txtOrt)
        Me.Controls.Add(Me.lblTelp)
        Me.Controls.Add(Me.txtTelp)
        Me.Controls.Add(Me.lblGebdat)
        Me.Controls.Add(Me.ddtGEBDAT)
        Me.Controls.Add(Me.lblGeschlecht)
        Me.Controls.Add(Me.cbboxgeschlecht)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.txtahvnr)
        Me.Controls.Add(Me.lblGLN)
        Me.Controls.Add(Me.txtGLN)
        Me.Controls.Add(Me.lblGueltigab)
        Me.Controls.Add(Me.ddtGueltigab)
        Me.Controls.Add(Me.chkaktiv)
        Me.Name = "PatientDetails"
        Me.Size = New System.Drawing.Size(800, 500)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents lblVorname As System.Windows.Forms.Label
    Friend WithEvents txtVorname As System.Windows.Forms.TextBox
    Friend WithEvents lblStrasse As System.Windows.Forms.Label
    Friend WithEvents txtStrasse As System.Windows.Forms.TextBox
    Friend WithEvents lblPLZ As System.Windows.Forms.Label
    Friend WithEvents txtPLZ As System.Windows.Forms.TextBox
    Friend WithEvents txtOrt As System.Windows.Forms.TextBox
    Friend WithEvents lblTelp As System.Windows.Forms.Label
    Friend WithEvents txtTelp As System.Windows.Forms.TextBox
    Friend WithEvents lblGebdat As System.Windows.Forms.Label
    Friend WithEvents ddtGEBDAT As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents lblGeschlecht As System.Windows.Forms.Label
    Friend WithEvents cbboxgeschlecht As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtahvnr As System.Windows.Forms.TextBox
    Friend WithEvents lblGLN As System.Windows.Forms.Label
    Friend WithEvents txtGLN As System.Windows.Forms.TextBox
    Friend WithEvents lblGueltigab As System.Windows.Forms.Label
    Friend WithEvents ddtGueltigab As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents chkaktiv As System.Windows.Forms.CheckBox
End Class
