' Declares the fields of a WinForms UserControl that the designer attribute marks as generated
' code. The fields hold a tree view with its image list and connector, a tab control whose panels
' host the two project controls Leistungen1 and Behandungdetail1, tool strips, and three context
' menus with their items. Because every control field is declared WithEvents, event handlers
' elsewhere in the partial class can attach to them with Handles clauses. Assigning a new object
' to such a field moves those handlers onto the new object. The last six fields are plain
' per-instance state with no events.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Behandlung
    Inherits System.Windows.Forms.UserControl

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declared as a whole ToolStrip, not a button, despite its prefix. Buttons on a strip are the
    ''' separate ToolStripButton fields such as tsbtnnew.
    ''' </summary>
    Friend WithEvents tsbtndelete As System.Windows.Forms.ToolStrip
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The tree is a third-party AdvTree rather than a WinForms TreeView. Code that walks or
    ''' selects nodes must use that library's Node type, as Node2 does.
    ''' </summary>
    Friend WithEvents treebehandlungen As DevComponents.AdvTree.AdvTree
    Friend WithEvents NodeConnector1 As DevComponents.AdvTree.NodeConnector
    Friend WithEvents ElementStyle1 As DevComponents.DotNetBar.ElementStyle
    ''' <summary>
    ''' This single tree node is kept as a field, so code can reach it directly without searching
    ''' the tree's node collection.
    ''' </summary>
    Friend WithEvents Node2 As DevComponents.AdvTree.Node
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents SuperTabControl1 As DevComponents.DotNetBar.SuperTabControl
    Friend WithEvents SuperTabControlPanel1 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents STBehandlung As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabControlPanel2 As DevComponents.DotNetBar.SuperTabControlPanel
    ''' <summary>
    ''' This is a control from this project, hosted inside one of the tab panels. Because it is
    ''' declared WithEvents, this class can handle any events that control raises.
    ''' </summary>
    Friend WithEvents Leistungen1 As DPM2016.Leistungen
    Friend WithEvents STLeistung As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    ''' <summary>
    ''' This is another project control, placed on a panel. Its type name is spelled
    ''' Benhandungdetail, and references must use that exact spelling.
    ''' </summary>
    Friend WithEvents Behandungdetail1 As DPM2016.Benhandungdetail
    Friend WithEvents tsbtnnew As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' Like tsbtndelete, this is declared as a ToolStrip, so it is a container and not a clickable
    ''' button.
    ''' </summary>
    Friend WithEvents tsbtnbehandlungdelete As Windows.Forms.ToolStrip
    Friend WithEvents tsbtnnewbehandlung As Windows.Forms.ToolStripButton
    Friend WithEvents tsbtndeletebehandlung As Windows.Forms.ToolStripButton
    ''' <summary>
    ''' This is the first of three separate ContextMenuStrip fields. The items below only appear in
    ''' a menu if they are added to that strip's item collection.
    ''' </summary>
    Friend WithEvents ctxmenubehandlung As Windows.Forms.ContextMenuStrip
    Friend WithEvents NeueBehandlungToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents BehandlungAbschliessenToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents BehandlungLöschenToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As Windows.Forms.ToolStripSeparator
    Friend WithEvents NeuerKostenvoranschlagToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents KostenvoranschlagAbschliessenToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents KostenvoranschlagLöschenToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents NeueBehandlungToolStripMenuItem1 As Windows.Forms.ToolStripMenuItem
    Friend WithEvents BehandlungabschliessenToolStripMenuItem1 As Windows.Forms.ToolStripMenuItem
    Friend WithEvents BehandlungLöschenToolStripMenuItem1 As Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' This is a second context menu strip, distinct from ctxmenubehandlung.
    ''' </summary>
    Friend WithEvents ContextMenuStrip1 As Windows.Forms.ContextMenuStrip
    Friend WithEvents SuperTabControlPanel3 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents ToolStripMenuItem2 As Windows.Forms.ToolStripSeparator
    Friend WithEvents BehandlungZurücksetzenToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton2 As Windows.Forms.ToolStripButton
    Friend WithEvents KopieErstellenToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents BehandlungKopierenToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As Windows.Forms.ToolStripSeparator
    Friend WithEvents SofortRechnungDruckenToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents VorschauToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents EntwurfToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As Windows.Forms.ToolStripSeparator
    Friend WithEvents RechungKVVorschauToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents RechnungKVEntwurfToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlsPDFToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents ÜberDruckerToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As Windows.Forms.ToolStripSeparator
    Friend WithEvents AlsPdfToolStripMenuItem1 As Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlsMailToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents AbschlussMitRecallAnzeigeToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents AbshlussOhneRecallAnzeigeToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlsPDFPerMailToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As Windows.Forms.ToolStripSeparator
    Friend WithEvents AbschlussUndSofortrechnungToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents AbschlussUndSofortrechungAlsPDFToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents AbschlussUndSofortrechnungAlsOutlookMailToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents AbschlussUndVerbuchenOhneRGQuittungToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem8 As Windows.Forms.ToolStripSeparator
    Friend WithEvents ErsteMahnungDruckenToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents ZweiteMahnungDruckenToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents LetzteMahnungDruckenToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' This is the third context menu strip. Its fields starting with tsam and the numbered
    ''' ToolStripMenuItem fields are declared in the same group below.
    ''' </summary>
    Friend WithEvents ctxMenuAuftragsamanagement As Windows.Forms.ContextMenuStrip
    Friend WithEvents tsamnew As Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem10 As Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem11 As Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem12 As Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem13 As Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem14 As Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem15 As Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem16 As Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem17 As Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem18 As Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem19 As Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem20 As Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem21 As Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem22 As Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem23 As Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem24 As Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem25 As Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem26 As Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem27 As Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As Windows.Forms.ToolStripSeparator
    Friend WithEvents tsamdelete As Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem29 As Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem30 As Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As Windows.Forms.ToolStripSeparator

    ''' <summary>
    ''' This String field starts as Nothing until code assigns it. Comparisons and string calls on
    ''' it must allow for that.
    ''' </summary>
    Private m_auftragsmanagement As String
    ''' <summary>
    ''' This Integer field defaults to 0 until it is set. Code cannot tell an unset value from an
    ''' explicit 0.
    ''' </summary>
    Private m_patientnr As Integer

    ''' <summary>
    ''' This flag defaults to False, so a new instance reports no changes until code sets it.
    ''' </summary>
    Private m_haschanges As Boolean

    ''' <summary>
    ''' A Dim at class level is private to the instance. DB is Nothing until assigned, so any member
    ''' call on it before then throws a NullReferenceException.
    ''' </summary>
    Dim DB As clsDB
    ''' <summary>
    ''' The same rule applies here: log must be assigned before its first use.
    ''' </summary>
    Dim log As clsLog
    ''' <summary>
    ''' This flag defaults to False, so the control starts out editable unless code sets it to True.
    ''' </summary>
    Dim FormReadonly As Boolean
End Class
