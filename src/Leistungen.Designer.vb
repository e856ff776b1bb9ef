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
        Me.pnlEingabe = New System.Windows.Forms.Panel()
        Me.lblLeistung = New System.Windows.Forms.Label()
        Me.cbboxLeistung = New DPM2016.MyCombobox()
        Me.lblMenge = New System.Windows.Forms.Label()
        Me.txtMenge = New Syncfusion.Windows.Forms.Tools.DoubleTextBox()
        Me.lblDatum = New System.Windows.Forms.Label()
        Me.dtdatum = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.lblBehandler = New System.Windows.Forms.Label()
        Me.cbboxnrbehandler = New DPM2016.MyCombobox()
        Me.lblErgänzung = New System.Windows.Forms.Label()
        Me.txtErgänzung = New System.Windows.Forms.TextBox()
        Me.btnHinzufuegen = New System.Windows.Forms.Button()
        Me.btnEntfernen = New System.Windows.Forms.Button()
        Me.lblTotal = New System.Windows.Forms.Label()
        Me.dgLeistungen = New System.Windows.Forms.DataGridView()
        Me.pnlEingabe.SuspendLayout()
        CType(Me.dgLeistungen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlEingabe
        '
        Me.pnlEingabe.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblLeistung, Me.cbboxLeistung, Me.lblMenge, Me.txtMenge, Me.lblDatum, Me.dtdatum, Me.lblBehandler, Me.cbboxnrbehandler, Me.lblErgänzung, Me.txtErgänzung, Me.btnHinzufuegen, Me.btnEntfernen, Me.lblTotal})
        Me.pnlEingabe.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlEingabe.Name = "pnlEingabe"
        Me.pnlEingabe.Size = New System.Drawing.Size(800, 66)
        '
        'lblLeistung
        '
        Me.lblLeistung.Location = New System.Drawing.Point(6, 6)
        Me.lblLeistung.Name = "lblLeistung"
        Me.lblLeistung.Size = New System.Drawing.Size(260, 16)
        Me.lblLeistung.Text = "Leistung (Tarif)"
        '
        'cbboxLeistung
        '
        Me.cbboxLeistung.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cbboxLeistung.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbboxLeistung.Location = New System.Drawing.Point(6, 24)
        Me.cbboxLeistung.Name = "cbboxLeistung"
        Me.cbboxLeistung.Size = New System.Drawing.Size(260, 21)
        Me.cbboxLeistung.TabIndex = 0
        '
        'lblMenge
        '
        Me.lblMenge.Location = New System.Drawing.Point(272, 6)
        Me.lblMenge.Name = "lblMenge"
        Me.lblMenge.Size = New System.Drawing.Size(50, 16)
        Me.lblMenge.Text = "Menge"
        '
        'txtMenge
        '
        Me.txtMenge.Location = New System.Drawing.Point(272, 24)
        Me.txtMenge.Name = "txtMenge"
        Me.txtMenge.Size = New System.Drawing.Size(50, 20)
        Me.txtMenge.TabIndex = 1
        Me.txtMenge.Text = "1.00"
        Me.txtMenge.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblDatum
        '
        Me.lblDatum.Location = New System.Drawing.Point(328, 6)
        Me.lblDatum.Name = "lblDatum"
        Me.lblDatum.Size = New System.Drawing.Size(84, 16)
        Me.lblDatum.Text = "Datum"
        '
        'dtdatum
        '
        Me.dtdatum.Location = New System.Drawing.Point(328, 24)
        Me.dtdatum.Name = "dtdatum"
        Me.dtdatum.Size = New System.Drawing.Size(84, 20)
        Me.dtdatum.TabIndex = 2
        '
        'lblBehandler
        '
        Me.lblBehandler.Location = New System.Drawing.Point(418, 6)
        Me.lblBehandler.Name = "lblBehandler"
        Me.lblBehandler.Size = New System.Drawing.Size(140, 16)
        Me.lblBehandler.Text = "Behandler"
        '
        'cbboxnrbehandler
        '
        Me.cbboxnrbehandler.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbboxnrbehandler.Location = New System.Drawing.Point(418, 24)
        Me.cbboxnrbehandler.Name = "cbboxnrbehandler"
        Me.cbboxnrbehandler.Size = New System.Drawing.Size(140, 21)
        Me.cbboxnrbehandler.TabIndex = 3
        '
        'lblErgänzung
        '
        Me.lblErgänzung.Location = New System.Drawing.Point(564, 6)
        Me.lblErgänzung.Name = "lblErgänzung"
        Me.lblErgänzung.Size = New System.Drawing.Size(140, 16)
        Me.lblErgänzung.Text = "Ergänzung"
        '
        'txtErgänzung
        '
        Me.txtErgänzung.Location = New System.Drawing.Point(564, 24)
        Me.txtErgänzung.Name = "txtErgänzung"
        Me.txtErgänzung.Size = New System.Drawing.Size(140, 20)
        Me.txtErgänzung.TabIndex = 4
        '
        'btnHinzufuegen
        '
        Me.btnHinzufuegen.Location = New System.Drawing.Point(710, 2)
        Me.btnHinzufuegen.Name = "btnHinzufuegen"
        Me.btnHinzufuegen.Size = New System.Drawing.Size(90, 28)
        Me.btnHinzufuegen.TabIndex = 5
        Me.btnHinzufuegen.Text = "Hinzufügen"
        '
        'btnEntfernen
        '
        Me.btnEntfernen.Location = New System.Drawing.Point(710, 34)
        Me.btnEntfernen.Name = "btnEntfernen"
        Me.btnEntfernen.Size = New System.Drawing.Size(90, 28)
        Me.btnEntfernen.TabIndex = 6
        Me.btnEntfernen.Text = "Entfernen"
        '
        'lblTotal
        '
        Me.lblTotal.Location = New System.Drawing.Point(6, 46)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(260, 16)
        Me.lblTotal.Text = "Total: 0.00"
        '
        'dgLeistungen
        '
        Me.dgLeistungen.AllowUserToAddRows = False
        Me.dgLeistungen.AllowUserToDeleteRows = False
        Me.dgLeistungen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgLeistungen.Name = "dgLeistungen"
        Me.dgLeistungen.ReadOnly = True
        Me.dgLeistungen.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgLeistungen.TabIndex = 7
        '
        'Leistungen
        '
        Me.Controls.Add(Me.dgLeistungen)
        Me.Controls.Add(Me.pnlEingabe)
        Me.Name = "Leistungen"
        Me.Size = New System.Drawing.Size(800, 500)
        Me.pnlEingabe.ResumeLayout(False)
        Me.pnlEingabe.PerformLayout()
        CType(Me.dgLeistungen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnlEingabe As System.Windows.Forms.Panel
    Friend WithEvents lblLeistung As System.Windows.Forms.Label
    Friend WithEvents cbboxLeistung As DPM2016.MyCombobox
    Friend WithEvents lblMenge As System.Windows.Forms.Label
    Friend WithEvents txtMenge As Syncfusion.Windows.Forms.Tools.DoubleTextBox
    Friend WithEvents lblDatum As System.Windows.Forms.Label
    Friend WithEvents dtdatum As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents lblBehandler As System.Windows.Forms.Label
    Friend WithEvents cbboxnrbehandler As DPM2016.MyCombobox
    Friend WithEvents lblErgänzung As System.Windows.Forms.Label
    Friend WithEvents txtErgänzung As System.Windows.Forms.TextBox
    Friend WithEvents btnHinzufuegen As System.Windows.Forms.Button
    Friend WithEvents btnEntfernen As System.Windows.Forms.Button
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Friend WithEvents dgLeistungen As System.Windows.Forms.DataGridView
End Class
