Partial Class Behandlung
    Inherits System.Windows.Forms.UserControl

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
