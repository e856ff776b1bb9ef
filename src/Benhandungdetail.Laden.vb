' Loads one treatment record into this user control and tracks whether the user edits it
' afterwards. Setting Behandlungsnr to a non-zero number runs Get_Stammdaten, then Get_Data, then
' Recalc_Totale, with OnLoad, OnGetData and Globals.OnLoad raised while loading. In
' project-billing mode it also rearranges and relabels the layout. Get_Data reads the row, fills
' the child controls through Get_Data_Controls and resolves the invoice and mail details. It then
' attaches change handlers once through AddChanges and clears HasChanges, so only later edits set
' the flag that Check_Changes asks about.
Imports System.ComponentModel
Imports DPM.PropertyGridEx
Imports MsgReader
Imports QRCoder
Imports Syncfusion.DocIO.DLS
Imports Syncfusion.DocToPDFConverter
Imports Syncfusion.Pdf
Partial Public Class Benhandungdetail
    Inherits System.Windows.Forms.UserControl

    Private WithEvents evh As Generic_Event_Handler

    Public Property Behandlungsnr() As Integer
        Get
            Return m_behandlungsnr
        End Get
        Set(ByVal value As Integer)
            m_behandlungsnr = value
            ' A value of 0 only stores the number; nothing is loaded, cleared or reset.
            If value <> 0 Then
                OnLoad = True
                Globals.OnLoad = True
                Get_Stammdaten()
                Globals.OnLoad = True
                OnGetData = True
                Get_Data()
                OnGetData = False
                Globals.OnLoad = False
                OnLoad = False
                ' Cleared only after all flags are lowered, so whatever the loading steps set does
                ' not count as an edit; Recalc_Totale then runs with the flags down.
                HasChanges = False
                Globals.OnLoad = False
                Recalc_Totale()
                ' The block itself makes lblProjekt visible and grows GrpPatient by 20, so this
                ' guard stops a second record load from shifting and resizing the controls again.
                If Applicationtype = ApplicationTypes.Projektabrechnung And lblProjekt.Visible = False And GrpPatient.Height < 100 Then
                    GrpGaramt.Visible = False
                    grpglndiagnose.Visible = False

                    GrpDateien.Visible = True
                    grpBehandlungsdaten.Text = "Projektdaten"
                    lblRGStellung.Text = "Anfrage vom"
                    Label2.Text = "Offert-Betrag"
                    lblBehandlungstotal.Text = "Leistungstotal"
                    Label7.Text = "Verantw."
                    grpEmpfaenger.Left = GrpGaramt.Left
                    GrpRechnungstext.Left = grpEmpfaenger.Left
                    GrpRechnungstext.Top = grpEmpfaenger.Top + grpEmpfaenger.Height
                    GrpPatient.Text = "Verantwortung / Rechnungsart"
                    ' These groups and controls move down by 20 pixels, the same amount GrpPatient
                    ' grows, which leaves room for the newly shown lblProjekt and txtProjekt row.
                    grpZusammenfassugn.Top = grpZusammenfassugn.Top + 20
                    GrpRaten.Top = GrpRaten.Top + 20
                    grpBehandlungsdaten.Top = grpBehandlungsdaten.Top + 20
                    GrpPatient.Height += 20
                    Label7.Top = Label7.Top + 20
                    cbboxnrbehandler.Top = cbboxnrbehandler.Top + 20
                    Label6.Top = Label6.Top + 20
                    cbboxNRESTyp.Top = cbboxNRESTyp.Top + 20
                    lblProjekt.Visible = True
                    txtProjekt.Visible = True
                    lblTaxpunkte.Visible = False
                    cbboxNrtaxpunkt.Visible = False
                    chkAndrucken_Taxpunkte.Text = "Betrag andrucken"

                    ' grpEmpfaenger is hidden only after its position was copied, so
                    ' GrpRechnungstext takes its place and GrpDateien is stacked directly below
                    ' with the same left edge and width.
                    grpEmpfaenger.Visible = False
                    GrpRechnungstext.Top = grpEmpfaenger.Top
                    GrpDateien.Top = GrpRechnungstext.Top + GrpRechnungstext.Height
                    GrpDateien.Left = GrpRechnungstext.Left
                    GrpDateien.Width = GrpRechnungstext.Width
                    txtAnsprechpartner.Visible = True
                    lblansprechperson.Visible = True
                    lblunserereferenz.Visible = True
                    txtunserereferenz.Visible = True
                    If db.Get_Option(8000, True) = "True" Then
                        GrpGaramt.Visible = False
                    End If
                    lblRechnungstyp.Visible = False
                    lblAbrechnungstyp.Visible = False
                    lblAnsatz.Visible = False
                    lblFrankenwert.Visible = False
                    lblTaxpunkte.Visible = False
                    cbboxNRRGtyp.Visible = False
                    cbboxNrAbrechnungstyp.Visible = False
                    cbboxNrAnsatz.Visible = False
                    mtxtTaxpunktwert.Visible = False
                    cbboxNrtaxpunkt.Visible = False
                    ' With the billing type, tariff and point value controls hidden, the discount
                    ' and option controls move up into their rows; chkRabattGesamt ends on the row
                    ' of lblAbrechnungstyp because that assignment comes later.
                    lblRabattwert.Top = lblRechnungstyp.Top
                    chkRabattGesamt.Top = lblRechnungstyp.Top
                    mtxtRabatt.Top = lblRechnungstyp.Top
                    chkRabattGesamt.Top = lblAbrechnungstyp.Top
                    chkMitdatum.Top = lblAnsatz.Top
                    chkAndrucken_Taxpunkte.Top = chkRabattGesamt.Top
                    grpAbrechnung.Height = GrpPatient.Height
                    grpAbrechnung.Width = GrpRechnungstext.Width
                    GrpRechnungstext.Top = grpBehandlungsdaten.Top
                    GrpRechnungstext.Height = GrpRechnungstext.Height * 2
                    chkOhneMwst.Visible = True
                    chkOhneMwst.Top = chkMitdatum.Top
                End If

            End If
        End Set
    End Property
    Public Property Behandlungsstatus As Integer
        Get
            Return M_behandlungsstatus
        End Get
        Set(ByVal Behandlungsstatus As Integer)
            ' Every assignment, including the one at the start of Get_Data, calls
            ' Enable_Disable_fields(False) again, so the fields' state follows the status each
            ' time.
            M_behandlungsstatus = Behandlungsstatus
            Enable_Disable_fields(False)

        End Set
    End Property


    Public Property HasChanges() As Boolean
        Get
            Return m_haschanges
        End Get
        Set(ByVal value As Boolean)
            m_haschanges = value
        End Set
    End Property


    Public Property Patientnr As Integer
        Get
            Return m_patientnr
        End Get
        Set(ByVal Patientnr As Integer)
            m_patientnr = Patientnr
        End Set
    End Property

    ''' <summary>
    ''' Returns True when the caller may go on: at once for a read-only form or when nothing
    ''' changed. Yes saves and returns True, No drops the changes by clearing the flag, and any
    ''' other dialog result returns False.
    ''' </summary>
    Public Function Check_Changes() As Boolean
        If FormReadonly Then
            Return True
        End If
        If HasChanges Then

            Select Case MsgBox("Daten wurden verändert. Wollen Sie die Änderungen speichern", MsgBoxStyle.Question Or MsgBoxStyle.YesNo)
                Case MsgBoxResult.Yes
                    Save_Data()
                    Return True
                Case MsgBoxResult.Cancel
                    Return False
                Case MsgBoxResult.No
                    HasChanges = False
                    Return True
            End Select
            Return False

        End If
        Return True
    End Function


    ''' <summary>
    ''' This walks every control of the panel; the key "*" matches every named control. It is called
    ''' at the end of Get_Data, after the fields are filled, so loading a record does not count as
    ''' an edit. The handlers are attached at the first load only, so they do not pile up.
    ''' </summary>
    Private Sub AddChanges(ByVal Container As System.Windows.Forms.Control)
        ' A Static local in an instance method keeps its value per instance between calls. The
        ' walk always starts at Me, whatever container is passed.
        Static angemeldet As Boolean
        If angemeldet Then Exit Sub
        angemeldet = True
        Dim glist As New List(Of System.Windows.Forms.Control)
        GetControl(Me, "*", glist, False)

        For Each ictl As System.Windows.Forms.Control In glist
            Dim ict As System.Windows.Forms.TextBox
            ' MaskedTextBox and RichTextBox derive from TextBoxBase, not TextBox, so each needs
            ' its own branch to get a TextChanged handler.
            If TypeOf ictl Is System.Windows.Forms.TextBox Then
                ict = ictl
                AddHandler ict.TextChanged, AddressOf ChangesMade
            End If
            If TypeOf ictl Is System.Windows.Forms.MaskedTextBox Then
                Dim ct As System.Windows.Forms.MaskedTextBox = ictl
                AddHandler ct.TextChanged, AddressOf ChangesMade
            End If
            If TypeOf ictl Is System.Windows.Forms.ComboBox Then
                Dim ct As System.Windows.Forms.ComboBox = ictl
                AddHandler ct.SelectedValueChanged, AddressOf ChangesMade
            End If
            If TypeOf ictl Is System.Windows.Forms.RichTextBox Then
                Dim ct As System.Windows.Forms.RichTextBox = ictl
                AddHandler ct.TextChanged, AddressOf ChangesMade
            End If
            If TypeOf ictl Is System.Windows.Forms.CheckBox Then
                Dim ct As System.Windows.Forms.CheckBox = ictl
                ' Toggling cboxNurAktive is not treated as an edit of the record.
                If ictl.Name <> "cboxNurAktive" Then
                    AddHandler ct.CheckedChanged, AddressOf ChangesMade
                End If
            End If
            If TypeOf ictl Is System.Windows.Forms.DateTimePicker Then
                Dim myct As System.Windows.Forms.DateTimePicker = ictl
                AddHandler myct.ValueChanged, AddressOf ChangesMade
            End If
            If TypeOf ictl Is DevComponents.Editors.DateTimeAdv.DateTimeInput Then
                Dim myct As DevComponents.Editors.DateTimeAdv.DateTimeInput = ictl
                AddHandler myct.ValueChanged, AddressOf ChangesMade
            End If
            If TypeOf ictl Is System.Windows.Forms.CheckedListBox Then
                Dim ct As System.Windows.Forms.CheckedListBox = ictl
                ' ItemCheck has its own event-args type, so it needs a handler with a matching
                ' signature.
                AddHandler ct.ItemCheck, AddressOf CheckedListBoxChange
            End If
        Next
    End Sub

    ''' <summary>
    ''' Any attached control event marks the record as changed, including one raised while fields
    ''' are filled on a later load.
    ''' </summary>
    Private Sub ChangesMade(ByVal sender As Object, ByVal e As System.EventArgs)
        HasChanges = True
        Dim t As Type = sender.GetType
        If t.Name = "MaskedTextBox" Then
            Dim mtb As MaskedTextBox = sender
            ' Writing the blank mask pattern raises TextChanged again, but the text no longer
            ' matches, so the handler does not loop.
            If mtb.Text = "01.01.1900" Then
                mtb.Text = "  .  .    "
            End If
        End If


    End Sub

    Private Sub CheckedListBoxChange(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs)
        HasChanges = True


    End Sub

    ''' <summary>
    ''' Recursive, case-insensitive search that appends matches to L. A null key matches every
    ''' control. A key "*x" matches names ending in x, "x*" matches names starting with x, and any
    ''' other key must equal the whole name. Example: "cbbox*" against "cbboxNRESTyp" compares
    ''' "cbbox" with its first five characters and matches. With "*", the compared suffix is empty,
    ''' so every control with a non-empty name matches.
    ''' </summary>
    Private Function GetControl(ByVal BaseControl As System.Windows.Forms.Control, ByVal Key As String, ByRef L As List(Of System.Windows.Forms.Control), Optional ByVal ReturnAtFirstElement As Boolean = False) As Boolean
        If L Is Nothing Then
            L = New List(Of System.Windows.Forms.Control)
        End If
        Dim fnd As Boolean
        Dim comp As Boolean = False
        If Key IsNot Nothing Then
            Key = Key.ToLower
        End If
        If BaseControl.HasChildren Then
            For Each ict As System.Windows.Forms.Control In BaseControl.Controls
                fnd = False
                If Key Is Nothing Then
                    fnd = True
                Else
                    ' Names shorter than the key are skipped, which also keeps the Substring calls
                    ' inside the name.
                    If ict.Name.Length >= Key.Length Then
                        Key = Key.ToLower
                        If Key.StartsWith("*") Then
                            ' Ende
                            If Key.Substring(1) = ict.Name.ToLower.Substring(ict.Name.Length - (Key.Length - 1), Key.Length - 1) Then
                                fnd = True
                            End If
                        ElseIf Key.EndsWith("*") Then
                            ' Start
                            If Key.Substring(0, Key.Length - 1) = ict.Name.ToLower.Substring(0, Key.Length - 1) Then
                                fnd = True
                            End If
                        Else
                            If Key = ict.Name.ToLower Then
                                fnd = True
                            End If
                        End If
                    End If

                End If
                If fnd Then
                    L.Add(ict)
                    If ReturnAtFirstElement = True Then
                        comp = True
                    End If
                End If
                ' Children of a matched control are searched as well. After the first match with
                ' ReturnAtFirstElement, later siblings are still tested but not descended into.
                ' The recursive call passes False, so the flag acts only at the top level.
                If comp = False Then
                    GetControl(ict, Key, L, False)
                End If
            Next

        End If
        ' True whenever L is non-empty, including controls that were already in the list passed
        ' in.
        If L.Count - 1 > -1 Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Sub Get_Data()

        ' Rows(0) below assumes the query found the record; an empty result throws there.
        db.Get_Tabledata("behandlu", " where nrbehandlung=" & Behandlungsnr.ToString, "", "", False, Nothing)
        Dim r As DataRow = db.dsDaten.Tables(0).Rows(0)
        Behandlungsstatus = r("status")
        Try
            NrAnsprechpartner = r("nrAnsprechpartner")
        Catch
            NrAnsprechpartner = 0
        End Try

        Try
            ' A missing or unmatched value leaves the combo with no selection (-1).
            cbboxNrVerguetungsart.SelectedValue = r("Verguetungsart")
        Catch ex As Exception
            cbboxNrVerguetungsart.SelectedValue = -1
        End Try
        Get_Data_Controls(Me, r)

        Update_cbboxnrtaxpunkt()
        Try
            ' Guarantor details are loaded only for a positive number; any error there is ignored.
            If r("nrgarant") > 0 Then
                Get_Garantdata(r("nrgarant"))
            End If
        Catch ex As Exception

        End Try
        Try

            ' Status 3 shows the invoice number and date in the toolbar. Any failure here,
            ' including no matching invoice row, hides them; the number is empty without invoice.
            txtrgnummer.Text = ""
            If db.dsDaten.Tables(0).Rows(0).Item("Status") = 3 Then

                lblfakturanr.Visible = True
                txtrgnummer.Visible = True
                Dim dp As New clsDB

                ' Only the main invoice counts: a row whose nrfaktura equals nrhauptfaktura and
                ' whose status is not 9. It is queried through its own clsDB instance.
                dp.Get_Tabledata("Faktua", "", "Select nrfaktura, datum From faktura where nrbehandlung=" & db.dsDaten.Tables(0).Rows(0).Item("nrbehandlung").ToString & " and status<>9 and nrfaktura=nrhauptfaktura", "", False, Nothing)
                Dim d As Date = dp.dsDaten.Tables(0).Rows(0).Item(1)
                txtrgnummer.Text = dp.dsDaten.Tables(0).Rows(0).Item(0).ToString & " / " & d.ToString("dd.MM.yyyy")

                dp.Dispose()
            Else
                lblfakturanr.Visible = False
                txtrgnummer.Visible = False

            End If
        Catch
            lblfakturanr.Visible = False
            txtrgnummer.Visible = False
        End Try

        Try
            ' The mail marker follows the guarantor when there is one, otherwise the patient.
            If r("nrgarant") > 0 Then
                check_mailversand(r("nrgarant"))
            Else
                check_mailversand(r("nrpatient"))
            End If

        Catch

        End Try
        If Applicationtype = ApplicationTypes.Projektabrechnung Then
            Try

                ' In project mode these fields reuse columns already loaded into other text boxes;
                ' the no-VAT box is checked only when the diagnosis text is exactly "True".
                txtAnsprechpartner.Text = txtGLN_Liste.Text
                txtunserereferenz.Text = txtFallnummer.Text
                chkOhneMwst.Checked = txtDiagnose.Text = "True"
            Catch ex As Exception
                txtAnsprechpartner.Text = ""
                txtunserereferenz.Text = ""
                chkOhneMwst.Checked = False

            End Try
        End If
        chk_dateien()
        ' Handlers are attached after filling, so the first load raises no change. On later loads
        ' they already exist and fire during filling, which is why the flag is cleared next.
        AddChanges(Me)
        HasChanges = False


    End Sub
    ''' <summary>
    ''' The label is hidden first so the marker of a previous record does not remain. Keys above
    ''' 49999 are read from firma, others from privat: 50000 goes to firma, 49999 to privat.
    ''' </summary>
    Sub check_mailversand(key As Integer)
        lblMailKommunikaton.Visible = False
        Dim dbAdresse As New clsDB
        If key > 49999 Then
            dbAdresse.Get_Tabledata("firma", " where nrfirma=" & key.ToString, "", "", False, Nothing)
        Else
            dbAdresse.Get_Tabledata("privat", " where nrprivat=" & key.ToString, "", "", False, Nothing)

        End If

        If dbAdresse.dsDaten.Tables(0).Rows(0).Item("Mail_Kommunikation") = True Then
            lblMailKommunikaton.Visible = True
        End If
        If Applicationtype = ApplicationTypes.Projektabrechnung Then
            ' Project mode never shows the marker, whatever the address says.
            lblMailKommunikaton.Visible = False
        End If
        dbAdresse.Dispose()

    End Sub

    Public Sub Get_Data_Controls(ByVal ictl As System.Windows.Forms.Control, ByRef R As DataRow)
        For Each cctl As System.Windows.Forms.Control In ictl.Controls


            ' Controls without children, and controls whose name starts with "CBBOX" and that have
            ' exactly one child, are filled directly; every other control is treated as a
            ' container and searched recursively. Example: a group with five children is descended
            ' into, while a cbbox control with one child is passed to get_data_for_control.
            If cctl.Controls.Count = 0 Or (cctl.Controls.Count = 1 And Strings.Left(UCase(cctl.Name), 5) = "CBBOX") Then
                get_data_for_control(cctl, R)
            Else
                Get_Data_Controls(cctl, R)
            End If
        Next
    End Sub
End Class
