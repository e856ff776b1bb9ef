Partial Class Behandlung
    Inherits System.Windows.Forms.UserControl

    Public Sub New()
        InitializeComponent()
        DB = New clsDB
        log = New clsLog
        evh = Globals.EVH
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.tsbtnbehandlungdelete = New System.Windows.Forms.ToolStrip
        Me.tsbtnnewbehandlung = New System.Windows.Forms.ToolStripButton
        Me.tsbtndeletebehandlung = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.treebehandlungen = New DevComponents.AdvTree.AdvTree
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.SuperTabControl1 = New DevComponents.DotNetBar.SuperTabControl
        Me.SuperTabControlPanel1 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.Behandungdetail1 = New DPM2016.Benhandungdetail
        Me.STBehandlung = New DevComponents.DotNetBar.SuperTabItem
        Me.SuperTabControlPanel2 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.Leistungen1 = New DPM2016.Leistungen
        Me.STLeistung = New DevComponents.DotNetBar.SuperTabItem
        Me.SuperTabControlPanel4 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.c1akonto = New C1.Win.C1TrueDBGrid.C1TrueDBGrid
        Me.STAkonto = New DevComponents.DotNetBar.SuperTabItem
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.ctxmenubehandlung = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ctxMenuAuftragsamanagement = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ctxmenuakonto = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.NeueBehandlungToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.NeuerKostenvoranschlagToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.BehandlungabschliessenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AbschlussMitRecallAnzeigeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AbshlussOhneRecallAnzeigeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AbschlussUndSofortrechnungToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AbschlussUndSofortrechungAlsPDFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AbschlussUndSofortrechnungAlsOutlookMailToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AbschlussUndVerbuchenOhneRGQuittungToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BehandlungZurücksetzenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BehandlungLöschenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.BehandlungKopierenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.SofortRechnungDruckenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlsPdfToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlsMailToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KopieErstellenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ÜberDruckerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlsPDFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlsPDFPerMailToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
        Me.VorschauToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EntwurfToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator()
        Me.RechungKVVorschauToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RechnungKVEntwurfToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripSeparator()
        Me.ErsteMahnungDruckenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZweiteMahnungDruckenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LetzteMahnungDruckenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NeueBehandlungToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BehandlungAbschliessenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsamnew = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem12 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem13 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem14 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem15 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem16 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem17 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem18 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsamdelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem19 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem22 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem23 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem20 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem21 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem24 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem26 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem25 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem27 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem29 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem30 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripSeparator()
        Me.OfferteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VorschauToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.OffertPDF = New System.Windows.Forms.ToolStripMenuItem()
        Me.PDFPerMailToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DruckenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EntwurfToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AuftragsbestätigungToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VorschauToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PDFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PDFPerMailToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DruckenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EntwurfToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.LieferscheinToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VorschauToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PDFToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PDFPerMailToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DruckenToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EntwurfToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsamerstemahnung = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsamzweitemahnung = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsamdrittemahnung = New System.Windows.Forms.ToolStripMenuItem()
        Me.NeueAkontoZahlungToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AkontoRechnungErstellenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AkontoRechnungVorschauToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AkontoRechnungPDFPerMailToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AkontoRechnungLöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem28 = New System.Windows.Forms.ToolStripSeparator()
        Me.RechnungsdokumentAnzeigenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RechnungsDokumentErsetzenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupBox1.SuspendLayout()
        Me.tsbtnbehandlungdelete.SuspendLayout()
        CType(Me.SuperTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControl1.SuspendLayout()
        Me.SuperTabControlPanel1.SuspendLayout()
        Me.SuperTabControlPanel2.SuspendLayout()
        Me.SuperTabControlPanel4.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.ctxmenubehandlung.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.ctxMenuAuftragsamanagement.SuspendLayout()
        Me.ctxmenuakonto.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.treebehandlungen)
        Me.GroupBox1.Controls.Add(Me.tsbtnbehandlungdelete)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Left
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(300, 760)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Behandlungen / Kostenvoranschläge"
        '
        'tsbtnbehandlungdelete
        '
        Me.tsbtnbehandlungdelete.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsbtnbehandlungdelete.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbtnnewbehandlung, Me.tsbtndeletebehandlung, Me.ToolStripButton2})
        Me.tsbtnbehandlungdelete.Name = "tsbtnbehandlungdelete"
        '
        'tsbtnnewbehandlung
        '
        Me.tsbtnnewbehandlung.Name = "tsbtnnewbehandlung"
        Me.tsbtnnewbehandlung.Text = "Neu"
        Me.tsbtnnewbehandlung.ToolTipText = "Neue Behandlung"
        '
        'tsbtndeletebehandlung
        '
        Me.tsbtndeletebehandlung.Name = "tsbtndeletebehandlung"
        Me.tsbtndeletebehandlung.Text = "Löschen"
        Me.tsbtndeletebehandlung.ToolTipText = "Behandlung löschen"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Text = "Aktualisieren"
        '
        'treebehandlungen
        '
        Me.treebehandlungen.ContextMenuStrip = Me.ctxmenubehandlung
        Me.treebehandlungen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.treebehandlungen.ImageList = Me.ImageList1
        Me.treebehandlungen.Name = "treebehandlungen"
        Me.treebehandlungen.TabIndex = 0
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.Images.Add(New System.Drawing.Bitmap(16, 16))
        Me.ImageList1.Images.Add(New System.Drawing.Bitmap(16, 16))
        Me.ImageList1.Images.Add(New System.Drawing.Bitmap(16, 16))
        Me.ImageList1.Images.Add(New System.Drawing.Bitmap(16, 16))
        Me.ImageList1.Images.Add(New System.Drawing.Bitmap(16, 16))
        '
        'SuperTabControl1
        '
        Me.SuperTabControl1.Controls.Add(Me.SuperTabControlPanel1)
        Me.SuperTabControl1.Controls.Add(Me.SuperTabControlPanel2)
        Me.SuperTabControl1.Controls.Add(Me.SuperTabControlPanel4)
        Me.SuperTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControl1.Name = "SuperTabControl1"
        Me.SuperTabControl1.SelectedTabIndex = 0
        Me.SuperTabControl1.TabIndex = 1
        Me.SuperTabControl1.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.STBehandlung, Me.STLeistung, Me.STAkonto})
        '
        'SuperTabControlPanel1
        '
        Me.SuperTabControlPanel1.AutoScroll = True
        Me.SuperTabControlPanel1.Controls.Add(Me.Behandungdetail1)
        Me.SuperTabControlPanel1.Name = "SuperTabControlPanel1"
        Me.SuperTabControlPanel1.TabItem = Me.STBehandlung
        '
        'Behandungdetail1
        '
        Me.Behandungdetail1.Location = New System.Drawing.Point(0, 0)
        Me.Behandungdetail1.Name = "Behandungdetail1"
        '
        'STBehandlung
        '
        Me.STBehandlung.AttachedControl = Me.SuperTabControlPanel1
        Me.STBehandlung.Name = "STBehandlung"
        Me.STBehandlung.Text = "Behandlung"
        '
        'SuperTabControlPanel2
        '
        Me.SuperTabControlPanel2.Controls.Add(Me.Leistungen1)
        Me.SuperTabControlPanel2.Name = "SuperTabControlPanel2"
        Me.SuperTabControlPanel2.TabItem = Me.STLeistung
        '
        'Leistungen1
        '
        Me.Leistungen1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Leistungen1.Name = "Leistungen1"
        '
        'STLeistung
        '
        Me.STLeistung.AttachedControl = Me.SuperTabControlPanel2
        Me.STLeistung.Name = "STLeistung"
        Me.STLeistung.Text = "Leistungen"
        '
        'SuperTabControlPanel4
        '
        Me.SuperTabControlPanel4.Controls.Add(Me.GroupBox2)
        Me.SuperTabControlPanel4.Name = "SuperTabControlPanel4"
        Me.SuperTabControlPanel4.TabItem = Me.STAkonto
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.c1akonto)
        Me.GroupBox2.Controls.Add(Me.ToolStrip1)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Akonto-Zahlungen"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton3, Me.ToolStripButton4, Me.ToolStripSeparator8, Me.ToolStripLabel2, Me.ToolStripLabel1})
        Me.ToolStrip1.Name = "ToolStrip1"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Text = "Neue Akonto-Zahlung"
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Text = "Aktualisieren"
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Text = "Total verrechnet:"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Text = "0.00"
        '
        'c1akonto
        '
        Me.c1akonto.ContextMenuStrip = Me.ctxmenuakonto
        Me.c1akonto.Dock = System.Windows.Forms.DockStyle.Fill
        Me.c1akonto.Name = "c1akonto"
        '
        'STAkonto
        '
        Me.STAkonto.AttachedControl = Me.SuperTabControlPanel4
        Me.STAkonto.Name = "STAkonto"
        Me.STAkonto.Text = "Akonto"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = ""
        '
        'ctxmenubehandlung
        '
        Me.ctxmenubehandlung.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NeueBehandlungToolStripMenuItem1, Me.NeuerKostenvoranschlagToolStripMenuItem, Me.ToolStripMenuItem2, Me.BehandlungabschliessenToolStripMenuItem1, Me.BehandlungZurücksetzenToolStripMenuItem, Me.BehandlungLöschenToolStripMenuItem1, Me.BehandlungKopierenToolStripMenuItem, Me.ToolStripMenuItem3, Me.SofortRechnungDruckenToolStripMenuItem, Me.KopieErstellenToolStripMenuItem, Me.ToolStripMenuItem4, Me.VorschauToolStripMenuItem, Me.EntwurfToolStripMenuItem, Me.ToolStripMenuItem5, Me.RechungKVVorschauToolStripMenuItem, Me.RechnungKVEntwurfToolStripMenuItem, Me.ToolStripMenuItem8, Me.ErsteMahnungDruckenToolStripMenuItem, Me.ZweiteMahnungDruckenToolStripMenuItem, Me.LetzteMahnungDruckenToolStripMenuItem})
        Me.ctxmenubehandlung.Name = "ctxmenubehandlung"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NeueBehandlungToolStripMenuItem, Me.BehandlungAbschliessenToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        '
        'ctxMenuAuftragsamanagement
        '
        Me.ctxMenuAuftragsamanagement.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsamnew, Me.ToolStripSeparator1, Me.ToolStripMenuItem10, Me.ToolStripMenuItem17, Me.ToolStripMenuItem18, Me.tsamdelete, Me.ToolStripSeparator3, Me.ToolStripMenuItem19, Me.ToolStripMenuItem20, Me.ToolStripMenuItem21, Me.ToolStripMenuItem24, Me.ToolStripSeparator4, Me.ToolStripMenuItem29, Me.ToolStripMenuItem30, Me.ToolStripMenuItem9, Me.OfferteToolStripMenuItem, Me.AuftragsbestätigungToolStripMenuItem, Me.LieferscheinToolStripMenuItem, Me.ToolStripSeparator7, Me.tsamerstemahnung, Me.tsamzweitemahnung, Me.tsamdrittemahnung})
        Me.ctxMenuAuftragsamanagement.Name = "ctxMenuAuftragsamanagement"
        '
        'ctxmenuakonto
        '
        Me.ctxmenuakonto.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NeueAkontoZahlungToolStripMenuItem, Me.AkontoRechnungErstellenToolStripMenuItem, Me.AkontoRechnungVorschauToolStripMenuItem, Me.AkontoRechnungPDFPerMailToolStripMenuItem, Me.AkontoRechnungLöschenToolStripMenuItem, Me.ToolStripMenuItem28, Me.RechnungsdokumentAnzeigenToolStripMenuItem, Me.RechnungsDokumentErsetzenToolStripMenuItem})
        Me.ctxmenuakonto.Name = "ctxmenuakonto"
        '
        'NeueBehandlungToolStripMenuItem1
        '
        Me.NeueBehandlungToolStripMenuItem1.Name = "NeueBehandlungToolStripMenuItem1"
        Me.NeueBehandlungToolStripMenuItem1.Text = "Neue Behandlung"
        '
        'NeuerKostenvoranschlagToolStripMenuItem
        '
        Me.NeuerKostenvoranschlagToolStripMenuItem.Name = "NeuerKostenvoranschlagToolStripMenuItem"
        Me.NeuerKostenvoranschlagToolStripMenuItem.Text = "Neuer Kostenvoranschlag"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        '
        'BehandlungabschliessenToolStripMenuItem1
        '
        Me.BehandlungabschliessenToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AbschlussMitRecallAnzeigeToolStripMenuItem, Me.AbshlussOhneRecallAnzeigeToolStripMenuItem, Me.AbschlussUndSofortrechnungToolStripMenuItem, Me.AbschlussUndSofortrechungAlsPDFToolStripMenuItem, Me.AbschlussUndSofortrechnungAlsOutlookMailToolStripMenuItem, Me.AbschlussUndVerbuchenOhneRGQuittungToolStripMenuItem})
        Me.BehandlungabschliessenToolStripMenuItem1.Name = "BehandlungabschliessenToolStripMenuItem1"
        Me.BehandlungabschliessenToolStripMenuItem1.Text = "Behandlung abschliessen"
        '
        'AbschlussMitRecallAnzeigeToolStripMenuItem
        '
        Me.AbschlussMitRecallAnzeigeToolStripMenuItem.Name = "AbschlussMitRecallAnzeigeToolStripMenuItem"
        Me.AbschlussMitRecallAnzeigeToolStripMenuItem.Text = "Abschluss mit Recall-Anzeige"
        '
        'AbshlussOhneRecallAnzeigeToolStripMenuItem
        '
        Me.AbshlussOhneRecallAnzeigeToolStripMenuItem.Name = "AbshlussOhneRecallAnzeigeToolStripMenuItem"
        Me.AbshlussOhneRecallAnzeigeToolStripMenuItem.Text = "Abschluss ohne Recall-Anzeige"
        '
        'AbschlussUndSofortrechnungToolStripMenuItem
        '
        Me.AbschlussUndSofortrechnungToolStripMenuItem.Name = "AbschlussUndSofortrechnungToolStripMenuItem"
        Me.AbschlussUndSofortrechnungToolStripMenuItem.Text = "Abschluss und Sofortrechnung"
        '
        'AbschlussUndSofortrechungAlsPDFToolStripMenuItem
        '
        Me.AbschlussUndSofortrechungAlsPDFToolStripMenuItem.Name = "AbschlussUndSofortrechungAlsPDFToolStripMenuItem"
        Me.AbschlussUndSofortrechungAlsPDFToolStripMenuItem.Text = "Abschluss und Sofortrechnung als PDF"
        '
        'AbschlussUndSofortrechnungAlsOutlookMailToolStripMenuItem
        '
        Me.AbschlussUndSofortrechnungAlsOutlookMailToolStripMenuItem.Name = "AbschlussUndSofortrechnungAlsOutlookMailToolStripMenuItem"
        Me.AbschlussUndSofortrechnungAlsOutlookMailToolStripMenuItem.Text = "Abschluss und Sofortrechnung als Outlook-Mail"
        '
        'AbschlussUndVerbuchenOhneRGQuittungToolStripMenuItem
        '
        Me.AbschlussUndVerbuchenOhneRGQuittungToolStripMenuItem.Name = "AbschlussUndVerbuchenOhneRGQuittungToolStripMenuItem"
        Me.AbschlussUndVerbuchenOhneRGQuittungToolStripMenuItem.Text = "Abschluss und verbuchen ohne RG/Quittung"
        '
        'BehandlungZurücksetzenToolStripMenuItem
        '
        Me.BehandlungZurücksetzenToolStripMenuItem.Name = "BehandlungZurücksetzenToolStripMenuItem"
        Me.BehandlungZurücksetzenToolStripMenuItem.Text = "Behandlung zurücksetzen"
        '
        'BehandlungLöschenToolStripMenuItem1
        '
        Me.BehandlungLöschenToolStripMenuItem1.Name = "BehandlungLöschenToolStripMenuItem1"
        Me.BehandlungLöschenToolStripMenuItem1.Text = "Behandlung löschen"
        '
        'BehandlungKopierenToolStripMenuItem
        '
        Me.BehandlungKopierenToolStripMenuItem.Name = "BehandlungKopierenToolStripMenuItem"
        Me.BehandlungKopierenToolStripMenuItem.Text = "Behandlung kopieren"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        '
        'SofortRechnungDruckenToolStripMenuItem
        '
        Me.SofortRechnungDruckenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AlsPdfToolStripMenuItem1, Me.AlsMailToolStripMenuItem})
        Me.SofortRechnungDruckenToolStripMenuItem.Name = "SofortRechnungDruckenToolStripMenuItem"
        Me.SofortRechnungDruckenToolStripMenuItem.Text = "Sofort-Rechnung drucken"
        '
        'AlsPdfToolStripMenuItem1
        '
        Me.AlsPdfToolStripMenuItem1.Name = "AlsPdfToolStripMenuItem1"
        Me.AlsPdfToolStripMenuItem1.Text = "als PDF"
        '
        'AlsMailToolStripMenuItem
        '
        Me.AlsMailToolStripMenuItem.Name = "AlsMailToolStripMenuItem"
        Me.AlsMailToolStripMenuItem.Text = "als PDF an Outlook-Mail"
        '
        'KopieErstellenToolStripMenuItem
        '
        Me.KopieErstellenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ÜberDruckerToolStripMenuItem, Me.AlsPDFToolStripMenuItem, Me.AlsPDFPerMailToolStripMenuItem})
        Me.KopieErstellenToolStripMenuItem.Name = "KopieErstellenToolStripMenuItem"
        Me.KopieErstellenToolStripMenuItem.Text = "Rechnungskopie erstellen"
        '
        'ÜberDruckerToolStripMenuItem
        '
        Me.ÜberDruckerToolStripMenuItem.Name = "ÜberDruckerToolStripMenuItem"
        Me.ÜberDruckerToolStripMenuItem.Text = "über Drucker"
        '
        'AlsPDFToolStripMenuItem
        '
        Me.AlsPDFToolStripMenuItem.Name = "AlsPDFToolStripMenuItem"
        Me.AlsPDFToolStripMenuItem.Text = "als PDF"
        '
        'AlsPDFPerMailToolStripMenuItem
        '
        Me.AlsPDFPerMailToolStripMenuItem.Name = "AlsPDFPerMailToolStripMenuItem"
        Me.AlsPDFPerMailToolStripMenuItem.Text = "als PDF per Outlook-Mail"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        '
        'VorschauToolStripMenuItem
        '
        Me.VorschauToolStripMenuItem.Name = "VorschauToolStripMenuItem"
        Me.VorschauToolStripMenuItem.Text = "Rechnung Vorschau"
        '
        'EntwurfToolStripMenuItem
        '
        Me.EntwurfToolStripMenuItem.Name = "EntwurfToolStripMenuItem"
        Me.EntwurfToolStripMenuItem.Text = "Rechnung Entwurf"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        '
        'RechungKVVorschauToolStripMenuItem
        '
        Me.RechungKVVorschauToolStripMenuItem.Name = "RechungKVVorschauToolStripMenuItem"
        Me.RechungKVVorschauToolStripMenuItem.Text = "Rechnung/KV Vorschau"
        '
        'RechnungKVEntwurfToolStripMenuItem
        '
        Me.RechnungKVEntwurfToolStripMenuItem.Name = "RechnungKVEntwurfToolStripMenuItem"
        Me.RechnungKVEntwurfToolStripMenuItem.Text = "Rechnung/KV Entwurf"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        '
        'ErsteMahnungDruckenToolStripMenuItem
        '
        Me.ErsteMahnungDruckenToolStripMenuItem.Name = "ErsteMahnungDruckenToolStripMenuItem"
        Me.ErsteMahnungDruckenToolStripMenuItem.Text = "1. Mahnung drucken"
        '
        'ZweiteMahnungDruckenToolStripMenuItem
        '
        Me.ZweiteMahnungDruckenToolStripMenuItem.Name = "ZweiteMahnungDruckenToolStripMenuItem"
        Me.ZweiteMahnungDruckenToolStripMenuItem.Text = "2. Mahnung drucken"
        '
        'LetzteMahnungDruckenToolStripMenuItem
        '
        Me.LetzteMahnungDruckenToolStripMenuItem.Name = "LetzteMahnungDruckenToolStripMenuItem"
        Me.LetzteMahnungDruckenToolStripMenuItem.Text = "Letzte Mahnung drucken"
        '
        'NeueBehandlungToolStripMenuItem
        '
        Me.NeueBehandlungToolStripMenuItem.Name = "NeueBehandlungToolStripMenuItem"
        Me.NeueBehandlungToolStripMenuItem.Text = "Neue Behandlung"
        '
        'BehandlungAbschliessenToolStripMenuItem
        '
        Me.BehandlungAbschliessenToolStripMenuItem.Name = "BehandlungAbschliessenToolStripMenuItem"
        Me.BehandlungAbschliessenToolStripMenuItem.Text = "Behandlung abschliessen"
        '
        'tsamnew
        '
        Me.tsamnew.Name = "tsamnew"
        Me.tsamnew.Text = "Neu"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem11, Me.ToolStripMenuItem12, Me.ToolStripSeparator2, Me.ToolStripMenuItem13, Me.ToolStripMenuItem14, Me.ToolStripMenuItem15, Me.ToolStripMenuItem16})
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Text = "Abschliessen"
        '
        'ToolStripMenuItem11
        '
        Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
        Me.ToolStripMenuItem11.Text = "Abschluss mit Recall-Anzeige"
        '
        'ToolStripMenuItem12
        '
        Me.ToolStripMenuItem12.Name = "ToolStripMenuItem12"
        Me.ToolStripMenuItem12.Text = "Abschluss ohne Recall-Anzeige"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        '
        'ToolStripMenuItem13
        '
        Me.ToolStripMenuItem13.Name = "ToolStripMenuItem13"
        Me.ToolStripMenuItem13.Text = "Abschluss und Sofortrechnung"
        '
        'ToolStripMenuItem14
        '
        Me.ToolStripMenuItem14.Name = "ToolStripMenuItem14"
        Me.ToolStripMenuItem14.Text = "Abschluss und Sofortrechnung als PDF"
        '
        'ToolStripMenuItem15
        '
        Me.ToolStripMenuItem15.Name = "ToolStripMenuItem15"
        Me.ToolStripMenuItem15.Text = "Abschluss und Sofortrechnung als Mail"
        '
        'ToolStripMenuItem16
        '
        Me.ToolStripMenuItem16.Name = "ToolStripMenuItem16"
        Me.ToolStripMenuItem16.Text = "Abschluss und verbuchen ohne RG/Quittung"
        '
        'ToolStripMenuItem17
        '
        Me.ToolStripMenuItem17.Name = "ToolStripMenuItem17"
        Me.ToolStripMenuItem17.Text = "Zurücksetzen"
        '
        'ToolStripMenuItem18
        '
        Me.ToolStripMenuItem18.Name = "ToolStripMenuItem18"
        Me.ToolStripMenuItem18.Text = "Kopieren"
        '
        'tsamdelete
        '
        Me.tsamdelete.Name = "tsamdelete"
        Me.tsamdelete.Text = "Löschen"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        '
        'ToolStripMenuItem19
        '
        Me.ToolStripMenuItem19.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem22, Me.ToolStripMenuItem23})
        Me.ToolStripMenuItem19.Name = "ToolStripMenuItem19"
        Me.ToolStripMenuItem19.Text = "Sofort-Rechnung drucken"
        '
        'ToolStripMenuItem22
        '
        Me.ToolStripMenuItem22.Name = "ToolStripMenuItem22"
        Me.ToolStripMenuItem22.Text = "als PDF"
        '
        'ToolStripMenuItem23
        '
        Me.ToolStripMenuItem23.Name = "ToolStripMenuItem23"
        Me.ToolStripMenuItem23.Text = "als PDF per Mail"
        '
        'ToolStripMenuItem20
        '
        Me.ToolStripMenuItem20.Name = "ToolStripMenuItem20"
        Me.ToolStripMenuItem20.Text = "Rechnung Vorschau"
        '
        'ToolStripMenuItem21
        '
        Me.ToolStripMenuItem21.Name = "ToolStripMenuItem21"
        Me.ToolStripMenuItem21.Text = "Rechnung Entwurf"
        '
        'ToolStripMenuItem24
        '
        Me.ToolStripMenuItem24.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem26, Me.ToolStripMenuItem25, Me.ToolStripMenuItem27})
        Me.ToolStripMenuItem24.Name = "ToolStripMenuItem24"
        Me.ToolStripMenuItem24.Text = "Rechnungskopie erstellen"
        '
        'ToolStripMenuItem26
        '
        Me.ToolStripMenuItem26.Name = "ToolStripMenuItem26"
        Me.ToolStripMenuItem26.Text = "über Drucker"
        '
        'ToolStripMenuItem25
        '
        Me.ToolStripMenuItem25.Name = "ToolStripMenuItem25"
        Me.ToolStripMenuItem25.Text = "als PDF"
        '
        'ToolStripMenuItem27
        '
        Me.ToolStripMenuItem27.Name = "ToolStripMenuItem27"
        Me.ToolStripMenuItem27.Text = "als PDF per Mail"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        '
        'ToolStripMenuItem29
        '
        Me.ToolStripMenuItem29.Name = "ToolStripMenuItem29"
        Me.ToolStripMenuItem29.Text = "Rechnung/Offerte Vorschau"
        '
        'ToolStripMenuItem30
        '
        Me.ToolStripMenuItem30.Name = "ToolStripMenuItem30"
        Me.ToolStripMenuItem30.Text = "Rechnung/Offerte Entwurf"
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        '
        'OfferteToolStripMenuItem
        '
        Me.OfferteToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VorschauToolStripMenuItem1, Me.OffertPDF, Me.PDFPerMailToolStripMenuItem, Me.DruckenToolStripMenuItem, Me.EntwurfToolStripMenuItem1})
        Me.OfferteToolStripMenuItem.Name = "OfferteToolStripMenuItem"
        Me.OfferteToolStripMenuItem.Text = "Offerte"
        '
        'VorschauToolStripMenuItem1
        '
        Me.VorschauToolStripMenuItem1.Name = "VorschauToolStripMenuItem1"
        Me.VorschauToolStripMenuItem1.Text = "Vorschau"
        '
        'OffertPDF
        '
        Me.OffertPDF.Name = "OffertPDF"
        Me.OffertPDF.Text = "PDF"
        '
        'PDFPerMailToolStripMenuItem
        '
        Me.PDFPerMailToolStripMenuItem.Name = "PDFPerMailToolStripMenuItem"
        Me.PDFPerMailToolStripMenuItem.Text = "PDF per Mail"
        '
        'DruckenToolStripMenuItem
        '
        Me.DruckenToolStripMenuItem.Name = "DruckenToolStripMenuItem"
        Me.DruckenToolStripMenuItem.Text = "Drucken"
        '
        'EntwurfToolStripMenuItem1
        '
        Me.EntwurfToolStripMenuItem1.Name = "EntwurfToolStripMenuItem1"
        Me.EntwurfToolStripMenuItem1.Text = "Entwurf"
        '
        'AuftragsbestätigungToolStripMenuItem
        '
        Me.AuftragsbestätigungToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VorschauToolStripMenuItem2, Me.PDFToolStripMenuItem, Me.PDFPerMailToolStripMenuItem1, Me.DruckenToolStripMenuItem1, Me.EntwurfToolStripMenuItem2})
        Me.AuftragsbestätigungToolStripMenuItem.Name = "AuftragsbestätigungToolStripMenuItem"
        Me.AuftragsbestätigungToolStripMenuItem.Text = "Auftragsbestätigung"
        '
        'VorschauToolStripMenuItem2
        '
        Me.VorschauToolStripMenuItem2.Name = "VorschauToolStripMenuItem2"
        Me.VorschauToolStripMenuItem2.Text = "Vorschau"
        '
        'PDFToolStripMenuItem
        '
        Me.PDFToolStripMenuItem.Name = "PDFToolStripMenuItem"
        Me.PDFToolStripMenuItem.Text = "PDF"
        '
        'PDFPerMailToolStripMenuItem1
        '
        Me.PDFPerMailToolStripMenuItem1.Name = "PDFPerMailToolStripMenuItem1"
        Me.PDFPerMailToolStripMenuItem1.Text = "PDF per Mail"
        '
        'DruckenToolStripMenuItem1
        '
        Me.DruckenToolStripMenuItem1.Name = "DruckenToolStripMenuItem1"
        Me.DruckenToolStripMenuItem1.Text = "Drucken"
        '
        'EntwurfToolStripMenuItem2
        '
        Me.EntwurfToolStripMenuItem2.Name = "EntwurfToolStripMenuItem2"
        Me.EntwurfToolStripMenuItem2.Text = "Entwurf"
        '
        'LieferscheinToolStripMenuItem
        '
        Me.LieferscheinToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VorschauToolStripMenuItem3, Me.PDFToolStripMenuItem1, Me.PDFPerMailToolStripMenuItem2, Me.DruckenToolStripMenuItem2, Me.EntwurfToolStripMenuItem3})
        Me.LieferscheinToolStripMenuItem.Name = "LieferscheinToolStripMenuItem"
        Me.LieferscheinToolStripMenuItem.Text = "Lieferschein"
        '
        'VorschauToolStripMenuItem3
        '
        Me.VorschauToolStripMenuItem3.Name = "VorschauToolStripMenuItem3"
        Me.VorschauToolStripMenuItem3.Text = "Vorschau"
        '
        'PDFToolStripMenuItem1
        '
        Me.PDFToolStripMenuItem1.Name = "PDFToolStripMenuItem1"
        Me.PDFToolStripMenuItem1.Text = "PDF"
        '
        'PDFPerMailToolStripMenuItem2
        '
        Me.PDFPerMailToolStripMenuItem2.Name = "PDFPerMailToolStripMenuItem2"
        Me.PDFPerMailToolStripMenuItem2.Text = "PDF per Mail"
        '
        'DruckenToolStripMenuItem2
        '
        Me.DruckenToolStripMenuItem2.Name = "DruckenToolStripMenuItem2"
        Me.DruckenToolStripMenuItem2.Text = "Drucken"
        '
        'EntwurfToolStripMenuItem3
        '
        Me.EntwurfToolStripMenuItem3.Name = "EntwurfToolStripMenuItem3"
        Me.EntwurfToolStripMenuItem3.Text = "Entwurf"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        '
        'tsamerstemahnung
        '
        Me.tsamerstemahnung.Name = "tsamerstemahnung"
        Me.tsamerstemahnung.Text = "1. Mahnung drucken"
        '
        'tsamzweitemahnung
        '
        Me.tsamzweitemahnung.Name = "tsamzweitemahnung"
        Me.tsamzweitemahnung.Text = "2. Mahnung drucken"
        '
        'tsamdrittemahnung
        '
        Me.tsamdrittemahnung.Name = "tsamdrittemahnung"
        Me.tsamdrittemahnung.Text = "3. Mahnung drucken"
        '
        'NeueAkontoZahlungToolStripMenuItem
        '
        Me.NeueAkontoZahlungToolStripMenuItem.Name = "NeueAkontoZahlungToolStripMenuItem"
        Me.NeueAkontoZahlungToolStripMenuItem.Text = "Neue Akonto-Zahlung"
        '
        'AkontoRechnungErstellenToolStripMenuItem
        '
        Me.AkontoRechnungErstellenToolStripMenuItem.Name = "AkontoRechnungErstellenToolStripMenuItem"
        Me.AkontoRechnungErstellenToolStripMenuItem.Text = "Akonto-Rechnung erstellen"
        '
        'AkontoRechnungVorschauToolStripMenuItem
        '
        Me.AkontoRechnungVorschauToolStripMenuItem.Name = "AkontoRechnungVorschauToolStripMenuItem"
        Me.AkontoRechnungVorschauToolStripMenuItem.Text = "Akonto-Rechnung Vorschau"
        '
        'AkontoRechnungPDFPerMailToolStripMenuItem
        '
        Me.AkontoRechnungPDFPerMailToolStripMenuItem.Name = "AkontoRechnungPDFPerMailToolStripMenuItem"
        Me.AkontoRechnungPDFPerMailToolStripMenuItem.Text = "Akonto-Rechnung als PDF per Mail"
        '
        'AkontoRechnungLöschenToolStripMenuItem
        '
        Me.AkontoRechnungLöschenToolStripMenuItem.Name = "AkontoRechnungLöschenToolStripMenuItem"
        Me.AkontoRechnungLöschenToolStripMenuItem.Text = "Akonto-Rechnung löschen"
        '
        'ToolStripMenuItem28
        '
        Me.ToolStripMenuItem28.Name = "ToolStripMenuItem28"
        '
        'RechnungsdokumentAnzeigenToolStripMenuItem
        '
        Me.RechnungsdokumentAnzeigenToolStripMenuItem.Name = "RechnungsdokumentAnzeigenToolStripMenuItem"
        Me.RechnungsdokumentAnzeigenToolStripMenuItem.Text = "Rechnungsdokument anzeigen"
        '
        'RechnungsDokumentErsetzenToolStripMenuItem
        '
        Me.RechnungsDokumentErsetzenToolStripMenuItem.Name = "RechnungsDokumentErsetzenToolStripMenuItem"
        Me.RechnungsDokumentErsetzenToolStripMenuItem.Text = "Rechnungsdokument ersetzen"
        '
        'Behandlung
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.SuperTabControl1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "Behandlung"
        Me.Size = New System.Drawing.Size(1400, 760)
        Me.ctxmenubehandlung.ResumeLayout(False)
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ctxMenuAuftragsamanagement.ResumeLayout(False)
        Me.ctxmenuakonto.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.SuperTabControlPanel4.ResumeLayout(False)
        Me.SuperTabControlPanel2.ResumeLayout(False)
        Me.SuperTabControlPanel1.ResumeLayout(False)
        CType(Me.SuperTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControl1.ResumeLayout(False)
        Me.tsbtnbehandlungdelete.ResumeLayout(False)
        Me.tsbtnbehandlungdelete.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents tsamerstemahnung As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsamzweitemahnung As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsamdrittemahnung As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OfferteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OffertPDF As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DruckenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VorschauToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EntwurfToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AuftragsbestätigungToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PDFToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DruckenToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VorschauToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EntwurfToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LieferscheinToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PDFToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DruckenToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VorschauToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EntwurfToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PDFPerMailToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PDFPerMailToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PDFPerMailToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SuperTabControlPanel4 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents STAkonto As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents ToolStripButton3 As ToolStripButton
    Friend WithEvents C1Leistungen As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents c1akonto As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents ToolStripButton4 As ToolStripButton
    Friend WithEvents ctxmenuakonto As ContextMenuStrip
    Friend WithEvents AkontoRechnungErstellenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AkontoRechnungLöschenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RechnungsDokumentErsetzenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem28 As ToolStripSeparator
    Friend WithEvents RechnungsdokumentAnzeigenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents AkontoRechnungVorschauToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents NeueAkontoZahlungToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AkontoRechnungPDFPerMailToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripLabel1 As ToolStripLabel
    Friend WithEvents ToolStripLabel2 As ToolStripLabel
    Friend WithEvents ToolStripSeparator8 As ToolStripSeparator
End Class
