Partial Class Benhandungdetail
    Inherits System.Windows.Forms.UserControl

    'HINWEIS: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Benhandungdetail))
        Me.GrpPatient = New System.Windows.Forms.GroupBox()
        Me.txtProjekt = New System.Windows.Forms.TextBox()
        Me.lblProjekt = New System.Windows.Forms.Label()
        Me.cbboxNRESTyp = New DPM2016.MyCombobox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cbboxnrbehandler = New DPM2016.MyCombobox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.grpZusammenfassugn = New System.Windows.Forms.GroupBox()
        Me.lblMailKommunikaton = New System.Windows.Forms.Label()
        Me.txtcTotal = New System.Windows.Forms.Label()
        Me.lblTotal = New System.Windows.Forms.Label()
        Me.txtcRabatt = New System.Windows.Forms.Label()
        Me.lblRabatt = New System.Windows.Forms.Label()
        Me.txtcVorauszahlungen = New System.Windows.Forms.Label()
        Me.lblVorauszahlungen = New System.Windows.Forms.Label()
        Me.txtcRatenzuschlat = New System.Windows.Forms.Label()
        Me.lblRatenzuschlag = New System.Windows.Forms.Label()
        Me.txtcBehandlungstotal = New System.Windows.Forms.Label()
        Me.lblBehandlungstotal = New System.Windows.Forms.Label()
        Me.txtcKVTotal = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GrpGaramt = New System.Windows.Forms.GroupBox()
        Me.cbboxNrVerguetungsart = New DPM2016.MyCombobox()
        Me.lblahvnr = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.lblGesetz = New System.Windows.Forms.Label()
        Me.cbboxNrGesetz = New DPM2016.MyCombobox()
        Me.cbboxNrZuweiser = New DPM2016.MyCombobox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btnDeleteKogudatum = New System.Windows.Forms.Button()
        Me.btnDeleteUnfalldatum = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtKostengutsprache_Nummer = New System.Windows.Forms.TextBox()
        Me.DDTDatum_Kostengutsprache = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.lblDatumKostengutsprache = New System.Windows.Forms.Label()
        Me.DDTUnfalldatum = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.lblUnfalldatum = New System.Windows.Forms.Label()
        Me.lblFallNummer = New System.Windows.Forms.Label()
        Me.cbboxNrAnsprechpartner = New DPM2016.MyCombobox()
        Me.lblAnsprechpartner = New System.Windows.Forms.Label()
        Me.txtFallnummer = New System.Windows.Forms.TextBox()
        Me.cbboxNrGarant = New DPM2016.MyCombobox()
        Me.lblgarant = New System.Windows.Forms.Label()
        Me.rbPrivatPersonen = New System.Windows.Forms.RadioButton()
        Me.rbkk = New System.Windows.Forms.RadioButton()
        Me.rbdiverseFirmen = New System.Windows.Forms.RadioButton()
        Me.rbiv = New System.Windows.Forms.RadioButton()
        Me.rbfs = New System.Windows.Forms.RadioButton()
        Me.rbversicherung = New System.Windows.Forms.RadioButton()
        Me.GrpRaten = New System.Windows.Forms.GroupBox()
        Me.txtAnzahlraten = New Syncfusion.Windows.Forms.Tools.DoubleTextBox()
        Me.mtxtRatenzuschlag = New Syncfusion.Windows.Forms.Tools.DoubleTextBox()
        Me.xxtxtAnzahlraten = New System.Windows.Forms.NumericUpDown()
        Me.chkUngeraterateamstart = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblZuschlagRaten = New System.Windows.Forms.Label()
        Me.lblAnzahlRaten = New System.Windows.Forms.Label()
        Me.grpBehandlungsdaten = New System.Windows.Forms.GroupBox()
        Me.lblunserereferenz = New System.Windows.Forms.Label()
        Me.txtunserereferenz = New System.Windows.Forms.TextBox()
        Me.lblansprechperson = New System.Windows.Forms.Label()
        Me.txtAnsprechpartner = New System.Windows.Forms.TextBox()
        Me.DDTRGDatum = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.lblRGDatum = New System.Windows.Forms.Label()
        Me.DDTRGStellung = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.DDTBehandlungsende = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.DDTBehandlungsbeginn = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.btnAbschliessen = New System.Windows.Forms.Button()
        Me.btnZuruecksetzen = New System.Windows.Forms.Button()
        Me.lblRGStellung = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.lblBegin = New System.Windows.Forms.Label()
        Me.grpAbrechnung = New System.Windows.Forms.GroupBox()
        Me.chkOhneMwst = New System.Windows.Forms.CheckBox()
        Me.mtxtRabatt = New Syncfusion.Windows.Forms.Tools.DoubleTextBox()
        Me.mtxtTaxpunktwert = New Syncfusion.Windows.Forms.Tools.DoubleTextBox()
        Me.lblRabattwert = New System.Windows.Forms.Label()
        Me.lblTaxpunkte = New System.Windows.Forms.Label()
        Me.lblFrankenwert = New System.Windows.Forms.Label()
        Me.chkMitdatum = New System.Windows.Forms.CheckBox()
        Me.chkAndrucken_Taxpunkte = New System.Windows.Forms.CheckBox()
        Me.chkRabattGesamt = New System.Windows.Forms.CheckBox()
        Me.cbboxNrtaxpunkt = New DPM2016.MyCombobox()
        Me.cbboxNrAnsatz = New DPM2016.MyCombobox()
        Me.lblAnsatz = New System.Windows.Forms.Label()
        Me.cbboxNrAbrechnungstyp = New DPM2016.MyCombobox()
        Me.lblAbrechnungstyp = New System.Windows.Forms.Label()
        Me.cbboxNRRGtyp = New DPM2016.MyCombobox()
        Me.lblRechnungstyp = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tsbtnSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.VorschaRechnungToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DesignRechnungToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbtnGarantAnzeigen = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.lblfakturanr = New System.Windows.Forms.ToolStripLabel()
        Me.txtrgnummer = New System.Windows.Forms.ToolStripTextBox()
        Me.GrpRechnungstext = New System.Windows.Forms.GroupBox()
        Me.txtRechnungsbemerkung = New System.Windows.Forms.TextBox()
        Me.cbboxrgtext = New DPM2016.MyCombobox()
        Me.lblDiagnose = New System.Windows.Forms.Label()
        Me.txtDiagnose = New System.Windows.Forms.TextBox()
        Me.lblGLNListe = New System.Windows.Forms.Label()
        Me.txtGLN_Liste = New System.Windows.Forms.TextBox()
        Me.grpglndiagnose = New System.Windows.Forms.GroupBox()
        Me.lblBehandlungsart = New System.Windows.Forms.Label()
        Me.txtBehandlungsgrund = New System.Windows.Forms.TextBox()
        Me.cbboxNrBehandlungsart = New DPM2016.MyCombobox()
        Me.lblBehandlungsgrund = New System.Windows.Forms.Label()
        Me.grpEmpfaenger = New System.Windows.Forms.GroupBox()
        Me.btnSucheFirma = New System.Windows.Forms.Button()
        Me.btnSuchePrivat = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtSucheFirma = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtSuchePrivat = New System.Windows.Forms.TextBox()
        Me.txtEmpfaenger = New System.Windows.Forms.TextBox()
        Me.GrpDateien = New System.Windows.Forms.GroupBox()
        Me.lstdateien = New System.Windows.Forms.ListBox()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripDropDownButton2 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.GrpPatient.SuspendLayout()
        Me.grpZusammenfassugn.SuspendLayout()
        Me.GrpGaramt.SuspendLayout()
        CType(Me.DDTDatum_Kostengutsprache, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DDTUnfalldatum, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpRaten.SuspendLayout()
        CType(Me.txtAnzahlraten, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.mtxtRatenzuschlag, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.xxtxtAnzahlraten, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpBehandlungsdaten.SuspendLayout()
        CType(Me.DDTRGDatum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DDTRGStellung, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DDTBehandlungsende, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DDTBehandlungsbeginn, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpAbrechnung.SuspendLayout()
        CType(Me.mtxtRabatt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.mtxtTaxpunktwert, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.GrpRechnungstext.SuspendLayout()
        Me.grpglndiagnose.SuspendLayout()
        Me.grpEmpfaenger.SuspendLayout()
        Me.GrpDateien.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.SuspendLayout()
        'GrpPatient
        Me.GrpPatient.Controls.Add(Me.txtProjekt)
        Me.GrpPatient.Controls.Add(Me.lblProjekt)
        Me.GrpPatient.Controls.Add(Me.cbboxNRESTyp)
        Me.GrpPatient.Controls.Add(Me.Label6)
        Me.GrpPatient.Controls.Add(Me.cbboxnrbehandler)
        Me.GrpPatient.Controls.Add(Me.Label7)
        Me.GrpPatient.Location = New System.Drawing.Point(4, 38)
        Me.GrpPatient.Margin = New System.Windows.Forms.Padding(4)
        Me.GrpPatient.Name = "GrpPatient"
        Me.GrpPatient.Padding = New System.Windows.Forms.Padding(4)
        Me.GrpPatient.Size = New System.Drawing.Size(400, 103)
        Me.GrpPatient.TabIndex = 9
        Me.GrpPatient.TabStop = False
        Me.GrpPatient.Text = "Patient / Behandler"
        'txtProjekt
        Me.txtProjekt.Location = New System.Drawing.Point(96, 30)
        Me.txtProjekt.Margin = New System.Windows.Forms.Padding(4)
        Me.txtProjekt.Name = "txtProjekt"
        Me.txtProjekt.Size = New System.Drawing.Size(287, 22)
        Me.txtProjekt.TabIndex = 23
        Me.txtProjekt.Visible = False
        'lblProjekt
        Me.lblProjekt.AutoSize = True
        Me.lblProjekt.Location = New System.Drawing.Point(9, 34)
        Me.lblProjekt.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblProjekt.Name = "lblProjekt"
        Me.lblProjekt.Size = New System.Drawing.Size(49, 16)
        Me.lblProjekt.TabIndex = 22
        Me.lblProjekt.Text = "Projekt"
        Me.lblProjekt.Visible = False
        'cbboxNRESTyp
        Me.cbboxNRESTyp.Dataselection = Nothing
        Me.cbboxNRESTyp.Displaymember = Nothing
        Me.cbboxNRESTyp.Location = New System.Drawing.Point(96, 64)
        Me.cbboxNRESTyp.Margin = New System.Windows.Forms.Padding(4)
        Me.cbboxNRESTyp.Name = "cbboxNRESTyp"
        Me.cbboxNRESTyp.Size = New System.Drawing.Size(287, 24)
        Me.cbboxNRESTyp.TabIndex = 1
        Me.cbboxNRESTyp.Table = Nothing
        Me.cbboxNRESTyp.TableAlias = ""
        Me.cbboxNRESTyp.Valuemember = Nothing
        'Label6
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(8, 69)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(78, 16)
        Me.Label6.TabIndex = 21
        Me.Label6.Text = "Formulartyp"
        'cbboxnrbehandler
        Me.cbboxnrbehandler.Dataselection = Nothing
        Me.cbboxnrbehandler.Displaymember = Nothing
        Me.cbboxnrbehandler.Location = New System.Drawing.Point(96, 30)
        Me.cbboxnrbehandler.Margin = New System.Windows.Forms.Padding(4)
        Me.cbboxnrbehandler.Name = "cbboxnrbehandler"
        Me.cbboxnrbehandler.Size = New System.Drawing.Size(287, 24)
        Me.cbboxnrbehandler.TabIndex = 0
        Me.cbboxnrbehandler.Table = Nothing
        Me.cbboxnrbehandler.TableAlias = ""
        Me.cbboxnrbehandler.Valuemember = Nothing
        'Label7
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(8, 34)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(69, 16)
        Me.Label7.TabIndex = 19
        Me.Label7.Text = "Behandler"
        'grpZusammenfassugn
        Me.grpZusammenfassugn.Controls.Add(Me.lblMailKommunikaton)
        Me.grpZusammenfassugn.Controls.Add(Me.txtcTotal)
        Me.grpZusammenfassugn.Controls.Add(Me.lblTotal)
        Me.grpZusammenfassugn.Controls.Add(Me.txtcRabatt)
        Me.grpZusammenfassugn.Controls.Add(Me.lblRabatt)
        Me.grpZusammenfassugn.Controls.Add(Me.txtcVorauszahlungen)
        Me.grpZusammenfassugn.Controls.Add(Me.lblVorauszahlungen)
        Me.grpZusammenfassugn.Controls.Add(Me.txtcRatenzuschlat)
        Me.grpZusammenfassugn.Controls.Add(Me.lblRatenzuschlag)
        Me.grpZusammenfassugn.Controls.Add(Me.txtcBehandlungstotal)
        Me.grpZusammenfassugn.Controls.Add(Me.lblBehandlungstotal)
        Me.grpZusammenfassugn.Controls.Add(Me.txtcKVTotal)
        Me.grpZusammenfassugn.Controls.Add(Me.Label2)
        Me.grpZusammenfassugn.Location = New System.Drawing.Point(0, 448)
        Me.grpZusammenfassugn.Margin = New System.Windows.Forms.Padding(4)
        Me.grpZusammenfassugn.Name = "grpZusammenfassugn"
        Me.grpZusammenfassugn.Padding = New System.Windows.Forms.Padding(4)
        Me.grpZusammenfassugn.Size = New System.Drawing.Size(408, 174)
        Me.grpZusammenfassugn.TabIndex = 11
        Me.grpZusammenfassugn.TabStop = False
        Me.grpZusammenfassugn.Text = "Zusammenfassung"
        'lblMailKommunikaton
        Me.lblMailKommunikaton.AutoSize = True
        Me.lblMailKommunikaton.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMailKommunikaton.ForeColor = System.Drawing.Color.Red
        Me.lblMailKommunikaton.Location = New System.Drawing.Point(203, 9)
        Me.lblMailKommunikaton.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMailKommunikaton.Name = "lblMailKommunikaton"
        Me.lblMailKommunikaton.Size = New System.Drawing.Size(186, 25)
        Me.lblMailKommunikaton.TabIndex = 224
        Me.lblMailKommunikaton.Text = "RG per Mail möglich"
        'txtcTotal
        Me.txtcTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtcTotal.Location = New System.Drawing.Point(225, 146)
        Me.txtcTotal.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.txtcTotal.Name = "txtcTotal"
        Me.txtcTotal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtcTotal.Size = New System.Drawing.Size(123, 16)
        Me.txtcTotal.TabIndex = 11
        Me.txtcTotal.Text = "0.00"
        Me.txtcTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblTotal
        Me.lblTotal.AutoSize = True
        Me.lblTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotal.Location = New System.Drawing.Point(9, 146)
        Me.lblTotal.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(45, 17)
        Me.lblTotal.TabIndex = 10
        Me.lblTotal.Text = "Total"
        'txtcRabatt
        Me.txtcRabatt.Location = New System.Drawing.Point(235, 119)
        Me.txtcRabatt.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.txtcRabatt.Name = "txtcRabatt"
        Me.txtcRabatt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtcRabatt.Size = New System.Drawing.Size(113, 16)
        Me.txtcRabatt.TabIndex = 9
        Me.txtcRabatt.Text = "0.00"
        Me.txtcRabatt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblRabatt
        Me.lblRabatt.AutoSize = True
        Me.lblRabatt.Location = New System.Drawing.Point(9, 119)
        Me.lblRabatt.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblRabatt.Name = "lblRabatt"
        Me.lblRabatt.Size = New System.Drawing.Size(60, 16)
        Me.lblRabatt.TabIndex = 8
        Me.lblRabatt.Text = "./. Rabatt"
        'txtcVorauszahlungen
        Me.txtcVorauszahlungen.Location = New System.Drawing.Point(235, 103)
        Me.txtcVorauszahlungen.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.txtcVorauszahlungen.Name = "txtcVorauszahlungen"
        Me.txtcVorauszahlungen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtcVorauszahlungen.Size = New System.Drawing.Size(113, 16)
        Me.txtcVorauszahlungen.TabIndex = 7
        Me.txtcVorauszahlungen.Text = "0.00"
        Me.txtcVorauszahlungen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblVorauszahlungen
        Me.lblVorauszahlungen.AutoSize = True
        Me.lblVorauszahlungen.Location = New System.Drawing.Point(9, 103)
        Me.lblVorauszahlungen.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblVorauszahlungen.Name = "lblVorauszahlungen"
        Me.lblVorauszahlungen.Size = New System.Drawing.Size(124, 16)
        Me.lblVorauszahlungen.TabIndex = 6
        Me.lblVorauszahlungen.Text = "./. Vorauszahlungen"
        'txtcRatenzuschlat
        Me.txtcRatenzuschlat.Location = New System.Drawing.Point(235, 87)
        Me.txtcRatenzuschlat.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.txtcRatenzuschlat.Name = "txtcRatenzuschlat"
        Me.txtcRatenzuschlat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtcRatenzuschlat.Size = New System.Drawing.Size(113, 16)
        Me.txtcRatenzuschlat.TabIndex = 5
        Me.txtcRatenzuschlat.Text = "0.00"
        Me.txtcRatenzuschlat.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblRatenzuschlag
        Me.lblRatenzuschlag.AutoSize = True
        Me.lblRatenzuschlag.Location = New System.Drawing.Point(9, 87)
        Me.lblRatenzuschlag.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblRatenzuschlag.Name = "lblRatenzuschlag"
        Me.lblRatenzuschlag.Size = New System.Drawing.Size(106, 16)
        Me.lblRatenzuschlag.TabIndex = 4
        Me.lblRatenzuschlag.Text = "+ Ratenzuschlag"
        'txtcBehandlungstotal
        Me.txtcBehandlungstotal.Location = New System.Drawing.Point(235, 71)
        Me.txtcBehandlungstotal.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.txtcBehandlungstotal.Name = "txtcBehandlungstotal"
        Me.txtcBehandlungstotal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtcBehandlungstotal.Size = New System.Drawing.Size(113, 16)
        Me.txtcBehandlungstotal.TabIndex = 3
        Me.txtcBehandlungstotal.Text = "0.00"
        Me.txtcBehandlungstotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblBehandlungstotal
        Me.lblBehandlungstotal.AutoSize = True
        Me.lblBehandlungstotal.Location = New System.Drawing.Point(8, 71)
        Me.lblBehandlungstotal.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblBehandlungstotal.Name = "lblBehandlungstotal"
        Me.lblBehandlungstotal.Size = New System.Drawing.Size(111, 16)
        Me.lblBehandlungstotal.TabIndex = 2
        Me.lblBehandlungstotal.Text = "Behandlungstotal"
        'txtcKVTotal
        Me.txtcKVTotal.Location = New System.Drawing.Point(235, 37)
        Me.txtcKVTotal.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.txtcKVTotal.Name = "txtcKVTotal"
        Me.txtcKVTotal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtcKVTotal.Size = New System.Drawing.Size(113, 16)
        Me.txtcKVTotal.TabIndex = 1
        Me.txtcKVTotal.Text = "0.00"
        Me.txtcKVTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label2
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(7, 37)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(68, 16)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "KV-Betrag"
        'GrpGaramt
        Me.GrpGaramt.Controls.Add(Me.cbboxNrVerguetungsart)
        Me.GrpGaramt.Controls.Add(Me.lblahvnr)
        Me.GrpGaramt.Controls.Add(Me.Label10)
        Me.GrpGaramt.Controls.Add(Me.Button1)
        Me.GrpGaramt.Controls.Add(Me.lblGesetz)
        Me.GrpGaramt.Controls.Add(Me.cbboxNrGesetz)
        Me.GrpGaramt.Controls.Add(Me.cbboxNrZuweiser)
        Me.GrpGaramt.Controls.Add(Me.Label5)
        Me.GrpGaramt.Controls.Add(Me.btnDeleteKogudatum)
        Me.GrpGaramt.Controls.Add(Me.btnDeleteUnfalldatum)
        Me.GrpGaramt.Controls.Add(Me.Label1)
        Me.GrpGaramt.Controls.Add(Me.txtKostengutsprache_Nummer)
        Me.GrpGaramt.Controls.Add(Me.DDTDatum_Kostengutsprache)
        Me.GrpGaramt.Controls.Add(Me.lblDatumKostengutsprache)
        Me.GrpGaramt.Controls.Add(Me.DDTUnfalldatum)
        Me.GrpGaramt.Controls.Add(Me.lblUnfalldatum)
        Me.GrpGaramt.Controls.Add(Me.lblFallNummer)
        Me.GrpGaramt.Controls.Add(Me.cbboxNrAnsprechpartner)
        Me.GrpGaramt.Controls.Add(Me.lblAnsprechpartner)
        Me.GrpGaramt.Controls.Add(Me.txtFallnummer)
        Me.GrpGaramt.Controls.Add(Me.cbboxNrGarant)
        Me.GrpGaramt.Controls.Add(Me.lblgarant)
        Me.GrpGaramt.Controls.Add(Me.rbPrivatPersonen)
        Me.GrpGaramt.Controls.Add(Me.rbkk)
        Me.GrpGaramt.Controls.Add(Me.rbdiverseFirmen)
        Me.GrpGaramt.Controls.Add(Me.rbiv)
        Me.GrpGaramt.Controls.Add(Me.rbfs)
        Me.GrpGaramt.Controls.Add(Me.rbversicherung)
        Me.GrpGaramt.Location = New System.Drawing.Point(416, 348)
        Me.GrpGaramt.Margin = New System.Windows.Forms.Padding(4)
        Me.GrpGaramt.Name = "GrpGaramt"
        Me.GrpGaramt.Padding = New System.Windows.Forms.Padding(4)
        Me.GrpGaramt.Size = New System.Drawing.Size(525, 321)
        Me.GrpGaramt.TabIndex = 14
        Me.GrpGaramt.TabStop = False
        Me.GrpGaramt.Text = "Garant"
        'cbboxNrVerguetungsart
        Me.cbboxNrVerguetungsart.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cbboxNrVerguetungsart.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbboxNrVerguetungsart.Dataselection = Nothing
        Me.cbboxNrVerguetungsart.Displaymember = Nothing
        Me.cbboxNrVerguetungsart.Location = New System.Drawing.Point(242, 167)
        Me.cbboxNrVerguetungsart.Margin = New System.Windows.Forms.Padding(4)
        Me.cbboxNrVerguetungsart.Name = "cbboxNrVerguetungsart"
        Me.cbboxNrVerguetungsart.Size = New System.Drawing.Size(253, 24)
        Me.cbboxNrVerguetungsart.TabIndex = 227
        Me.cbboxNrVerguetungsart.Table = Nothing
        Me.cbboxNrVerguetungsart.TableAlias = ""
        Me.cbboxNrVerguetungsart.Valuemember = Nothing
        'lblahvnr
        Me.lblahvnr.AutoSize = True
        Me.lblahvnr.Location = New System.Drawing.Point(379, 143)
        Me.lblahvnr.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblahvnr.Name = "lblahvnr"
        Me.lblahvnr.Size = New System.Drawing.Size(0, 16)
        Me.lblahvnr.TabIndex = 226
        'Label10
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(335, 143)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(38, 16)
        Me.Label10.TabIndex = 225
        Me.Label10.Text = "AHV:"
        'Button1
        Me.Button1.Location = New System.Drawing.Point(497, 75)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(21, 28)
        Me.Button1.TabIndex = 224
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        'lblGesetz
        Me.lblGesetz.AutoSize = True
        Me.lblGesetz.Location = New System.Drawing.Point(11, 171)
        Me.lblGesetz.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblGesetz.Name = "lblGesetz"
        Me.lblGesetz.Size = New System.Drawing.Size(82, 16)
        Me.lblGesetz.TabIndex = 223
        Me.lblGesetz.Text = "Gesetz/V-Art"
        'cbboxNrGesetz
        Me.cbboxNrGesetz.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cbboxNrGesetz.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbboxNrGesetz.Dataselection = Nothing
        Me.cbboxNrGesetz.Displaymember = Nothing
        Me.cbboxNrGesetz.Location = New System.Drawing.Point(125, 167)
        Me.cbboxNrGesetz.Margin = New System.Windows.Forms.Padding(4)
        Me.cbboxNrGesetz.Name = "cbboxNrGesetz"
        Me.cbboxNrGesetz.Size = New System.Drawing.Size(109, 24)
        Me.cbboxNrGesetz.TabIndex = 9
        Me.cbboxNrGesetz.Table = Nothing
        Me.cbboxNrGesetz.TableAlias = ""
        Me.cbboxNrGesetz.Valuemember = Nothing
        'cbboxNrZuweiser
        Me.cbboxNrZuweiser.Dataselection = Nothing
        Me.cbboxNrZuweiser.Displaymember = Nothing
        Me.cbboxNrZuweiser.Location = New System.Drawing.Point(125, 294)
        Me.cbboxNrZuweiser.Margin = New System.Windows.Forms.Padding(4)
        Me.cbboxNrZuweiser.Name = "cbboxNrZuweiser"
        Me.cbboxNrZuweiser.Size = New System.Drawing.Size(224, 24)
        Me.cbboxNrZuweiser.TabIndex = 13
        Me.cbboxNrZuweiser.Table = Nothing
        Me.cbboxNrZuweiser.TableAlias = ""
        Me.cbboxNrZuweiser.Valuemember = Nothing
        'Label5
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(11, 299)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(61, 16)
        Me.Label5.TabIndex = 220
        Me.Label5.Text = "Zuweiser"
        'btnDeleteKogudatum
        Me.btnDeleteKogudatum.Location = New System.Drawing.Point(475, 260)
        Me.btnDeleteKogudatum.Margin = New System.Windows.Forms.Padding(4)
        Me.btnDeleteKogudatum.Name = "btnDeleteKogudatum"
        Me.btnDeleteKogudatum.Size = New System.Drawing.Size(13, 28)
        Me.btnDeleteKogudatum.TabIndex = 219
        Me.btnDeleteKogudatum.UseVisualStyleBackColor = True
        Me.btnDeleteKogudatum.Visible = False
        'btnDeleteUnfalldatum
        Me.btnDeleteUnfalldatum.Location = New System.Drawing.Point(475, 228)
        Me.btnDeleteUnfalldatum.Margin = New System.Windows.Forms.Padding(4)
        Me.btnDeleteUnfalldatum.Name = "btnDeleteUnfalldatum"
        Me.btnDeleteUnfalldatum.Size = New System.Drawing.Size(13, 28)
        Me.btnDeleteUnfalldatum.TabIndex = 218
        Me.btnDeleteUnfalldatum.UseVisualStyleBackColor = True
        Me.btnDeleteUnfalldatum.Visible = False
        'Label1
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(11, 266)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 16)
        Me.Label1.TabIndex = 217
        Me.Label1.Text = "Ko.-Gu. Nr"
        'txtKostengutsprache_Nummer
        Me.txtKostengutsprache_Nummer.Location = New System.Drawing.Point(125, 262)
        Me.txtKostengutsprache_Nummer.Margin = New System.Windows.Forms.Padding(4)
        Me.txtKostengutsprache_Nummer.Name = "txtKostengutsprache_Nummer"
        Me.txtKostengutsprache_Nummer.Size = New System.Drawing.Size(200, 22)
        Me.txtKostengutsprache_Nummer.TabIndex = 12
        'DDTDatum_Kostengutsprache
        Me.DDTDatum_Kostengutsprache.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.DDTDatum_Kostengutsprache.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.DDTDatum_Kostengutsprache.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.DDTDatum_Kostengutsprache.ButtonDropDown.Visible = True
        Me.DDTDatum_Kostengutsprache.IsPopupCalendarOpen = False
        Me.DDTDatum_Kostengutsprache.Location = New System.Drawing.Point(125, 231)
        Me.DDTDatum_Kostengutsprache.Margin = New System.Windows.Forms.Padding(4)
        Me.DDTDatum_Kostengutsprache.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.DDTDatum_Kostengutsprache.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.DDTDatum_Kostengutsprache.MonthCalendar.ClearButtonVisible = True
        Me.DDTDatum_Kostengutsprache.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.DDTDatum_Kostengutsprache.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.DDTDatum_Kostengutsprache.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.DDTDatum_Kostengutsprache.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.DDTDatum_Kostengutsprache.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.DDTDatum_Kostengutsprache.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.DDTDatum_Kostengutsprache.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.DDTDatum_Kostengutsprache.MonthCalendar.DisplayMonth = New Date(2015, 5, 1, 0, 0, 0, 0)
        Me.DDTDatum_Kostengutsprache.MonthCalendar.FirstDayOfWeek = System.DayOfWeek.Monday
        Me.DDTDatum_Kostengutsprache.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.DDTDatum_Kostengutsprache.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.DDTDatum_Kostengutsprache.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.DDTDatum_Kostengutsprache.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.DDTDatum_Kostengutsprache.MonthCalendar.TodayButtonVisible = True
        Me.DDTDatum_Kostengutsprache.Name = "DDTDatum_Kostengutsprache"
        Me.DDTDatum_Kostengutsprache.Size = New System.Drawing.Size(201, 22)
        Me.DDTDatum_Kostengutsprache.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.DDTDatum_Kostengutsprache.TabIndex = 11
        'lblDatumKostengutsprache
        Me.lblDatumKostengutsprache.AutoSize = True
        Me.lblDatumKostengutsprache.Location = New System.Drawing.Point(9, 234)
        Me.lblDatumKostengutsprache.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDatumKostengutsprache.Name = "lblDatumKostengutsprache"
        Me.lblDatumKostengutsprache.Size = New System.Drawing.Size(92, 16)
        Me.lblDatumKostengutsprache.TabIndex = 214
        Me.lblDatumKostengutsprache.Text = "Datum Ko.-Gu."
        'DDTUnfalldatum
        Me.DDTUnfalldatum.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.DDTUnfalldatum.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.DDTUnfalldatum.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.DDTUnfalldatum.ButtonDropDown.Visible = True
        Me.DDTUnfalldatum.IsPopupCalendarOpen = False
        Me.DDTUnfalldatum.Location = New System.Drawing.Point(125, 201)
        Me.DDTUnfalldatum.Margin = New System.Windows.Forms.Padding(4)
        Me.DDTUnfalldatum.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.DDTUnfalldatum.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.DDTUnfalldatum.MonthCalendar.ClearButtonVisible = True
        Me.DDTUnfalldatum.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.DDTUnfalldatum.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.DDTUnfalldatum.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.DDTUnfalldatum.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.DDTUnfalldatum.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.DDTUnfalldatum.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.DDTUnfalldatum.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.DDTUnfalldatum.MonthCalendar.DisplayMonth = New Date(2015, 5, 1, 0, 0, 0, 0)
        Me.DDTUnfalldatum.MonthCalendar.FirstDayOfWeek = System.DayOfWeek.Monday
        Me.DDTUnfalldatum.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.DDTUnfalldatum.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.DDTUnfalldatum.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.DDTUnfalldatum.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.DDTUnfalldatum.MonthCalendar.TodayButtonVisible = True
        Me.DDTUnfalldatum.Name = "DDTUnfalldatum"
        Me.DDTUnfalldatum.Size = New System.Drawing.Size(201, 22)
        Me.DDTUnfalldatum.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.DDTUnfalldatum.TabIndex = 10
        'lblUnfalldatum
        Me.lblUnfalldatum.AutoSize = True
        Me.lblUnfalldatum.Location = New System.Drawing.Point(9, 203)
        Me.lblUnfalldatum.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblUnfalldatum.Name = "lblUnfalldatum"
        Me.lblUnfalldatum.Size = New System.Drawing.Size(78, 16)
        Me.lblUnfalldatum.TabIndex = 33
        Me.lblUnfalldatum.Text = "Unfalldatum"
        'lblFallNummer
        Me.lblFallNummer.AutoSize = True
        Me.lblFallNummer.Location = New System.Drawing.Point(11, 143)
        Me.lblFallNummer.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFallNummer.Name = "lblFallNummer"
        Me.lblFallNummer.Size = New System.Drawing.Size(80, 16)
        Me.lblFallNummer.TabIndex = 32
        Me.lblFallNummer.Text = "FallNummer"
        'cbboxNrAnsprechpartner
        Me.cbboxNrAnsprechpartner.Dataselection = Nothing
        Me.cbboxNrAnsprechpartner.Displaymember = Nothing
        Me.cbboxNrAnsprechpartner.Location = New System.Drawing.Point(126, 105)
        Me.cbboxNrAnsprechpartner.Margin = New System.Windows.Forms.Padding(4)
        Me.cbboxNrAnsprechpartner.Name = "cbboxNrAnsprechpartner"
        Me.cbboxNrAnsprechpartner.Size = New System.Drawing.Size(200, 24)
        Me.cbboxNrAnsprechpartner.TabIndex = 7
        Me.cbboxNrAnsprechpartner.Table = Nothing
        Me.cbboxNrAnsprechpartner.TableAlias = ""
        Me.cbboxNrAnsprechpartner.Valuemember = Nothing
        'lblAnsprechpartner
        Me.lblAnsprechpartner.AutoSize = True
        Me.lblAnsprechpartner.Location = New System.Drawing.Point(11, 108)
        Me.lblAnsprechpartner.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAnsprechpartner.Name = "lblAnsprechpartner"
        Me.lblAnsprechpartner.Size = New System.Drawing.Size(106, 16)
        Me.lblAnsprechpartner.TabIndex = 30
        Me.lblAnsprechpartner.Text = "Ansprechpartner"
        'txtFallnummer
        Me.txtFallnummer.Location = New System.Drawing.Point(125, 139)
        Me.txtFallnummer.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFallnummer.Name = "txtFallnummer"
        Me.txtFallnummer.Size = New System.Drawing.Size(200, 22)
        Me.txtFallnummer.TabIndex = 8
        'cbboxNrGarant
        Me.cbboxNrGarant.Dataselection = Nothing
        Me.cbboxNrGarant.Displaymember = Nothing
        Me.cbboxNrGarant.Location = New System.Drawing.Point(125, 75)
        Me.cbboxNrGarant.Margin = New System.Windows.Forms.Padding(4)
        Me.cbboxNrGarant.Name = "cbboxNrGarant"
        Me.cbboxNrGarant.Size = New System.Drawing.Size(368, 24)
        Me.cbboxNrGarant.TabIndex = 6
        Me.cbboxNrGarant.Table = Nothing
        Me.cbboxNrGarant.TableAlias = ""
        Me.cbboxNrGarant.Valuemember = Nothing
        'lblgarant
        Me.lblgarant.AutoSize = True
        Me.lblgarant.Location = New System.Drawing.Point(11, 80)
        Me.lblgarant.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblgarant.Name = "lblgarant"
        Me.lblgarant.Size = New System.Drawing.Size(47, 16)
        Me.lblgarant.TabIndex = 27
        Me.lblgarant.Text = "Garant"
        'rbPrivatPersonen
        Me.rbPrivatPersonen.AutoSize = True
        Me.rbPrivatPersonen.Location = New System.Drawing.Point(265, 50)
        Me.rbPrivatPersonen.Margin = New System.Windows.Forms.Padding(4)
        Me.rbPrivatPersonen.Name = "rbPrivatPersonen"
        Me.rbPrivatPersonen.Size = New System.Drawing.Size(124, 20)
        Me.rbPrivatPersonen.TabIndex = 5
        Me.rbPrivatPersonen.TabStop = True
        Me.rbPrivatPersonen.Text = "Privat-Personen"
        Me.rbPrivatPersonen.UseVisualStyleBackColor = True
        'rbkk
        Me.rbkk.AutoSize = True
        Me.rbkk.Location = New System.Drawing.Point(141, 49)
        Me.rbkk.Margin = New System.Windows.Forms.Padding(4)
        Me.rbkk.Name = "rbkk"
        Me.rbkk.Size = New System.Drawing.Size(114, 20)
        Me.rbkk.TabIndex = 4
        Me.rbkk.TabStop = True
        Me.rbkk.Text = "Krankenkasse"
        Me.rbkk.UseVisualStyleBackColor = True
        'rbdiverseFirmen
        Me.rbdiverseFirmen.AutoSize = True
        Me.rbdiverseFirmen.Location = New System.Drawing.Point(15, 47)
        Me.rbdiverseFirmen.Margin = New System.Windows.Forms.Padding(4)
        Me.rbdiverseFirmen.Name = "rbdiverseFirmen"
        Me.rbdiverseFirmen.Size = New System.Drawing.Size(119, 20)
        Me.rbdiverseFirmen.TabIndex = 3
        Me.rbdiverseFirmen.TabStop = True
        Me.rbdiverseFirmen.Text = "Diverse Firmen"
        Me.rbdiverseFirmen.UseVisualStyleBackColor = True
        'rbiv
        Me.rbiv.AutoSize = True
        Me.rbiv.Location = New System.Drawing.Point(265, 25)
        Me.rbiv.Margin = New System.Windows.Forms.Padding(4)
        Me.rbiv.Name = "rbiv"
        Me.rbiv.Size = New System.Drawing.Size(78, 20)
        Me.rbiv.TabIndex = 2
        Me.rbiv.TabStop = True
        Me.rbiv.Text = "IV-Stelle"
        Me.rbiv.UseVisualStyleBackColor = True
        'rbfs
        Me.rbfs.AutoSize = True
        Me.rbfs.Location = New System.Drawing.Point(139, 23)
        Me.rbfs.Margin = New System.Windows.Forms.Padding(4)
        Me.rbfs.Name = "rbfs"
        Me.rbfs.Size = New System.Drawing.Size(104, 20)
        Me.rbfs.TabIndex = 1
        Me.rbfs.TabStop = True
        Me.rbfs.Text = "Fürsorgeamt"
        Me.rbfs.UseVisualStyleBackColor = True
        'rbversicherung
        Me.rbversicherung.AutoSize = True
        Me.rbversicherung.Location = New System.Drawing.Point(15, 22)
        Me.rbversicherung.Margin = New System.Windows.Forms.Padding(4)
        Me.rbversicherung.Name = "rbversicherung"
        Me.rbversicherung.Size = New System.Drawing.Size(107, 20)
        Me.rbversicherung.TabIndex = 0
        Me.rbversicherung.TabStop = True
        Me.rbversicherung.Text = "Versicherung"
        Me.rbversicherung.UseVisualStyleBackColor = True
        'GrpRaten
        Me.GrpRaten.Controls.Add(Me.txtAnzahlraten)
        Me.GrpRaten.Controls.Add(Me.mtxtRatenzuschlag)
        Me.GrpRaten.Controls.Add(Me.xxtxtAnzahlraten)
        Me.GrpRaten.Controls.Add(Me.chkUngeraterateamstart)
        Me.GrpRaten.Controls.Add(Me.Label4)
        Me.GrpRaten.Controls.Add(Me.Label3)
        Me.GrpRaten.Controls.Add(Me.lblZuschlagRaten)
        Me.GrpRaten.Controls.Add(Me.lblAnzahlRaten)
        Me.GrpRaten.Location = New System.Drawing.Point(4, 347)
        Me.GrpRaten.Margin = New System.Windows.Forms.Padding(4)
        Me.GrpRaten.Name = "GrpRaten"
        Me.GrpRaten.Padding = New System.Windows.Forms.Padding(4)
        Me.GrpRaten.Size = New System.Drawing.Size(404, 94)
        Me.GrpRaten.TabIndex = 12
        Me.GrpRaten.TabStop = False
        Me.GrpRaten.Text = "Raten"
        'txtAnzahlraten
        Me.txtAnzahlraten.BeforeTouchSize = New System.Drawing.Size(132, 22)
        Me.txtAnzahlraten.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAnzahlraten.DoubleValue = 0R
        Me.txtAnzahlraten.Location = New System.Drawing.Point(124, 23)
        Me.txtAnzahlraten.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAnzahlraten.Name = "txtAnzahlraten"
        Me.txtAnzahlraten.NumberDecimalDigits = 0
        Me.txtAnzahlraten.Size = New System.Drawing.Size(80, 22)
        Me.txtAnzahlraten.TabIndex = 0
        Me.txtAnzahlraten.Text = "0"
        Me.txtAnzahlraten.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtAnzahlraten.ThemeName = "Default"
        'mtxtRatenzuschlag
        Me.mtxtRatenzuschlag.BeforeTouchSize = New System.Drawing.Size(132, 22)
        Me.mtxtRatenzuschlag.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.mtxtRatenzuschlag.DoubleValue = 1R
        Me.mtxtRatenzuschlag.Location = New System.Drawing.Point(124, 63)
        Me.mtxtRatenzuschlag.Margin = New System.Windows.Forms.Padding(4)
        Me.mtxtRatenzuschlag.Name = "mtxtRatenzuschlag"
        Me.mtxtRatenzuschlag.Size = New System.Drawing.Size(80, 22)
        Me.mtxtRatenzuschlag.TabIndex = 2
        Me.mtxtRatenzuschlag.Text = "1.00"
        Me.mtxtRatenzuschlag.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mtxtRatenzuschlag.ThemeName = "Default"
        'xxtxtAnzahlraten
        Me.xxtxtAnzahlraten.Location = New System.Drawing.Point(231, 63)
        Me.xxtxtAnzahlraten.Margin = New System.Windows.Forms.Padding(4)
        Me.xxtxtAnzahlraten.Name = "xxtxtAnzahlraten"
        Me.xxtxtAnzahlraten.Size = New System.Drawing.Size(81, 22)
        Me.xxtxtAnzahlraten.TabIndex = 3
        Me.xxtxtAnzahlraten.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.xxtxtAnzahlraten.Visible = False
        'chkUngeraterateamstart
        Me.chkUngeraterateamstart.AutoSize = True
        Me.chkUngeraterateamstart.Location = New System.Drawing.Point(376, 41)
        Me.chkUngeraterateamstart.Margin = New System.Windows.Forms.Padding(4)
        Me.chkUngeraterateamstart.Name = "chkUngeraterateamstart"
        Me.chkUngeraterateamstart.Size = New System.Drawing.Size(18, 17)
        Me.chkUngeraterateamstart.TabIndex = 30
        Me.chkUngeraterateamstart.UseVisualStyleBackColor = True
        'Label4
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(231, 41)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(47, 16)
        Me.Label4.TabIndex = 29
        Me.Label4.Text = "Betrag"
        'Label3
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(231, 25)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(162, 16)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Erste Rate mit ungeradem"
        'lblZuschlagRaten
        Me.lblZuschlagRaten.AutoSize = True
        Me.lblZuschlagRaten.Location = New System.Drawing.Point(12, 63)
        Me.lblZuschlagRaten.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblZuschlagRaten.Name = "lblZuschlagRaten"
        Me.lblZuschlagRaten.Size = New System.Drawing.Size(96, 16)
        Me.lblZuschlagRaten.TabIndex = 26
        Me.lblZuschlagRaten.Text = "Ratenzuschlag"
        'lblAnzahlRaten
        Me.lblAnzahlRaten.AutoSize = True
        Me.lblAnzahlRaten.Location = New System.Drawing.Point(12, 28)
        Me.lblAnzahlRaten.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAnzahlRaten.Name = "lblAnzahlRaten"
        Me.lblAnzahlRaten.Size = New System.Drawing.Size(86, 16)
        Me.lblAnzahlRaten.TabIndex = 23
        Me.lblAnzahlRaten.Text = "Anzahl Raten"
        'grpBehandlungsdaten
        Me.grpBehandlungsdaten.Controls.Add(Me.lblunserereferenz)
        Me.grpBehandlungsdaten.Controls.Add(Me.txtunserereferenz)
        Me.grpBehandlungsdaten.Controls.Add(Me.lblansprechperson)
        Me.grpBehandlungsdaten.Controls.Add(Me.txtAnsprechpartner)
        Me.grpBehandlungsdaten.Controls.Add(Me.DDTRGDatum)
        Me.grpBehandlungsdaten.Controls.Add(Me.lblRGDatum)
        Me.grpBehandlungsdaten.Controls.Add(Me.DDTRGStellung)
        Me.grpBehandlungsdaten.Controls.Add(Me.DDTBehandlungsende)
        Me.grpBehandlungsdaten.Controls.Add(Me.DDTBehandlungsbeginn)
        Me.grpBehandlungsdaten.Controls.Add(Me.btnAbschliessen)
        Me.grpBehandlungsdaten.Controls.Add(Me.btnZuruecksetzen)
        Me.grpBehandlungsdaten.Controls.Add(Me.lblRGStellung)
        Me.grpBehandlungsdaten.Controls.Add(Me.Label15)
        Me.grpBehandlungsdaten.Controls.Add(Me.lblBegin)
        Me.grpBehandlungsdaten.Location = New System.Drawing.Point(4, 153)
        Me.grpBehandlungsdaten.Margin = New System.Windows.Forms.Padding(4)
        Me.grpBehandlungsdaten.Name = "grpBehandlungsdaten"
        Me.grpBehandlungsdaten.Padding = New System.Windows.Forms.Padding(4)
        Me.grpBehandlungsdaten.Size = New System.Drawing.Size(404, 186)
        Me.grpBehandlungsdaten.TabIndex = 10
        Me.grpBehandlungsdaten.TabStop = False
        Me.grpBehandlungsdaten.Text = "Behandlung"
        'lblunserereferenz
        Me.lblunserereferenz.AutoSize = True
        Me.lblunserereferenz.BackColor = System.Drawing.Color.Transparent
        Me.lblunserereferenz.Location = New System.Drawing.Point(12, 150)
        Me.lblunserereferenz.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblunserereferenz.Name = "lblunserereferenz"
        Me.lblunserereferenz.Size = New System.Drawing.Size(108, 16)
        Me.lblunserereferenz.TabIndex = 215
        Me.lblunserereferenz.Text = "Unsere Referenz"
        Me.lblunserereferenz.Visible = False
        'txtunserereferenz
        Me.txtunserereferenz.Location = New System.Drawing.Point(172, 147)
        Me.txtunserereferenz.Margin = New System.Windows.Forms.Padding(4)
        Me.txtunserereferenz.Name = "txtunserereferenz"
        Me.txtunserereferenz.Size = New System.Drawing.Size(215, 22)
        Me.txtunserereferenz.TabIndex = 214
        Me.txtunserereferenz.Visible = False
        'lblansprechperson
        Me.lblansprechperson.AutoSize = True
        Me.lblansprechperson.BackColor = System.Drawing.Color.Transparent
        Me.lblansprechperson.Location = New System.Drawing.Point(12, 124)
        Me.lblansprechperson.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblansprechperson.Name = "lblansprechperson"
        Me.lblansprechperson.Size = New System.Drawing.Size(114, 16)
        Me.lblansprechperson.TabIndex = 213
        Me.lblansprechperson.Text = "Referenz Kunde    "
        'txtAnsprechpartner
        Me.txtAnsprechpartner.Location = New System.Drawing.Point(172, 118)
        Me.txtAnsprechpartner.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAnsprechpartner.Name = "txtAnsprechpartner"
        Me.txtAnsprechpartner.Size = New System.Drawing.Size(215, 22)
        Me.txtAnsprechpartner.TabIndex = 212
        'DDTRGDatum
        Me.DDTRGDatum.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.DDTRGDatum.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.DDTRGDatum.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.DDTRGDatum.ButtonDropDown.Visible = True
        Me.DDTRGDatum.IsPopupCalendarOpen = False
        Me.DDTRGDatum.Location = New System.Drawing.Point(172, 118)
        Me.DDTRGDatum.Margin = New System.Windows.Forms.Padding(4)
        Me.DDTRGDatum.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.DDTRGDatum.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.DDTRGDatum.MonthCalendar.ClearButtonVisible = True
        Me.DDTRGDatum.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.DDTRGDatum.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.DDTRGDatum.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.DDTRGDatum.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.DDTRGDatum.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.DDTRGDatum.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.DDTRGDatum.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.DDTRGDatum.MonthCalendar.DisplayMonth = New Date(2015, 5, 1, 0, 0, 0, 0)
        Me.DDTRGDatum.MonthCalendar.FirstDayOfWeek = System.DayOfWeek.Monday
        Me.DDTRGDatum.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.DDTRGDatum.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.DDTRGDatum.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.DDTRGDatum.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.DDTRGDatum.MonthCalendar.TodayButtonVisible = True
        Me.DDTRGDatum.Name = "DDTRGDatum"
        Me.DDTRGDatum.Size = New System.Drawing.Size(216, 22)
        Me.DDTRGDatum.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.DDTRGDatum.TabIndex = 210
        'lblRGDatum
        Me.lblRGDatum.AutoSize = True
        Me.lblRGDatum.BackColor = System.Drawing.Color.Transparent
        Me.lblRGDatum.Location = New System.Drawing.Point(12, 126)
        Me.lblRGDatum.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblRGDatum.Name = "lblRGDatum"
        Me.lblRGDatum.Size = New System.Drawing.Size(112, 16)
        Me.lblRGDatum.TabIndex = 211
        Me.lblRGDatum.Text = "Rechnungsdatum"
        'DDTRGStellung
        Me.DDTRGStellung.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.DDTRGStellung.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.DDTRGStellung.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.DDTRGStellung.ButtonDropDown.Visible = True
        Me.DDTRGStellung.IsPopupCalendarOpen = False
        Me.DDTRGStellung.Location = New System.Drawing.Point(172, 86)
        Me.DDTRGStellung.Margin = New System.Windows.Forms.Padding(4)
        Me.DDTRGStellung.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.DDTRGStellung.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.DDTRGStellung.MonthCalendar.ClearButtonVisible = True
        Me.DDTRGStellung.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.DDTRGStellung.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.DDTRGStellung.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.DDTRGStellung.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.DDTRGStellung.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.DDTRGStellung.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.DDTRGStellung.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.DDTRGStellung.MonthCalendar.DisplayMonth = New Date(2015, 5, 1, 0, 0, 0, 0)
        Me.DDTRGStellung.MonthCalendar.FirstDayOfWeek = System.DayOfWeek.Monday
        Me.DDTRGStellung.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.DDTRGStellung.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.DDTRGStellung.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.DDTRGStellung.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.DDTRGStellung.MonthCalendar.TodayButtonVisible = True
        Me.DDTRGStellung.Name = "DDTRGStellung"
        Me.DDTRGStellung.Size = New System.Drawing.Size(216, 22)
        Me.DDTRGStellung.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.DDTRGStellung.TabIndex = 2
        'DDTBehandlungsende
        Me.DDTBehandlungsende.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.DDTBehandlungsende.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.DDTBehandlungsende.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.DDTBehandlungsende.ButtonDropDown.Visible = True
        Me.DDTBehandlungsende.IsPopupCalendarOpen = False
        Me.DDTBehandlungsende.Location = New System.Drawing.Point(172, 53)
        Me.DDTBehandlungsende.Margin = New System.Windows.Forms.Padding(4)
        Me.DDTBehandlungsende.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.DDTBehandlungsende.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.DDTBehandlungsende.MonthCalendar.ClearButtonVisible = True
        Me.DDTBehandlungsende.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.DDTBehandlungsende.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.DDTBehandlungsende.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.DDTBehandlungsende.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.DDTBehandlungsende.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.DDTBehandlungsende.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.DDTBehandlungsende.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.DDTBehandlungsende.MonthCalendar.DisplayMonth = New Date(2015, 5, 1, 0, 0, 0, 0)
        Me.DDTBehandlungsende.MonthCalendar.FirstDayOfWeek = System.DayOfWeek.Monday
        Me.DDTBehandlungsende.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.DDTBehandlungsende.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.DDTBehandlungsende.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.DDTBehandlungsende.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.DDTBehandlungsende.MonthCalendar.TodayButtonVisible = True
        Me.DDTBehandlungsende.Name = "DDTBehandlungsende"
        Me.DDTBehandlungsende.Size = New System.Drawing.Size(216, 22)
        Me.DDTBehandlungsende.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.DDTBehandlungsende.TabIndex = 1
        'DDTBehandlungsbeginn
        Me.DDTBehandlungsbeginn.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.DDTBehandlungsbeginn.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.DDTBehandlungsbeginn.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.DDTBehandlungsbeginn.ButtonDropDown.Visible = True
        Me.DDTBehandlungsbeginn.DefaultInputValues = False
        Me.DDTBehandlungsbeginn.IsPopupCalendarOpen = False
        Me.DDTBehandlungsbeginn.Location = New System.Drawing.Point(172, 22)
        Me.DDTBehandlungsbeginn.Margin = New System.Windows.Forms.Padding(4)
        Me.DDTBehandlungsbeginn.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.DDTBehandlungsbeginn.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.DDTBehandlungsbeginn.MonthCalendar.ClearButtonVisible = True
        Me.DDTBehandlungsbeginn.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.DDTBehandlungsbeginn.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.DDTBehandlungsbeginn.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.DDTBehandlungsbeginn.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.DDTBehandlungsbeginn.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.DDTBehandlungsbeginn.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.DDTBehandlungsbeginn.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.DDTBehandlungsbeginn.MonthCalendar.DisplayMonth = New Date(2015, 5, 1, 0, 0, 0, 0)
        Me.DDTBehandlungsbeginn.MonthCalendar.FirstDayOfWeek = System.DayOfWeek.Monday
        Me.DDTBehandlungsbeginn.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.DDTBehandlungsbeginn.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.DDTBehandlungsbeginn.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.DDTBehandlungsbeginn.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.DDTBehandlungsbeginn.MonthCalendar.TodayButtonVisible = True
        Me.DDTBehandlungsbeginn.Name = "DDTBehandlungsbeginn"
        Me.DDTBehandlungsbeginn.Size = New System.Drawing.Size(216, 22)
        Me.DDTBehandlungsbeginn.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.DDTBehandlungsbeginn.TabIndex = 0
        'btnAbschliessen
        Me.btnAbschliessen.Location = New System.Drawing.Point(7, 144)
        Me.btnAbschliessen.Margin = New System.Windows.Forms.Padding(4)
        Me.btnAbschliessen.Name = "btnAbschliessen"
        Me.btnAbschliessen.Size = New System.Drawing.Size(165, 28)
        Me.btnAbschliessen.TabIndex = 209
        Me.btnAbschliessen.Text = "Abschliessen"
        Me.btnAbschliessen.UseVisualStyleBackColor = True
        Me.btnAbschliessen.Visible = False
        'btnZuruecksetzen
        Me.btnZuruecksetzen.Location = New System.Drawing.Point(227, 144)
        Me.btnZuruecksetzen.Margin = New System.Windows.Forms.Padding(4)
        Me.btnZuruecksetzen.Name = "btnZuruecksetzen"
        Me.btnZuruecksetzen.Size = New System.Drawing.Size(165, 28)
        Me.btnZuruecksetzen.TabIndex = 208
        Me.btnZuruecksetzen.Text = "Zurücksetzen"
        Me.btnZuruecksetzen.UseVisualStyleBackColor = True
        Me.btnZuruecksetzen.Visible = False
        'lblRGStellung
        Me.lblRGStellung.AutoSize = True
        Me.lblRGStellung.BackColor = System.Drawing.Color.Transparent
        Me.lblRGStellung.Location = New System.Drawing.Point(12, 94)
        Me.lblRGStellung.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblRGStellung.Name = "lblRGStellung"
        Me.lblRGStellung.Size = New System.Drawing.Size(131, 16)
        Me.lblRGStellung.TabIndex = 207
        Me.lblRGStellung.Text = "RG-Stellung nicht vor"
        'Label15
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Location = New System.Drawing.Point(12, 62)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(39, 16)
        Me.Label15.TabIndex = 205
        Me.Label15.Text = "Ende"
        'lblBegin
        Me.lblBegin.AutoSize = True
        Me.lblBegin.BackColor = System.Drawing.Color.Transparent
        Me.lblBegin.Location = New System.Drawing.Point(12, 32)
        Me.lblBegin.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblBegin.Name = "lblBegin"
        Me.lblBegin.Size = New System.Drawing.Size(49, 16)
        Me.lblBegin.TabIndex = 204
        Me.lblBegin.Text = "Beginn"
        'grpAbrechnung
        Me.grpAbrechnung.Controls.Add(Me.chkOhneMwst)
        Me.grpAbrechnung.Controls.Add(Me.mtxtRabatt)
        Me.grpAbrechnung.Controls.Add(Me.mtxtTaxpunktwert)
        Me.grpAbrechnung.Controls.Add(Me.lblRabattwert)
        Me.grpAbrechnung.Controls.Add(Me.lblTaxpunkte)
        Me.grpAbrechnung.Controls.Add(Me.lblFrankenwert)
        Me.grpAbrechnung.Controls.Add(Me.chkMitdatum)
        Me.grpAbrechnung.Controls.Add(Me.chkAndrucken_Taxpunkte)
        Me.grpAbrechnung.Controls.Add(Me.chkRabattGesamt)
        Me.grpAbrechnung.Controls.Add(Me.cbboxNrtaxpunkt)
        Me.grpAbrechnung.Controls.Add(Me.cbboxNrAnsatz)
        Me.grpAbrechnung.Controls.Add(Me.lblAnsatz)
        Me.grpAbrechnung.Controls.Add(Me.cbboxNrAbrechnungstyp)
        Me.grpAbrechnung.Controls.Add(Me.lblAbrechnungstyp)
        Me.grpAbrechnung.Controls.Add(Me.cbboxNRRGtyp)
        Me.grpAbrechnung.Controls.Add(Me.lblRechnungstyp)
        Me.grpAbrechnung.Location = New System.Drawing.Point(416, 38)
        Me.grpAbrechnung.Margin = New System.Windows.Forms.Padding(4)
        Me.grpAbrechnung.Name = "grpAbrechnung"
        Me.grpAbrechnung.Padding = New System.Windows.Forms.Padding(4)
        Me.grpAbrechnung.Size = New System.Drawing.Size(399, 300)
        Me.grpAbrechnung.TabIndex = 13
        Me.grpAbrechnung.TabStop = False
        Me.grpAbrechnung.Text = "Abrechnung"
        'chkOhneMwst
        Me.chkOhneMwst.AutoSize = True
        Me.chkOhneMwst.Location = New System.Drawing.Point(239, 266)
        Me.chkOhneMwst.Margin = New System.Windows.Forms.Padding(4)
        Me.chkOhneMwst.Name = "chkOhneMwst"
        Me.chkOhneMwst.Size = New System.Drawing.Size(96, 20)
        Me.chkOhneMwst.TabIndex = 39
        Me.chkOhneMwst.Text = "Ohne MwSt"
        Me.chkOhneMwst.UseVisualStyleBackColor = True
        Me.chkOhneMwst.Visible = False
        'mtxtRabatt
        Me.mtxtRabatt.BeforeTouchSize = New System.Drawing.Size(132, 22)
        Me.mtxtRabatt.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.mtxtRabatt.DoubleValue = 1R
        Me.mtxtRabatt.Location = New System.Drawing.Point(253, 201)
        Me.mtxtRabatt.Margin = New System.Windows.Forms.Padding(4)
        Me.mtxtRabatt.Name = "mtxtRabatt"
        Me.mtxtRabatt.Size = New System.Drawing.Size(132, 22)
        Me.mtxtRabatt.TabIndex = 5
        Me.mtxtRabatt.Text = "1.00"
        Me.mtxtRabatt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mtxtRabatt.ThemeName = "Default"
        'mtxtTaxpunktwert
        Me.mtxtTaxpunktwert.BeforeTouchSize = New System.Drawing.Size(132, 22)
        Me.mtxtTaxpunktwert.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.mtxtTaxpunktwert.DoubleValue = 1R
        Me.mtxtTaxpunktwert.Location = New System.Drawing.Point(253, 134)
        Me.mtxtTaxpunktwert.Margin = New System.Windows.Forms.Padding(4)
        Me.mtxtTaxpunktwert.Name = "mtxtTaxpunktwert"
        Me.mtxtTaxpunktwert.Size = New System.Drawing.Size(132, 22)
        Me.mtxtTaxpunktwert.TabIndex = 3
        Me.mtxtTaxpunktwert.Text = "1.00"
        Me.mtxtTaxpunktwert.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mtxtTaxpunktwert.ThemeName = "Default"
        'lblRabattwert
        Me.lblRabattwert.AutoSize = True
        Me.lblRabattwert.Location = New System.Drawing.Point(11, 206)
        Me.lblRabattwert.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblRabattwert.Name = "lblRabattwert"
        Me.lblRabattwert.Size = New System.Drawing.Size(75, 16)
        Me.lblRabattwert.TabIndex = 38
        Me.lblRabattwert.Text = "Rabatt in %"
        'lblTaxpunkte
        Me.lblTaxpunkte.AutoSize = True
        Me.lblTaxpunkte.Location = New System.Drawing.Point(11, 174)
        Me.lblTaxpunkte.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTaxpunkte.Name = "lblTaxpunkte"
        Me.lblTaxpunkte.Size = New System.Drawing.Size(70, 16)
        Me.lblTaxpunkte.TabIndex = 37
        Me.lblTaxpunkte.Text = "Taxpunkte"
        'lblFrankenwert
        Me.lblFrankenwert.AutoSize = True
        Me.lblFrankenwert.Location = New System.Drawing.Point(11, 138)
        Me.lblFrankenwert.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFrankenwert.Name = "lblFrankenwert"
        Me.lblFrankenwert.Size = New System.Drawing.Size(80, 16)
        Me.lblFrankenwert.TabIndex = 36
        Me.lblFrankenwert.Text = "Frankenwert"
        'chkMitdatum
        Me.chkMitdatum.AutoSize = True
        Me.chkMitdatum.Location = New System.Drawing.Point(15, 267)
        Me.chkMitdatum.Margin = New System.Windows.Forms.Padding(4)
        Me.chkMitdatum.Name = "chkMitdatum"
        Me.chkMitdatum.Size = New System.Drawing.Size(156, 20)
        Me.chkMitdatum.TabIndex = 8
        Me.chkMitdatum.Text = "Leistungen mit Datum"
        Me.chkMitdatum.UseVisualStyleBackColor = True
        'chkAndrucken_Taxpunkte
        Me.chkAndrucken_Taxpunkte.AutoSize = True
        Me.chkAndrucken_Taxpunkte.Location = New System.Drawing.Point(239, 238)
        Me.chkAndrucken_Taxpunkte.Margin = New System.Windows.Forms.Padding(4)
        Me.chkAndrucken_Taxpunkte.Name = "chkAndrucken_Taxpunkte"
        Me.chkAndrucken_Taxpunkte.Size = New System.Drawing.Size(132, 20)
        Me.chkAndrucken_Taxpunkte.TabIndex = 7
        Me.chkAndrucken_Taxpunkte.Text = "TP/Fr. andrucken"
        Me.chkAndrucken_Taxpunkte.UseVisualStyleBackColor = True
        'chkRabattGesamt
        Me.chkRabattGesamt.AutoSize = True
        Me.chkRabattGesamt.Location = New System.Drawing.Point(15, 239)
        Me.chkRabattGesamt.Margin = New System.Windows.Forms.Padding(4)
        Me.chkRabattGesamt.Name = "chkRabattGesamt"
        Me.chkRabattGesamt.Size = New System.Drawing.Size(179, 20)
        Me.chkRabattGesamt.TabIndex = 6
        Me.chkRabattGesamt.Text = "Rabatt auf Gesamtbetrag"
        Me.chkRabattGesamt.UseVisualStyleBackColor = True
        'cbboxNrtaxpunkt
        Me.cbboxNrtaxpunkt.Dataselection = Nothing
        Me.cbboxNrtaxpunkt.Displaymember = Nothing
        Me.cbboxNrtaxpunkt.Location = New System.Drawing.Point(129, 170)
        Me.cbboxNrtaxpunkt.Margin = New System.Windows.Forms.Padding(4)
        Me.cbboxNrtaxpunkt.Name = "cbboxNrtaxpunkt"
        Me.cbboxNrtaxpunkt.Size = New System.Drawing.Size(260, 24)
        Me.cbboxNrtaxpunkt.TabIndex = 4
        Me.cbboxNrtaxpunkt.Table = Nothing
        Me.cbboxNrtaxpunkt.TableAlias = ""
        Me.cbboxNrtaxpunkt.Valuemember = Nothing
        'cbboxNrAnsatz
        Me.cbboxNrAnsatz.Dataselection = Nothing
        Me.cbboxNrAnsatz.Displaymember = Nothing
        Me.cbboxNrAnsatz.Location = New System.Drawing.Point(125, 100)
        Me.cbboxNrAnsatz.Margin = New System.Windows.Forms.Padding(4)
        Me.cbboxNrAnsatz.Name = "cbboxNrAnsatz"
        Me.cbboxNrAnsatz.Size = New System.Drawing.Size(260, 24)
        Me.cbboxNrAnsatz.TabIndex = 2
        Me.cbboxNrAnsatz.Table = Nothing
        Me.cbboxNrAnsatz.TableAlias = ""
        Me.cbboxNrAnsatz.Valuemember = Nothing
        'lblAnsatz
        Me.lblAnsatz.AutoSize = True
        Me.lblAnsatz.Location = New System.Drawing.Point(11, 105)
        Me.lblAnsatz.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAnsatz.Name = "lblAnsatz"
        Me.lblAnsatz.Size = New System.Drawing.Size(47, 16)
        Me.lblAnsatz.TabIndex = 27
        Me.lblAnsatz.Text = "Ansatz"
        'cbboxNrAbrechnungstyp
        Me.cbboxNrAbrechnungstyp.Dataselection = Nothing
        Me.cbboxNrAbrechnungstyp.Displaymember = Nothing
        Me.cbboxNrAbrechnungstyp.Location = New System.Drawing.Point(125, 65)
        Me.cbboxNrAbrechnungstyp.Margin = New System.Windows.Forms.Padding(4)
        Me.cbboxNrAbrechnungstyp.Name = "cbboxNrAbrechnungstyp"
        Me.cbboxNrAbrechnungstyp.Size = New System.Drawing.Size(260, 24)
        Me.cbboxNrAbrechnungstyp.TabIndex = 1
        Me.cbboxNrAbrechnungstyp.Table = Nothing
        Me.cbboxNrAbrechnungstyp.TableAlias = ""
        Me.cbboxNrAbrechnungstyp.Valuemember = Nothing
        'lblAbrechnungstyp
        Me.lblAbrechnungstyp.AutoSize = True
        Me.lblAbrechnungstyp.Location = New System.Drawing.Point(11, 70)
        Me.lblAbrechnungstyp.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAbrechnungstyp.Name = "lblAbrechnungstyp"
        Me.lblAbrechnungstyp.Size = New System.Drawing.Size(104, 16)
        Me.lblAbrechnungstyp.TabIndex = 25
        Me.lblAbrechnungstyp.Text = "Abrechnungstyp"
        'cbboxNRRGtyp
        Me.cbboxNRRGtyp.Dataselection = Nothing
        Me.cbboxNRRGtyp.Displaymember = Nothing
        Me.cbboxNRRGtyp.Location = New System.Drawing.Point(125, 31)
        Me.cbboxNRRGtyp.Margin = New System.Windows.Forms.Padding(4)
        Me.cbboxNRRGtyp.Name = "cbboxNRRGtyp"
        Me.cbboxNRRGtyp.Size = New System.Drawing.Size(260, 24)
        Me.cbboxNRRGtyp.TabIndex = 0
        Me.cbboxNRRGtyp.Table = Nothing
        Me.cbboxNRRGtyp.TableAlias = ""
        Me.cbboxNRRGtyp.Valuemember = Nothing
        'lblRechnungstyp
        Me.lblRechnungstyp.AutoSize = True
        Me.lblRechnungstyp.Location = New System.Drawing.Point(11, 36)
        Me.lblRechnungstyp.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblRechnungstyp.Name = "lblRechnungstyp"
        Me.lblRechnungstyp.Size = New System.Drawing.Size(93, 16)
        Me.lblRechnungstyp.TabIndex = 23
        Me.lblRechnungstyp.Text = "Rechnungstyp"
        'ToolStrip1
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbtnSave, Me.ToolStripDropDownButton1, Me.ToolStripSeparator1, Me.tsbtnGarantAnzeigen, Me.ToolStripSeparator2, Me.lblfakturanr, Me.txtrgnummer})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1416, 27)
        Me.ToolStrip1.TabIndex = 15
        'tsbtnSave
        Me.tsbtnSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnSave.Image = CType(resources.GetObject("tsbtnSave.Image"), System.Drawing.Image)
        Me.tsbtnSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnSave.Name = "tsbtnSave"
        Me.tsbtnSave.Size = New System.Drawing.Size(29, 24)
        Me.tsbtnSave.Text = "Speichern"
        'ToolStripDropDownButton1
        Me.ToolStripDropDownButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripDropDownButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VorschaRechnungToolStripMenuItem, Me.DesignRechnungToolStripMenuItem})
        Me.ToolStripDropDownButton1.Image = CType(resources.GetObject("ToolStripDropDownButton1.Image"), System.Drawing.Image)
        Me.ToolStripDropDownButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton1.Name = "ToolStripDropDownButton1"
        Me.ToolStripDropDownButton1.Size = New System.Drawing.Size(34, 24)
        Me.ToolStripDropDownButton1.Text = "Drucken / Vorschau / Design"
        Me.ToolStripDropDownButton1.Visible = False
        'VorschaRechnungToolStripMenuItem
        Me.VorschaRechnungToolStripMenuItem.Name = "VorschaRechnungToolStripMenuItem"
        Me.VorschaRechnungToolStripMenuItem.Size = New System.Drawing.Size(244, 26)
        Me.VorschaRechnungToolStripMenuItem.Text = "Vorschau Rechnung/KV"
        'DesignRechnungToolStripMenuItem
        Me.DesignRechnungToolStripMenuItem.Name = "DesignRechnungToolStripMenuItem"
        Me.DesignRechnungToolStripMenuItem.Size = New System.Drawing.Size(244, 26)
        Me.DesignRechnungToolStripMenuItem.Text = "Design Rechnung/KV"
        'ToolStripSeparator1
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 27)
        'tsbtnGarantAnzeigen
        Me.tsbtnGarantAnzeigen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbtnGarantAnzeigen.Image = CType(resources.GetObject("tsbtnGarantAnzeigen.Image"), System.Drawing.Image)
        Me.tsbtnGarantAnzeigen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnGarantAnzeigen.Name = "tsbtnGarantAnzeigen"
        Me.tsbtnGarantAnzeigen.Size = New System.Drawing.Size(121, 24)
        Me.tsbtnGarantAnzeigen.Text = "Garant anzeigen"
        Me.tsbtnGarantAnzeigen.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.tsbtnGarantAnzeigen.ToolTipText = "Garant anzeigen"
        'ToolStripSeparator2
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 27)
        'lblfakturanr
        Me.lblfakturanr.Name = "lblfakturanr"
        Me.lblfakturanr.Size = New System.Drawing.Size(31, 24)
        Me.lblfakturanr.Text = "RG:"
        'txtrgnummer
        Me.txtrgnummer.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtrgnummer.Name = "txtrgnummer"
        Me.txtrgnummer.ReadOnly = True
        Me.txtrgnummer.Size = New System.Drawing.Size(199, 27)
        'GrpRechnungstext
        Me.GrpRechnungstext.Controls.Add(Me.txtRechnungsbemerkung)
        Me.GrpRechnungstext.Controls.Add(Me.cbboxrgtext)
        Me.GrpRechnungstext.Location = New System.Drawing.Point(823, 208)
        Me.GrpRechnungstext.Margin = New System.Windows.Forms.Padding(4)
        Me.GrpRechnungstext.Name = "GrpRechnungstext"
        Me.GrpRechnungstext.Padding = New System.Windows.Forms.Padding(4)
        Me.GrpRechnungstext.Size = New System.Drawing.Size(573, 130)
        Me.GrpRechnungstext.TabIndex = 16
        Me.GrpRechnungstext.TabStop = False
        Me.GrpRechnungstext.Text = "Rechnungstext / Bemerkung"
        'txtRechnungsbemerkung
        Me.txtRechnungsbemerkung.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtRechnungsbemerkung.Location = New System.Drawing.Point(4, 43)
        Me.txtRechnungsbemerkung.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRechnungsbemerkung.Multiline = True
        Me.txtRechnungsbemerkung.Name = "txtRechnungsbemerkung"
        Me.txtRechnungsbemerkung.Size = New System.Drawing.Size(565, 83)
        Me.txtRechnungsbemerkung.TabIndex = 1
        'cbboxrgtext
        Me.cbboxrgtext.Dataselection = Nothing
        Me.cbboxrgtext.Displaymember = Nothing
        Me.cbboxrgtext.Dock = System.Windows.Forms.DockStyle.Top
        Me.cbboxrgtext.Location = New System.Drawing.Point(4, 19)
        Me.cbboxrgtext.Margin = New System.Windows.Forms.Padding(4)
        Me.cbboxrgtext.Name = "cbboxrgtext"
        Me.cbboxrgtext.Size = New System.Drawing.Size(565, 24)
        Me.cbboxrgtext.TabIndex = 0
        Me.cbboxrgtext.Table = Nothing
        Me.cbboxrgtext.TableAlias = ""
        Me.cbboxrgtext.Valuemember = Nothing
        'lblDiagnose
        Me.lblDiagnose.AutoSize = True
        Me.lblDiagnose.Location = New System.Drawing.Point(12, 66)
        Me.lblDiagnose.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDiagnose.Name = "lblDiagnose"
        Me.lblDiagnose.Size = New System.Drawing.Size(66, 16)
        Me.lblDiagnose.TabIndex = 219
        Me.lblDiagnose.Text = "Diagnose"
        'txtDiagnose
        Me.txtDiagnose.Location = New System.Drawing.Point(127, 63)
        Me.txtDiagnose.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDiagnose.Name = "txtDiagnose"
        Me.txtDiagnose.Size = New System.Drawing.Size(437, 22)
        Me.txtDiagnose.TabIndex = 1
        'lblGLNListe
        Me.lblGLNListe.AutoSize = True
        Me.lblGLNListe.Location = New System.Drawing.Point(12, 34)
        Me.lblGLNListe.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblGLNListe.Name = "lblGLNListe"
        Me.lblGLNListe.Size = New System.Drawing.Size(69, 16)
        Me.lblGLNListe.TabIndex = 221
        Me.lblGLNListe.Text = "GLN-Liste:"
        'txtGLN_Liste
        Me.txtGLN_Liste.Location = New System.Drawing.Point(127, 31)
        Me.txtGLN_Liste.Margin = New System.Windows.Forms.Padding(4)
        Me.txtGLN_Liste.Name = "txtGLN_Liste"
        Me.txtGLN_Liste.Size = New System.Drawing.Size(437, 22)
        Me.txtGLN_Liste.TabIndex = 0
        'grpglndiagnose
        Me.grpglndiagnose.Controls.Add(Me.lblBehandlungsart)
        Me.grpglndiagnose.Controls.Add(Me.txtBehandlungsgrund)
        Me.grpglndiagnose.Controls.Add(Me.cbboxNrBehandlungsart)
        Me.grpglndiagnose.Controls.Add(Me.lblBehandlungsgrund)
        Me.grpglndiagnose.Controls.Add(Me.txtGLN_Liste)
        Me.grpglndiagnose.Controls.Add(Me.lblGLNListe)
        Me.grpglndiagnose.Controls.Add(Me.txtDiagnose)
        Me.grpglndiagnose.Controls.Add(Me.lblDiagnose)
        Me.grpglndiagnose.Location = New System.Drawing.Point(823, 38)
        Me.grpglndiagnose.Margin = New System.Windows.Forms.Padding(4)
        Me.grpglndiagnose.Name = "grpglndiagnose"
        Me.grpglndiagnose.Padding = New System.Windows.Forms.Padding(4)
        Me.grpglndiagnose.Size = New System.Drawing.Size(573, 162)
        Me.grpglndiagnose.TabIndex = 222
        Me.grpglndiagnose.TabStop = False
        Me.grpglndiagnose.Text = "GLN / Diagnose"
        'lblBehandlungsart
        Me.lblBehandlungsart.AutoSize = True
        Me.lblBehandlungsart.Location = New System.Drawing.Point(12, 98)
        Me.lblBehandlungsart.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblBehandlungsart.Name = "lblBehandlungsart"
        Me.lblBehandlungsart.Size = New System.Drawing.Size(101, 16)
        Me.lblBehandlungsart.TabIndex = 226
        Me.lblBehandlungsart.Text = "Behandlungsart"
        'txtBehandlungsgrund
        Me.txtBehandlungsgrund.Location = New System.Drawing.Point(127, 129)
        Me.txtBehandlungsgrund.Margin = New System.Windows.Forms.Padding(4)
        Me.txtBehandlungsgrund.Name = "txtBehandlungsgrund"
        Me.txtBehandlungsgrund.Size = New System.Drawing.Size(437, 22)
        Me.txtBehandlungsgrund.TabIndex = 222
        'cbboxNrBehandlungsart
        Me.cbboxNrBehandlungsart.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cbboxNrBehandlungsart.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbboxNrBehandlungsart.Dataselection = Nothing
        Me.cbboxNrBehandlungsart.Displaymember = Nothing
        Me.cbboxNrBehandlungsart.Location = New System.Drawing.Point(127, 95)
        Me.cbboxNrBehandlungsart.Margin = New System.Windows.Forms.Padding(4)
        Me.cbboxNrBehandlungsart.Name = "cbboxNrBehandlungsart"
        Me.cbboxNrBehandlungsart.Size = New System.Drawing.Size(200, 24)
        Me.cbboxNrBehandlungsart.TabIndex = 225
        Me.cbboxNrBehandlungsart.Table = Nothing
        Me.cbboxNrBehandlungsart.TableAlias = ""
        Me.cbboxNrBehandlungsart.Valuemember = Nothing
        'lblBehandlungsgrund
        Me.lblBehandlungsgrund.AutoSize = True
        Me.lblBehandlungsgrund.Location = New System.Drawing.Point(12, 133)
        Me.lblBehandlungsgrund.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblBehandlungsgrund.Name = "lblBehandlungsgrund"
        Me.lblBehandlungsgrund.Size = New System.Drawing.Size(74, 16)
        Me.lblBehandlungsgrund.TabIndex = 223
        Me.lblBehandlungsgrund.Text = "Beh.-Grund"
        'grpEmpfaenger
        Me.grpEmpfaenger.Controls.Add(Me.btnSucheFirma)
        Me.grpEmpfaenger.Controls.Add(Me.btnSuchePrivat)
        Me.grpEmpfaenger.Controls.Add(Me.Label9)
        Me.grpEmpfaenger.Controls.Add(Me.txtSucheFirma)
        Me.grpEmpfaenger.Controls.Add(Me.Label8)
        Me.grpEmpfaenger.Controls.Add(Me.txtSuchePrivat)
        Me.grpEmpfaenger.Controls.Add(Me.txtEmpfaenger)
        Me.grpEmpfaenger.Location = New System.Drawing.Point(949, 354)
        Me.grpEmpfaenger.Margin = New System.Windows.Forms.Padding(4)
        Me.grpEmpfaenger.Name = "grpEmpfaenger"
        Me.grpEmpfaenger.Padding = New System.Windows.Forms.Padding(4)
        Me.grpEmpfaenger.Size = New System.Drawing.Size(443, 197)
        Me.grpEmpfaenger.TabIndex = 223
        Me.grpEmpfaenger.TabStop = False
        Me.grpEmpfaenger.Text = "Empfänger"
        'btnSucheFirma
        Me.btnSucheFirma.Image = CType(resources.GetObject("btnSucheFirma.Image"), System.Drawing.Image)
        Me.btnSucheFirma.Location = New System.Drawing.Point(301, 44)
        Me.btnSucheFirma.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSucheFirma.Name = "btnSucheFirma"
        Me.btnSucheFirma.Size = New System.Drawing.Size(29, 28)
        Me.btnSucheFirma.TabIndex = 8
        Me.btnSucheFirma.UseVisualStyleBackColor = True
        'btnSuchePrivat
        Me.btnSuchePrivat.Image = CType(resources.GetObject("btnSuchePrivat.Image"), System.Drawing.Image)
        Me.btnSuchePrivat.Location = New System.Drawing.Point(139, 43)
        Me.btnSuchePrivat.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSuchePrivat.Name = "btnSuchePrivat"
        Me.btnSuchePrivat.Size = New System.Drawing.Size(29, 28)
        Me.btnSuchePrivat.TabIndex = 7
        Me.btnSuchePrivat.UseVisualStyleBackColor = True
        'Label9
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(175, 25)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(98, 16)
        Me.Label9.TabIndex = 6
        Me.Label9.Text = "Firmenadresse"
        'txtSucheFirma
        Me.txtSucheFirma.Location = New System.Drawing.Point(176, 44)
        Me.txtSucheFirma.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSucheFirma.Name = "txtSucheFirma"
        Me.txtSucheFirma.Size = New System.Drawing.Size(132, 22)
        Me.txtSucheFirma.TabIndex = 5
        'Label8
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(8, 25)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(91, 16)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "Privatadresse"
        'txtSuchePrivat
        Me.txtSuchePrivat.Location = New System.Drawing.Point(4, 44)
        Me.txtSuchePrivat.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSuchePrivat.Name = "txtSuchePrivat"
        Me.txtSuchePrivat.Size = New System.Drawing.Size(132, 22)
        Me.txtSuchePrivat.TabIndex = 3
        'txtEmpfaenger
        Me.txtEmpfaenger.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.txtEmpfaenger.Location = New System.Drawing.Point(4, 75)
        Me.txtEmpfaenger.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEmpfaenger.Multiline = True
        Me.txtEmpfaenger.Name = "txtEmpfaenger"
        Me.txtEmpfaenger.Size = New System.Drawing.Size(435, 118)
        Me.txtEmpfaenger.TabIndex = 2
        'GrpDateien
        Me.GrpDateien.Controls.Add(Me.lstdateien)
        Me.GrpDateien.Controls.Add(Me.ToolStrip2)
        Me.GrpDateien.Location = New System.Drawing.Point(157, 629)
        Me.GrpDateien.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GrpDateien.Name = "GrpDateien"
        Me.GrpDateien.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GrpDateien.Size = New System.Drawing.Size(564, 174)
        Me.GrpDateien.TabIndex = 224
        Me.GrpDateien.TabStop = False
        Me.GrpDateien.Text = "Dateien / Rechnung als Beilage"
        Me.GrpDateien.Visible = False
        'lstdateien
        Me.lstdateien.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstdateien.FormattingEnabled = True
        Me.lstdateien.ItemHeight = 16
        Me.lstdateien.Location = New System.Drawing.Point(3, 44)
        Me.lstdateien.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.lstdateien.Name = "lstdateien"
        Me.lstdateien.Size = New System.Drawing.Size(558, 128)
        Me.lstdateien.TabIndex = 17
        'ToolStrip2
        Me.ToolStrip2.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripDropDownButton2, Me.ToolStripButton3, Me.ToolStripSeparator3, Me.ToolStripSeparator4, Me.ToolStripButton2})
        Me.ToolStrip2.Location = New System.Drawing.Point(3, 17)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(558, 27)
        Me.ToolStrip2.TabIndex = 16
        'ToolStripButton1
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(29, 24)
        Me.ToolStripButton1.Text = "Datei anfügen"
        'ToolStripDropDownButton2
        Me.ToolStripDropDownButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripDropDownButton2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem2})
        Me.ToolStripDropDownButton2.Image = CType(resources.GetObject("ToolStripDropDownButton2.Image"), System.Drawing.Image)
        Me.ToolStripDropDownButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton2.Name = "ToolStripDropDownButton2"
        Me.ToolStripDropDownButton2.Size = New System.Drawing.Size(34, 24)
        Me.ToolStripDropDownButton2.Text = "Datei löschen"
        Me.ToolStripDropDownButton2.Visible = False
        'ToolStripMenuItem1
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(244, 26)
        Me.ToolStripMenuItem1.Text = "Vorschau Rechnung/KV"
        'ToolStripMenuItem2
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(244, 26)
        Me.ToolStripMenuItem2.Text = "Design Rechnung/KV"
        'ToolStripButton3
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(29, 24)
        Me.ToolStripButton3.Text = "Dateieintrag löschen"
        'ToolStripSeparator3
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 27)
        'ToolStripSeparator4
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 27)
        'ToolStripButton2
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(29, 24)
        Me.ToolStripButton2.Text = "Dateien prüfen"
        'Benhandungdetail
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GrpDateien)
        Me.Controls.Add(Me.grpEmpfaenger)
        Me.Controls.Add(Me.grpglndiagnose)
        Me.Controls.Add(Me.GrpRechnungstext)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.GrpPatient)
        Me.Controls.Add(Me.grpZusammenfassugn)
        Me.Controls.Add(Me.GrpGaramt)
        Me.Controls.Add(Me.GrpRaten)
        Me.Controls.Add(Me.grpBehandlungsdaten)
        Me.Controls.Add(Me.grpAbrechnung)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Benhandungdetail"
        Me.Size = New System.Drawing.Size(1416, 688)
        Me.GrpPatient.ResumeLayout(False)
        Me.GrpPatient.PerformLayout()
        Me.grpZusammenfassugn.ResumeLayout(False)
        Me.grpZusammenfassugn.PerformLayout()
        Me.GrpGaramt.ResumeLayout(False)
        Me.GrpGaramt.PerformLayout()
        CType(Me.DDTDatum_Kostengutsprache, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DDTUnfalldatum, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpRaten.ResumeLayout(False)
        Me.GrpRaten.PerformLayout()
        CType(Me.txtAnzahlraten, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.mtxtRatenzuschlag, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.xxtxtAnzahlraten, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpBehandlungsdaten.ResumeLayout(False)
        Me.grpBehandlungsdaten.PerformLayout()
        CType(Me.DDTRGDatum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DDTRGStellung, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DDTBehandlungsende, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DDTBehandlungsbeginn, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpAbrechnung.ResumeLayout(False)
        Me.grpAbrechnung.PerformLayout()
        CType(Me.mtxtRabatt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.mtxtTaxpunktwert, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GrpRechnungstext.ResumeLayout(False)
        Me.GrpRechnungstext.PerformLayout()
        Me.grpglndiagnose.ResumeLayout(False)
        Me.grpglndiagnose.PerformLayout()
        Me.grpEmpfaenger.ResumeLayout(False)
        Me.grpEmpfaenger.PerformLayout()
        Me.GrpDateien.ResumeLayout(False)
        Me.GrpDateien.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
