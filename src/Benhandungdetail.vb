' Declares a Windows Forms UserControl whose visual parts are held as Friend WithEvents fields:
' group boxes, labels, combo boxes, text and numeric boxes, date inputs, radio buttons, check
' boxes, buttons, a list box and two tool strips with their items. Because the fields are
' WithEvents, procedures elsewhere in this partial class can bind to their events with Handles
' clauses. The private fields at the end hold the control's own state: two helper objects, several
' Boolean flags, integer numbers and a Taxpunkttyp value. The DesignerGenerated attribute marks
' the class as maintained by the Windows Forms designer.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Benhandungdetail
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' As an IContainer, it can own components and dispose all of them together; it is Nothing
    ''' until something assigns it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Reassigning any WithEvents field detaches the Handles-bound handlers from the old control
    ''' and attaches them to the new one, so these fields should be replaced only as a whole
    ''' control.
    ''' </summary>
    Friend WithEvents GrpPatient As GroupBox
    Friend WithEvents cbboxNRESTyp As MyCombobox
    Friend WithEvents Label6 As Label
    Friend WithEvents cbboxnrbehandler As MyCombobox
    Friend WithEvents Label7 As Label
    Friend WithEvents grpZusammenfassugn As GroupBox
    ''' <summary>
    ''' Though prefixed txtc, these summary fields are Labels, so their values are display-only and
    ''' the user cannot type into them.
    ''' </summary>
    Friend WithEvents txtcTotal As Label
    Friend WithEvents lblTotal As Label
    Friend WithEvents txtcRabatt As Label
    Friend WithEvents lblRabatt As Label
    Friend WithEvents txtcVorauszahlungen As Label
    Friend WithEvents lblVorauszahlungen As Label
    Friend WithEvents txtcRatenzuschlat As Label
    Friend WithEvents lblRatenzuschlag As Label
    Friend WithEvents txtcBehandlungstotal As Label
    Friend WithEvents lblBehandlungstotal As Label
    Friend WithEvents txtcKVTotal As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents GrpGaramt As GroupBox
    Friend WithEvents lblFallNummer As Label
    Friend WithEvents cbboxNrAnsprechpartner As MyCombobox
    Friend WithEvents lblAnsprechpartner As Label
    ''' <summary>
    ''' A plain TextBox, so the case number is free text with no numeric check imposed by the
    ''' control type.
    ''' </summary>
    Friend WithEvents txtFallnummer As TextBox
    Friend WithEvents cbboxNrGarant As MyCombobox
    Friend WithEvents lblgarant As Label
    ''' <summary>
    ''' Windows Forms checks RadioButtons exclusively only among siblings in the same parent
    ''' container, so these six form a single choice only while they share one.
    ''' </summary>
    Friend WithEvents rbPrivatPersonen As RadioButton
    Friend WithEvents rbkk As RadioButton
    Friend WithEvents rbdiverseFirmen As RadioButton
    Friend WithEvents rbiv As RadioButton
    Friend WithEvents rbfs As RadioButton
    Friend WithEvents rbversicherung As RadioButton
    Friend WithEvents GrpRaten As GroupBox
    ''' <summary>
    ''' A NumericUpDown holds a Decimal that it keeps between its Minimum and Maximum, unlike the
    ''' DoubleTextBox declared under a similar name further down.
    ''' </summary>
    Friend WithEvents xxtxtAnzahlraten As NumericUpDown
    Friend WithEvents chkUngeraterateamstart As CheckBox
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents lblZuschlagRaten As Label
    Friend WithEvents lblAnzahlRaten As Label
    Friend WithEvents grpBehandlungsdaten As GroupBox
    ''' <summary>
    ''' DevComponents DateTimeInput editors are used for all dates here rather than the standard
    ''' DateTimePicker, so their values and events follow that library's API.
    ''' </summary>
    Friend WithEvents DDTRGStellung As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents DDTBehandlungsende As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents btnAbschliessen As Button
    Friend WithEvents btnZuruecksetzen As Button
    Friend WithEvents lblRGStellung As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents lblBegin As Label
    Friend WithEvents grpAbrechnung As GroupBox
    Friend WithEvents lblRabattwert As Label
    Friend WithEvents lblTaxpunkte As Label
    Friend WithEvents lblFrankenwert As Label
    Friend WithEvents chkMitdatum As CheckBox
    Friend WithEvents chkAndrucken_Taxpunkte As CheckBox
    Friend WithEvents chkRabattGesamt As CheckBox
    Friend WithEvents cbboxNrtaxpunkt As MyCombobox
    Friend WithEvents cbboxNrAnsatz As MyCombobox
    Friend WithEvents lblAnsatz As Label
    Friend WithEvents cbboxNrAbrechnungstyp As MyCombobox
    Friend WithEvents lblAbrechnungstyp As Label
    Friend WithEvents cbboxNRRGtyp As MyCombobox
    Friend WithEvents lblRechnungstyp As Label
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents tsbtnSave As ToolStripButton
    ''' <summary>
    ''' Syncfusion DoubleTextBox fields hold numeric Double values for the tax point value, discount
    ''' and instalment surcharge.
    ''' </summary>
    Friend WithEvents mtxtTaxpunktwert As Syncfusion.Windows.Forms.Tools.DoubleTextBox
    Friend WithEvents mtxtRabatt As Syncfusion.Windows.Forms.Tools.DoubleTextBox
    Friend WithEvents mtxtRatenzuschlag As Syncfusion.Windows.Forms.Tools.DoubleTextBox
    Friend WithEvents ToolStripDropDownButton1 As ToolStripDropDownButton
    Friend WithEvents VorschaRechnungToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DesignRechnungToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents txtAnzahlraten As Syncfusion.Windows.Forms.Tools.DoubleTextBox
    Friend WithEvents GrpRechnungstext As GroupBox
    Friend WithEvents cbboxrgtext As MyCombobox
    Friend WithEvents txtRechnungsbemerkung As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents txtKostengutsprache_Nummer As TextBox
    Friend WithEvents DDTDatum_Kostengutsprache As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents lblDatumKostengutsprache As Label
    Friend WithEvents DDTUnfalldatum As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents lblUnfalldatum As Label
    Friend WithEvents lblDiagnose As Label
    Friend WithEvents txtDiagnose As TextBox
    Friend WithEvents lblGLNListe As Label
    Friend WithEvents txtGLN_Liste As TextBox
    Friend WithEvents btnDeleteUnfalldatum As Button
    Friend WithEvents btnDeleteKogudatum As Button
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents cbboxNrZuweiser As MyCombobox
    Friend WithEvents Label5 As Label
    Friend WithEvents grpglndiagnose As GroupBox
    Friend WithEvents lblGesetz As Label
    Friend WithEvents cbboxNrGesetz As MyCombobox
    Friend WithEvents DDTBehandlungsbeginn As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents txtBehandlungsgrund As TextBox
    Friend WithEvents lblBehandlungsgrund As Label
    Friend WithEvents Button1 As Button
    Friend WithEvents tsbtnGarantAnzeigen As ToolStripButton
    Friend WithEvents lblBehandlungsart As Label
    Friend WithEvents cbboxNrBehandlungsart As MyCombobox
    Friend WithEvents grpEmpfaenger As GroupBox
    Friend WithEvents btnSucheFirma As Button
    Friend WithEvents btnSuchePrivat As Button
    Friend WithEvents Label9 As Label
    Friend WithEvents txtSucheFirma As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents txtSuchePrivat As TextBox
    Friend WithEvents txtEmpfaenger As TextBox
    ''' <summary>
    ''' These two items live inside a ToolStrip's item collection, not directly in the UserControl's
    ''' Controls collection.
    ''' </summary>
    Friend WithEvents lblfakturanr As ToolStripLabel
    Friend WithEvents txtrgnummer As ToolStripTextBox
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents DDTRGDatum As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents lblRGDatum As Label
    Friend WithEvents lblahvnr As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents lblMailKommunikaton As Label
    Friend WithEvents txtProjekt As TextBox
    Friend WithEvents lblProjekt As Label
    Friend WithEvents GrpDateien As GroupBox
    ''' <summary>
    ''' A ListBox shows one entry per item in its Items collection.
    ''' </summary>
    Friend WithEvents lstdateien As ListBox
    Friend WithEvents ToolStrip2 As ToolStrip
    Friend WithEvents ToolStripButton1 As ToolStripButton
    Friend WithEvents ToolStripDropDownButton2 As ToolStripDropDownButton
    Friend WithEvents ToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents ToolStripButton2 As ToolStripButton
    Friend WithEvents ToolStripButton3 As ToolStripButton
    Friend WithEvents lblansprechperson As Label
    Friend WithEvents txtAnsprechpartner As TextBox
    Friend WithEvents lblunserereferenz As Label
    Friend WithEvents txtunserereferenz As TextBox
    Friend WithEvents chkOhneMwst As CheckBox
    Friend WithEvents cbboxNrVerguetungsart As MyCombobox

    ''' <summary>
    ''' Both helper references start as Nothing, so any member call on them before assignment throws
    ''' a NullReferenceException.
    ''' </summary>
    Private db As clsDB
    Private log As clsLog
    ''' <summary>
    ''' The Boolean flags below default to False until code sets them.
    ''' </summary>
    Private FormReadonly As Boolean
    ''' <summary>
    ''' The Integer fields default to 0, so a 0 here cannot be told apart from a number that was
    ''' never set.
    ''' </summary>
    Private m_behandlungsnr As Integer
    Private OnGetData As Boolean
    Private OnLoad As Boolean
    Private M_behandlungsstatus As Integer
    Private m_haschanges As Boolean
    Private m_patientnr As Integer
    Private NrAnsprechpartner As Integer
    ''' <summary>
    ''' An enum field defaults to the value 0, which is whichever Taxpunkttyp member has that value,
    ''' if any.
    ''' </summary>
    Private enumtaxpunkt As Globals.Taxpunkttyp

End Class
