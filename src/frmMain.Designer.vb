<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.mnuMain = New System.Windows.Forms.MenuStrip()
        Me.DateiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AbmeldenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ÜberDPMToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DatenbankSicherungErstellenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TemporäreVorschaudateienLöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SQLScriptAusführenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripSeparator()
        Me.BeendenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TestToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PatientToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FirmenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FinanzenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RechnungenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RechnungskopienToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
        Me.MahnungenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ZahlungsdateiVerarbeitenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CAMT054ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AuswertungenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PruefzifferToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AuswertungenToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.StammdatenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProgrammEinstellungenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TarifToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MailtexteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AllgEinstellungenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KontoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripSeparator()
        Me.SpaltentitelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FormulareToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ObjektListerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StammdatenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator()
        Me.DatenbankSicherungErstellenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripSeparator()
        Me.DatenbankSicherungZurückladenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InterneTabellenLöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SuchenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cbboxPrinterConfig = New System.Windows.Forms.ToolStripComboBox()
        Me.DokumenteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FensterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DruckerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EncryptToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SepaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AgendaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MobileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KundendatenTransferierenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.mnuMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'mnuMain
        '
        Me.mnuMain.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.mnuMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DateiToolStripMenuItem, Me.PatientToolStripMenuItem, Me.FirmenToolStripMenuItem, Me.FinanzenToolStripMenuItem, Me.AuswertungenToolStripMenuItem, Me.StammdatenToolStripMenuItem, Me.SuchenToolStripMenuItem, Me.ToolStripMenuItem1, Me.cbboxPrinterConfig, Me.DokumenteToolStripMenuItem, Me.FensterToolStripMenuItem, Me.DruckerToolStripMenuItem, Me.EncryptToolStripMenuItem, Me.SepaToolStripMenuItem, Me.ToolStripMenuItem5, Me.AgendaToolStripMenuItem, Me.MobileToolStripMenuItem})
        Me.mnuMain.Location = New System.Drawing.Point(0, 0)
        Me.mnuMain.MdiWindowListItem = Me.FensterToolStripMenuItem
        Me.mnuMain.Name = "mnuMain"
        Me.mnuMain.Size = New System.Drawing.Size(1767, 32)
        Me.mnuMain.TabIndex = 0
        Me.mnuMain.Text = "MenuStrip1"
        '
        'DateiToolStripMenuItem
        '
        Me.DateiToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem3, Me.AbmeldenToolStripMenuItem, Me.ÜberDPMToolStripMenuItem, Me.ToolStripMenuItem7, Me.ToolsToolStripMenuItem, Me.ToolStripMenuItem8, Me.BeendenToolStripMenuItem, Me.TestToolStripMenuItem})
        Me.DateiToolStripMenuItem.Name = "DateiToolStripMenuItem"
        Me.DateiToolStripMenuItem.Size = New System.Drawing.Size(59, 28)
        Me.DateiToolStripMenuItem.Text = "&Datei"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(228, 26)
        Me.ToolStripMenuItem3.Text = "Datenbank wechseln"
        '
        'AbmeldenToolStripMenuItem
        '
        Me.AbmeldenToolStripMenuItem.Name = "AbmeldenToolStripMenuItem"
        Me.AbmeldenToolStripMenuItem.Size = New System.Drawing.Size(228, 26)
        Me.AbmeldenToolStripMenuItem.Text = "Abmelden"
        '
        'ÜberDPMToolStripMenuItem
        '
        Me.ÜberDPMToolStripMenuItem.Name = "ÜberDPMToolStripMenuItem"
        Me.ÜberDPMToolStripMenuItem.Size = New System.Drawing.Size(228, 26)
        Me.ÜberDPMToolStripMenuItem.Text = "Über..."
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(225, 6)
        '
        'ToolsToolStripMenuItem
        '
        Me.ToolsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DatenbankSicherungErstellenToolStripMenuItem1, Me.TemporäreVorschaudateienLöschenToolStripMenuItem, Me.SQLScriptAusführenToolStripMenuItem})
        Me.ToolsToolStripMenuItem.Name = "ToolsToolStripMenuItem"
        Me.ToolsToolStripMenuItem.Size = New System.Drawing.Size(228, 26)
        Me.ToolsToolStripMenuItem.Text = "Tools"
        '
        'DatenbankSicherungErstellenToolStripMenuItem1
        '
        Me.DatenbankSicherungErstellenToolStripMenuItem1.Name = "DatenbankSicherungErstellenToolStripMenuItem1"
        Me.DatenbankSicherungErstellenToolStripMenuItem1.Size = New System.Drawing.Size(331, 26)
        Me.DatenbankSicherungErstellenToolStripMenuItem1.Text = "Datenbank-Sicherung erstellen"
        '
        'TemporäreVorschaudateienLöschenToolStripMenuItem
        '
        Me.TemporäreVorschaudateienLöschenToolStripMenuItem.Name = "TemporäreVorschaudateienLöschenToolStripMenuItem"
        Me.TemporäreVorschaudateienLöschenToolStripMenuItem.Size = New System.Drawing.Size(331, 26)
        Me.TemporäreVorschaudateienLöschenToolStripMenuItem.Text = "Temporäre Vorschaudateien löschen"
        '
        'SQLScriptAusführenToolStripMenuItem
        '
        Me.SQLScriptAusführenToolStripMenuItem.Name = "SQLScriptAusführenToolStripMenuItem"
        Me.SQLScriptAusführenToolStripMenuItem.Size = New System.Drawing.Size(331, 26)
        Me.SQLScriptAusführenToolStripMenuItem.Text = "SQL-Script ausführen"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(225, 6)
        '
        'BeendenToolStripMenuItem
        '
        Me.BeendenToolStripMenuItem.Name = "BeendenToolStripMenuItem"
        Me.BeendenToolStripMenuItem.Size = New System.Drawing.Size(228, 26)
        Me.BeendenToolStripMenuItem.Text = "&Beenden"
        '
        'TestToolStripMenuItem
        '
        Me.TestToolStripMenuItem.Name = "TestToolStripMenuItem"
        Me.TestToolStripMenuItem.Size = New System.Drawing.Size(228, 26)
        Me.TestToolStripMenuItem.Text = "test"
        '
        'PatientToolStripMenuItem
        '
        Me.PatientToolStripMenuItem.Image = CType(resources.GetObject("PatientToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PatientToolStripMenuItem.Name = "PatientToolStripMenuItem"
        Me.PatientToolStripMenuItem.Size = New System.Drawing.Size(88, 28)
        Me.PatientToolStripMenuItem.Text = "Patient"
        '
        'FirmenToolStripMenuItem
        '
        Me.FirmenToolStripMenuItem.Image = CType(resources.GetObject("FirmenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.FirmenToolStripMenuItem.Name = "FirmenToolStripMenuItem"
        Me.FirmenToolStripMenuItem.Size = New System.Drawing.Size(88, 28)
        Me.FirmenToolStripMenuItem.Text = "Firmen"
        '
        'FinanzenToolStripMenuItem
        '
        Me.FinanzenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RechnungenToolStripMenuItem, Me.RechnungskopienToolStripMenuItem, Me.ToolStripMenuItem4, Me.MahnungenToolStripMenuItem, Me.ToolStripMenuItem2, Me.ZahlungsdateiVerarbeitenToolStripMenuItem, Me.CAMT054ToolStripMenuItem})
        Me.FinanzenToolStripMenuItem.Image = CType(resources.GetObject("FinanzenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.FinanzenToolStripMenuItem.Name = "FinanzenToolStripMenuItem"
        Me.FinanzenToolStripMenuItem.Size = New System.Drawing.Size(101, 28)
        Me.FinanzenToolStripMenuItem.Text = "Finanzen"
        '
        'RechnungenToolStripMenuItem
        '
        Me.RechnungenToolStripMenuItem.Name = "RechnungenToolStripMenuItem"
        Me.RechnungenToolStripMenuItem.Size = New System.Drawing.Size(265, 26)
        Me.RechnungenToolStripMenuItem.Text = "Rechnungen"
        '
        'RechnungskopienToolStripMenuItem
        '
        Me.RechnungskopienToolStripMenuItem.Name = "RechnungskopienToolStripMenuItem"
        Me.RechnungskopienToolStripMenuItem.Size = New System.Drawing.Size(265, 26)
        Me.RechnungskopienToolStripMenuItem.Text = "Rechnungskopien"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(262, 6)
        '
        'MahnungenToolStripMenuItem
        '
        Me.MahnungenToolStripMenuItem.Name = "MahnungenToolStripMenuItem"
        Me.MahnungenToolStripMenuItem.Size = New System.Drawing.Size(265, 26)
        Me.MahnungenToolStripMenuItem.Text = "Mahnungen"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(262, 6)
        '
        'ZahlungsdateiVerarbeitenToolStripMenuItem
        '
        Me.ZahlungsdateiVerarbeitenToolStripMenuItem.Name = "ZahlungsdateiVerarbeitenToolStripMenuItem"
        Me.ZahlungsdateiVerarbeitenToolStripMenuItem.Size = New System.Drawing.Size(265, 26)
        Me.ZahlungsdateiVerarbeitenToolStripMenuItem.Text = "Zahlungsdatei verarbeiten"
        '
        'CAMT054ToolStripMenuItem
        '
        Me.CAMT054ToolStripMenuItem.Name = "CAMT054ToolStripMenuItem"
        Me.CAMT054ToolStripMenuItem.Size = New System.Drawing.Size(265, 26)
        Me.CAMT054ToolStripMenuItem.Text = "CAMT054"
        Me.CAMT054ToolStripMenuItem.Visible = False
        '
        'AuswertungenToolStripMenuItem
        '
        Me.AuswertungenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PruefzifferToolStripMenuItem, Me.AuswertungenToolStripMenuItem2})
        Me.AuswertungenToolStripMenuItem.Image = CType(resources.GetObject("AuswertungenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AuswertungenToolStripMenuItem.Name = "AuswertungenToolStripMenuItem"
        Me.AuswertungenToolStripMenuItem.Size = New System.Drawing.Size(137, 28)
        Me.AuswertungenToolStripMenuItem.Text = "Auswertungen"
        '
        'PruefzifferToolStripMenuItem
        '
        Me.PruefzifferToolStripMenuItem.Name = "PruefzifferToolStripMenuItem"
        Me.PruefzifferToolStripMenuItem.Size = New System.Drawing.Size(186, 26)
        Me.PruefzifferToolStripMenuItem.Text = "Pruefziffer"
        Me.PruefzifferToolStripMenuItem.Visible = False
        '
        'AuswertungenToolStripMenuItem2
        '
        Me.AuswertungenToolStripMenuItem2.Name = "AuswertungenToolStripMenuItem2"
        Me.AuswertungenToolStripMenuItem2.Size = New System.Drawing.Size(186, 26)
        Me.AuswertungenToolStripMenuItem2.Text = "Auswertungen"
        Me.AuswertungenToolStripMenuItem2.Visible = False
        '
        'StammdatenToolStripMenuItem
        '
        Me.StammdatenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProgrammEinstellungenToolStripMenuItem, Me.StammdatenToolStripMenuItem1, Me.ToolStripMenuItem6, Me.DatenbankSicherungErstellenToolStripMenuItem, Me.ToolStripMenuItem9, Me.DatenbankSicherungZurückladenToolStripMenuItem, Me.InterneTabellenLöschenToolStripMenuItem})
        Me.StammdatenToolStripMenuItem.Image = CType(resources.GetObject("StammdatenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.StammdatenToolStripMenuItem.Name = "StammdatenToolStripMenuItem"
        Me.StammdatenToolStripMenuItem.Size = New System.Drawing.Size(131, 28)
        Me.StammdatenToolStripMenuItem.Text = "&Einstellungen"
        '
        'ProgrammEinstellungenToolStripMenuItem
        '
        Me.ProgrammEinstellungenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TarifToolStripMenuItem, Me.MailtexteToolStripMenuItem, Me.AllgEinstellungenToolStripMenuItem, Me.KontoToolStripMenuItem, Me.ToolStripMenuItem10, Me.SpaltentitelToolStripMenuItem, Me.FormulareToolStripMenuItem, Me.ObjektListerToolStripMenuItem})
        Me.ProgrammEinstellungenToolStripMenuItem.Name = "ProgrammEinstellungenToolStripMenuItem"
        Me.ProgrammEinstellungenToolStripMenuItem.Size = New System.Drawing.Size(316, 26)
        Me.ProgrammEinstellungenToolStripMenuItem.Text = "Programm-Einstellungen"
        '
        'TarifToolStripMenuItem
        '
        Me.TarifToolStripMenuItem.Name = "TarifToolStripMenuItem"
        Me.TarifToolStripMenuItem.Size = New System.Drawing.Size(214, 26)
        Me.TarifToolStripMenuItem.Text = "Tarif"
        '
        'MailtexteToolStripMenuItem
        '
        Me.MailtexteToolStripMenuItem.Name = "MailtexteToolStripMenuItem"
        Me.MailtexteToolStripMenuItem.Size = New System.Drawing.Size(214, 26)
        Me.MailtexteToolStripMenuItem.Text = "Mailtexte"
        '
        'AllgEinstellungenToolStripMenuItem
        '
        Me.AllgEinstellungenToolStripMenuItem.Name = "AllgEinstellungenToolStripMenuItem"
        Me.AllgEinstellungenToolStripMenuItem.Size = New System.Drawing.Size(214, 26)
        Me.AllgEinstellungenToolStripMenuItem.Text = "Allg. Einstellungen"
        '
        'KontoToolStripMenuItem
        '
        Me.KontoToolStripMenuItem.Name = "KontoToolStripMenuItem"
        Me.KontoToolStripMenuItem.Size = New System.Drawing.Size(214, 26)
        Me.KontoToolStripMenuItem.Text = "Konto"
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(211, 6)
        '
        'SpaltentitelToolStripMenuItem
        '
        Me.SpaltentitelToolStripMenuItem.Name = "SpaltentitelToolStripMenuItem"
        Me.SpaltentitelToolStripMenuItem.Size = New System.Drawing.Size(214, 26)
        Me.SpaltentitelToolStripMenuItem.Text = "&Spaltentitel"
        '
        'FormulareToolStripMenuItem
        '
        Me.FormulareToolStripMenuItem.Name = "FormulareToolStripMenuItem"
        Me.FormulareToolStripMenuItem.Size = New System.Drawing.Size(214, 26)
        Me.FormulareToolStripMenuItem.Text = "Formulare"
        '
        'ObjektListerToolStripMenuItem
        '
        Me.ObjektListerToolStripMenuItem.Name = "ObjektListerToolStripMenuItem"
        Me.ObjektListerToolStripMenuItem.Size = New System.Drawing.Size(214, 26)
        Me.ObjektListerToolStripMenuItem.Text = "ObjektLister"
        '
        'StammdatenToolStripMenuItem1
        '
        Me.StammdatenToolStripMenuItem1.Name = "StammdatenToolStripMenuItem1"
        Me.StammdatenToolStripMenuItem1.Size = New System.Drawing.Size(316, 26)
        Me.StammdatenToolStripMenuItem1.Text = "Optionen / Stammdaten"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(313, 6)
        '
        'DatenbankSicherungErstellenToolStripMenuItem
        '
        Me.DatenbankSicherungErstellenToolStripMenuItem.Name = "DatenbankSicherungErstellenToolStripMenuItem"
        Me.DatenbankSicherungErstellenToolStripMenuItem.Size = New System.Drawing.Size(316, 26)
        Me.DatenbankSicherungErstellenToolStripMenuItem.Text = "Datenbank Sicherung erstellen"
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(313, 6)
        '
        'DatenbankSicherungZurückladenToolStripMenuItem
        '
        Me.DatenbankSicherungZurückladenToolStripMenuItem.Name = "DatenbankSicherungZurückladenToolStripMenuItem"
        Me.DatenbankSicherungZurückladenToolStripMenuItem.Size = New System.Drawing.Size(316, 26)
        Me.DatenbankSicherungZurückladenToolStripMenuItem.Text = "Datenbank Sicherung zurückladen"
        Me.DatenbankSicherungZurückladenToolStripMenuItem.Visible = False
        '
        'InterneTabellenLöschenToolStripMenuItem
        '
        Me.InterneTabellenLöschenToolStripMenuItem.Name = "InterneTabellenLöschenToolStripMenuItem"
        Me.InterneTabellenLöschenToolStripMenuItem.Size = New System.Drawing.Size(316, 26)
        Me.InterneTabellenLöschenToolStripMenuItem.Text = "Interne Tabellen löschen"
        '
        'SuchenToolStripMenuItem
        '
        Me.SuchenToolStripMenuItem.Image = CType(resources.GetObject("SuchenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SuchenToolStripMenuItem.Name = "SuchenToolStripMenuItem"
        Me.SuchenToolStripMenuItem.Size = New System.Drawing.Size(90, 28)
        Me.SuchenToolStripMenuItem.Text = "Suchen"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(14, 28)
        '
        'cbboxPrinterConfig
        '
        Me.cbboxPrinterConfig.Name = "cbboxPrinterConfig"
        Me.cbboxPrinterConfig.Size = New System.Drawing.Size(199, 28)
        Me.cbboxPrinterConfig.Text = "Druckerprofil..."
        '
        'DokumenteToolStripMenuItem
        '
        Me.DokumenteToolStripMenuItem.Name = "DokumenteToolStripMenuItem"
        Me.DokumenteToolStripMenuItem.Size = New System.Drawing.Size(100, 28)
        Me.DokumenteToolStripMenuItem.Text = "Dokumente"
        Me.DokumenteToolStripMenuItem.Visible = False
        '
        'FensterToolStripMenuItem
        '
        Me.FensterToolStripMenuItem.Name = "FensterToolStripMenuItem"
        Me.FensterToolStripMenuItem.Size = New System.Drawing.Size(70, 28)
        Me.FensterToolStripMenuItem.Text = "Fenster"
        Me.FensterToolStripMenuItem.Visible = False
        '
        'DruckerToolStripMenuItem
        '
        Me.DruckerToolStripMenuItem.Name = "DruckerToolStripMenuItem"
        Me.DruckerToolStripMenuItem.Size = New System.Drawing.Size(74, 28)
        Me.DruckerToolStripMenuItem.Text = "Drucker"
        Me.DruckerToolStripMenuItem.Visible = False
        '
        'EncryptToolStripMenuItem
        '
        Me.EncryptToolStripMenuItem.Name = "EncryptToolStripMenuItem"
        Me.EncryptToolStripMenuItem.Size = New System.Drawing.Size(72, 28)
        Me.EncryptToolStripMenuItem.Text = "Encrypt"
        Me.EncryptToolStripMenuItem.Visible = False
        '
        'SepaToolStripMenuItem
        '
        Me.SepaToolStripMenuItem.Name = "SepaToolStripMenuItem"
        Me.SepaToolStripMenuItem.Size = New System.Drawing.Size(56, 28)
        Me.SepaToolStripMenuItem.Text = "Sepa"
        Me.SepaToolStripMenuItem.Visible = False
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(14, 28)
        '
        'AgendaToolStripMenuItem
        '
        Me.AgendaToolStripMenuItem.Name = "AgendaToolStripMenuItem"
        Me.AgendaToolStripMenuItem.Size = New System.Drawing.Size(75, 28)
        Me.AgendaToolStripMenuItem.Text = "Agenda"
        Me.AgendaToolStripMenuItem.Visible = False
        '
        'MobileToolStripMenuItem
        '
        Me.MobileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.KundendatenTransferierenToolStripMenuItem})
        Me.MobileToolStripMenuItem.Name = "MobileToolStripMenuItem"
        Me.MobileToolStripMenuItem.Size = New System.Drawing.Size(70, 28)
        Me.MobileToolStripMenuItem.Text = "Mobile"
        Me.MobileToolStripMenuItem.Visible = False
        '
        'KundendatenTransferierenToolStripMenuItem
        '
        Me.KundendatenTransferierenToolStripMenuItem.Name = "KundendatenTransferierenToolStripMenuItem"
        Me.KundendatenTransferierenToolStripMenuItem.Size = New System.Drawing.Size(267, 26)
        Me.KundendatenTransferierenToolStripMenuItem.Text = "Kundendaten transferieren"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.SkyBlue
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(1488, 4)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(92, 29)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Label1"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1767, 976)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.mnuMain)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.mnuMain
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmMain"
        Me.mnuMain.ResumeLayout(False)
        Me.mnuMain.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents mnuMain As System.Windows.Forms.MenuStrip
    Friend WithEvents DateiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BeendenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StammdatenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StammdatenToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PatientToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AuswertungenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PruefzifferToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FinanzenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RechnungenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MahnungenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FirmenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DruckerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ZahlungsdateiVerarbeitenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AuswertungenToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AbmeldenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EncryptToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SepaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cbboxPrinterConfig As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents SuchenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RechnungskopienToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CAMT054ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AgendaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ÜberDPMToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DatenbankSicherungErstellenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DatenbankSicherungZurückladenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DatenbankSicherungErstellenToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TemporäreVorschaudateienLöschenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SQLScriptAusführenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InterneTabellenLöschenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProgrammEinstellungenToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents SpaltentitelToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents FormulareToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem9 As Windows.Forms.ToolStripSeparator
    Friend WithEvents ObjektListerToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents TarifToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents KontoToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents MailtexteToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents AllgEinstellungenToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem10 As Windows.Forms.ToolStripSeparator
    Friend WithEvents FensterToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents MobileToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents KundendatenTransferierenToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents DokumenteToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents TestToolStripMenuItem As Windows.Forms.ToolStripMenuItem
End Class
