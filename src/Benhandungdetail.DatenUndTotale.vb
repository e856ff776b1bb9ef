' Loads a treatment record into the control's child controls and writes it back, matching each
' control to a column of db.dsDaten.Tables(0) by a type prefix plus the column name. It also fills
' the guarantor and contact-person lists and recalculates the totals. The shared db must hold the
' behandlu row before either mapping runs; Save_Data reloads that row itself before it writes.
' Recalc_Totale raises Totale_Berechnet, and this control handles that event by calling Save_Data,
' so every recalculation also stores txtcTotal. Globals.OnLoad stops both saving and recalculating
' while data is being loaded.
Imports DPM2016.Gewebetypen

Partial Public Class Benhandungdetail
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Each column is compared case-insensitively with the whole control name under each prefix:
    ''' TXT for raw text, TXTC for a two-decimal number, MTXT for fixed-point, CBBOX, DT, DDT and
    ''' CHK. For example, a text box named txtcTotal matches column "Total" through the TXTC branch
    ''' and shows 1234.5 as "1,234.50" (the separators depend on the current culture).
    ''' </summary>
    Sub get_data_for_control(ByRef ctl As Control, ByRef R As DataRow)
        Dim C As DataColumn
        Dim D As Double

        ' Only table 0 of the shared db is scanned, so the row's table must be loaded there before
        ' this is called.
        For Each C In db.dsDaten.Tables(0).Columns

            Try
                If UCase(ctl.Name) = "TXT" + UCase(C.ColumnName) Then ctl.Text = R.Item(C.ColumnName)
                If UCase(ctl.Name) = "TXTC" + UCase(C.ColumnName) Then
                    Try
                        ' D is a Double, so a DBNull or non-numeric value throws here and the
                        ' field shows "0.00" instead.
                        D = R.Item(C.ColumnName)
                        ctl.Text = D.ToString("N2")
                    Catch
                        ctl.Text = "0.00"
                    End Try
                End If
                If UCase(ctl.Name) = "MTXT" + UCase(C.ColumnName) Then
                    ctl.Text = CDbl(R.Item(C.ColumnName)).ToString("F")
                End If
                If UCase(ctl.Name) = "CBBOX" + UCase(C.ColumnName) Then
                    ' The cast to Object makes SelectedValue late-bound, so this works for any
                    ' combo type that exposes that property.
                    With CType(ctl, Object)
                        Try
                            .SelectedValue = R.Item(C.ColumnName)
                        Catch ex As Exception
                            MsgBox(ex.Message)
                            .selectedvalue = -1
                        End Try
                    End With
                End If
                If UCase(ctl.Name) = "DT" + UCase(C.ColumnName) Then
                    With CType(ctl, DateTimePicker)
                        Try
                            .Value = R.Item(C.ColumnName)
                        Catch ex As Exception
                            .Value = .MinDate
                        End Try
                    End With
                End If
                If UCase(ctl.Name) = "DDT" + UCase(C.ColumnName) Then
                    With CType(ctl, DevComponents.Editors.DateTimeAdv.DateTimeInput)
                        Try
                            .Value = R.Item(C.ColumnName)
                        Catch ex As Exception
                            ' DateTime.MinValue has a year below 1901, so save_controldata writes
                            ' it back as DBNull and an empty date stays empty after a round trip.
                            .Value = DateTime.MinValue
                        End Try
                    End With
                End If
                If UCase(ctl.Name) = "CHK" + UCase(C.ColumnName) Then
                    With CType(ctl, CheckBox)
                        Try
                            .Checked = R.Item(C.ColumnName)
                        Catch
                            .Checked = False
                        End Try
                    End With
                End If
            Catch ex As Exception
                MsgBox(ex.Message + " / " + ctl.Name + " / " + R.Item(C.ColumnName))
            End Try
        Next
        ' In project billing the project field mirrors Behandlungsgrund; Save_Data copies it back
        ' the other way before saving.
        If Applicationtype = ApplicationTypes.Projektabrechnung Then
            txtProjekt.Text = txtBehandlungsgrund.Text
        End If
    End Sub
    ''' <summary>
    ''' Keys above 49999 are read as company numbers from firma and also load that company's contact
    ''' persons. Lower keys are read from privat and must be marked as guarantor or legal
    ''' representative. Both queries alias the label as Name1, so the display member is the same in
    ''' both cases.
    ''' </summary>
    Sub Get_Garantdata(Key As Integer)
        Dim Gdb As clsDB = New clsDB
        Dim Dt As DataTable = New DataTable


        If Key > 49999 Then
            Gdb.Get_Tabledata("Firma", "", "Select nrfirma, name1 +', '+ort +' ('+ltrim(rtrim(str(nrfirma)))+')' as Name1 from firma where aktiv=1 and nrfirma=" + Key.ToString + " order by name1", "", False, Nothing)
        Else
            Gdb.Get_Tabledata("Privat", "", "Select nrprivat,name+' '+vorname+', '+plz+' '+ort +' ('+ltrim(rtrim(str(nrprivat)))+')' as Name1 from privat where nrprivat=" + Key.ToString + " and aktiv=1 and (garant=1 or gesvertreter=1) order by name, vorname", "", False, Nothing)

        End If
        ' The old binding is cleared before the new table is attached.
        cbboxNrGarant.DataSource = Nothing

        ' A copy is bound so the list keeps its data after Gdb is disposed.
        Dt = Gdb.dsDaten.Tables(0).Copy
        cbboxNrGarant.DataSource = Dt
        If Key > 49999 Then
            cbboxNrGarant.Displaymember = "name1"
            cbboxNrGarant.Valuemember = "nrfirma"
        Else
            cbboxNrGarant.Displaymember = "name1"
            cbboxNrGarant.Valuemember = "nrprivat"
        End If
        If Key > 49999 Then
            get_ansprechpartner(Key)
        End If
        Gdb.Dispose()
        ' Lets pending window messages, such as repaints after rebinding, run before returning.
        Application.DoEvents()
    End Sub
    Sub get_ansprechpartner(key As Integer)
        Try
            Dim Dt As DataTable = New DataTable
            ' A local clsDB, so the record being loaded in db.dsDaten stays in place.
            Dim db As New clsDB
            db.Get_Tabledata("FAAP", "", "Select nrfirmaap, Name from firmaap where nrfirma=" + key.ToString, "", False, Nothing)
            Me.cbboxNrAnsprechpartner.DataSource = Nothing
            Dt = db.dsDaten.Tables(0).Copy

            cbboxNrAnsprechpartner.DataSource = Dt
            cbboxNrAnsprechpartner.Displaymember = "Name"
            cbboxNrAnsprechpartner.Valuemember = "nrfirmaap"
            ' A value of 0 means no contact is stored. The selection is set only after binding,
            ' because changing the data source resets it.
            If NrAnsprechpartner <> 0 Then
                Me.cbboxNrAnsprechpartner.SelectedValue = NrAnsprechpartner
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Skipped while loading. In project billing the project-specific fields are first copied into
    ''' the generic columns (Behandlungsgrund, GLN_Liste, Fallnummer, Diagnose), because only those
    ''' columns are written by the name mapping.
    ''' </summary>
    Sub Save_Data()
        If Globals.OnLoad = True Then Exit Sub
        If Applicationtype = ApplicationTypes.Projektabrechnung Then
            txtBehandlungsgrund.Text = txtProjekt.Text
            txtGLN_Liste.Text = txtAnsprechpartner.Text
            txtFallnummer.Text = txtunserereferenz.Text
            ' The checkbox state is stored as its text form through implicit conversion.
            txtDiagnose.Text = chkOhneMwst.Checked

        End If

        ' Only status 1 or 4 is written; for any other status nothing reaches the database,
        ' although the project-field copy above has already happened.
        If Behandlungsstatus <> 1 And Behandlungsstatus <> 4 Then Exit Sub
        ' Reloads the current row into the shared db; Rows(0) requires that the treatment exists.
        db.Get_Tabledata("behandlu", " where nrbehandlung=" + Behandlungsnr.ToString, "", "", False, Nothing)
        Dim R As DataRow = db.dsDaten.Tables(0).Rows(0)
        Dim Ctl As Control
        For Each Ctl In Me.Controls
            ' Only top-level group controls are scanned, and save_controldata goes one level into
            ' each of them, so a field nested deeper is not saved.
            If UCase(Ctl.Name.Substring(0, 3)) = "GRP" Then
                save_controldata(R, Ctl)
            End If
        Next
        Try
            ' Set separately because the combo's name includes "Nr" while the column does not, so
            ' the name mapping never matches it. On failure the stored value is kept.
            R.Item("verguetungsart") = cbboxNrVerguetungsart.SelectedValue
        Catch
        End Try

        R.Item("Mutiert_am") = Now
        R.Item("mutierer") = ActUser
        ' The total is stored from the rounded text that Recalc_Totale put into txtcTotal.
        R.Item("total") = txtcTotal.Text
        db.Update_Data()
        HasChanges = False
    End Sub
    ''' <summary>
    ''' The reverse of get_data_for_control, limited to the direct children of one group. TXTC
    ''' fields are not written back here; the total is stored separately by Save_Data.
    ''' </summary>
    Sub save_controldata(ByVal r As DataRow, ByVal ictl As Control)
        Dim C As DataColumn
        Dim Ctl As Control

        For Each C In db.dsDaten.Tables(0).Columns
            For Each Ctl In ictl.Controls
                If UCase(Ctl.Name) = "TXT" + UCase(c.ColumnName) Then
                    ' These timestamp text boxes are left alone; Save_Data sets Mutiert_am itself.
                    If UCase(Ctl.Name) <> "TXTMUTIERT_AM" And UCase(Ctl.Name) <> "TXTERSTLLT_AM" Then
                        r.Item(c.ColumnName) = ctl.Text
                    End If
                End If
                If UCase(Ctl.Name) = "MTXT" + UCase(C.ColumnName) Then
                    r.Item(c.ColumnName) = ctl.Text
                End If
                If UCase(ctl.Name) = "CBBOX" + UCase(C.ColumnName) Then
                    With CType(ctl, Object)
                        Try
                            r.Item(c.ColumnName) = .selectedvalue
                        Catch ex As Exception
                            ' If reading SelectedValue fails, 0 is stored.
                            r.Item(c.ColumnName) = 0
                        End Try

                    End With
                End If
                If UCase(ctl.Name) = "DT" + UCase(C.ColumnName) Then
                    With CType(ctl, DateTimePicker)
                        r.Item(c.ColumnName) = .Value
                    End With
                End If
                If UCase(ctl.Name) = "CHK" + UCase(C.ColumnName) Then
                    With CType(ctl, CheckBox)
                        r.Item(c.ColumnName) = .Checked
                    End With
                End If
                If UCase(ctl.Name) = "DDT" + UCase(C.ColumnName) Then
                    With CType(ctl, DevComponents.Editors.DateTimeAdv.DateTimeInput)
                        ' Years before 1901 count as "no date" and are stored as DBNull; this
                        ' matches the MinValue fallback used when loading.
                        If .Value.Year < 1901 Then
                            r.Item(c.ColumnName) = System.DBNull.Value
                        Else
                            r.Item(c.ColumnName) = .Value
                        End If
                    End With

                End If
            Next
        Next

    End Sub
    ''' <summary>
    ''' Only in project billing: lists the file references stored for this treatment.
    ''' </summary>
    Sub chk_dateien()
        Dim Dbs As clsDB
        Dim R As DataRow
        If Applicationtype = ApplicationTypes.Projektabrechnung Then
            Dbs = New clsDB
            Me.lstdateien.Items.Clear()
            Dbs.Get_Tabledata("Dateien", "", "Select * from Behandlungsdateien where nrbehandlung=" + Me.Behandlungsnr.ToString, "", False, Nothing)
            For Each R In Dbs.dsDaten.Tables(0).Rows
                lstdateien.Items.Add(R("dateiverweis"))
            Next
        End If
    End Sub
    ''' <summary>
    ''' Configures each master-data combo with a source query, table alias, table name and
    ''' display/value members. Several combos get no query here and rely on their other settings.
    ''' </summary>
    Sub Get_Stammdaten()

        cbboxnrbehandler.Dataselection = db.Get_SQL(2)
        cbboxnrbehandler.TableAlias = "Behandler_BH"
        cbboxnrbehandler.Table = "Behandler"
        cbboxnrbehandler.Displaymember = "Name"
        cbboxnrbehandler.Valuemember = "nrprivat"
        cbboxNrZuweiser.Dataselection = db.Get_SQL(32)
        cbboxNrZuweiser.TableAlias = "Zuweiser"
        cbboxNrZuweiser.Table = "Behandler"
        cbboxNrZuweiser.Displaymember = "Name"
        cbboxNrZuweiser.Valuemember = "nrprivat"
        cbboxNrGesetz.Dataselection = db.Get_SQL(33)
        cbboxNrGesetz.TableAlias = "Gesetz"
        cbboxNrGesetz.Table = "Gesetz"
        cbboxNrGesetz.Displaymember = "Gesetz"
        cbboxNrGesetz.Valuemember = "nrgesetz"
        cbboxNrBehandlungsart.Dataselection = "Select * from Behandlungsart"
        cbboxNrBehandlungsart.TableAlias = "Behandlungsart"
        cbboxNrBehandlungsart.Table = "Behandlungsart"
        cbboxNrBehandlungsart.Displaymember = "Behandlungsart"
        cbboxNrBehandlungsart.Valuemember = "NrBehandlungsart"

        cbboxNRESTyp.Dataselection = "Select * FROM ESTYP WHERE AKTIV=1"
        cbboxNRESTyp.TableAlias = "ESTYP_BH"
        cbboxNRESTyp.Table = "ESTyp"
        cbboxNRESTyp.Displaymember = "estyp"
        cbboxNRESTyp.Valuemember = "nrestyp"
        cbboxNRRGtyp.TableAlias = "RGTYP_BH"
        cbboxNRRGtyp.Table = "RGTyp"
        cbboxNRRGtyp.Displaymember = "bezd"
        cbboxNRRGtyp.Valuemember = "nrrgtyp"
        cbboxNrAbrechnungstyp.TableAlias = "AbrTyp_BH"
        cbboxNrAbrechnungstyp.Table = "Abrtyp"
        cbboxNrAbrechnungstyp.Displaymember = "bezd"
        cbboxNrAbrechnungstyp.Valuemember = "nrabrechnungstyp"
        cbboxNrAnsatz.Table = "Ansatz"
        cbboxNrAnsatz.Displaymember = "Funktionsbezeichnung"
        cbboxNrAnsatz.Valuemember = "NRAnsatz"
        cbboxNrtaxpunkt.Table = "Taxpunkt"
        cbboxNrtaxpunkt.Displaymember = "Bezd"
        cbboxNrtaxpunkt.Valuemember = "nrtaxpunkt"
        cbboxrgtext.Dataselection = db.Get_SQL(21)
        cbboxrgtext.TableAlias = "Rechnungstext"
        cbboxrgtext.Table = "Rechtext"
        cbboxrgtext.Displaymember = "Textd"
        cbboxrgtext.Valuemember = "Nrrechnungstext"
        cbboxNrVerguetungsart.Dataselection = "Select * from verguetungsart where aktiv=1 order by nreintrag"
        cbboxNrVerguetungsart.TableAlias = "Verguetungsart"
        cbboxNrVerguetungsart.Table = "Verguetungsart"
        cbboxNrVerguetungsart.Displaymember = "Verguetungsart"
        cbboxNrVerguetungsart.Valuemember = "Nreintrag"
        Dim Sdb As clsDB = New clsDB
        Try
            ' The AHV number label is left empty if the lookup fails.
            lblahvnr.Text = Sdb.Get_Datavalue("Select ahvnr from privat where nrprivat=" + Patientnr.ToString, "")
        Catch
            lblahvnr.Text = ""
        End Try
        Sdb.Dispose()
    End Sub
    ''' <summary>
    ''' Sums active advance payments, then adds the instalment surcharge only when txtAnzahlraten is
    ''' above zero. It sums the active services and their discountable share, subtracts the advance
    ''' payments and applies the discount to the result, then adds the surcharge. Example: services
    ''' 1000 of which 400 are discountable, advance 200, discount 10%, no global discount and option
    ''' 10000 not "TRUE": 800 - 400/100*10 = 760, discount shown as -40, and with a surcharge of 15
    ''' the total is 775.
    ''' </summary>
    Sub Recalc_Totale()
        If Globals.OnLoad = True Then Exit Sub

        Dim Vzbetrag As Double = 0
        Dim dblbt As Double
        Dim CDb As clsDB
        Dim c_Behandlungstotal As Double
        Dim c_rabattbetrag As Double
        Dim R As DataRow
        CDb = New clsDB
        CDb.Get_Tabledata("Zahlung", "where aktiv=1 And vorauszahlung=1 And nrbehandlung=" + Behandlungsnr.ToString, "", "", False, Nothing)
        For Each R In CDb.dsDaten.Tables(0).Rows
            Vzbetrag = Vzbetrag + R("Betrag")
        Next
        CDb.Dispose()
        Try
            If CDbl(txtAnzahlraten.Text) > 0 Then
                dblbt = CDbl(Me.mtxtRatenzuschlag.Text)
            Else
                dblbt = 0
            End If
        Catch ex As Exception
            dblbt = 0
        End Try
        Dim Bdb As clsDB = New clsDB
        If Applicationtype = ApplicationTypes.Projektabrechnung Then
            Bdb.Get_Tabledata("View_Leistungen", "where nrbehandlung=" + Me.Behandlungsnr.ToString + " And aktiv=1", "", "", False, Nothing)
        Else
            Bdb.Get_Tabledata("Leistung", "where nrbehandlung=" + Me.Behandlungsnr.ToString + " And aktiv=1", "", "", False, Nothing)
        End If
        For Each R In Bdb.dsDaten.Tables(0).Rows
            If Applicationtype = ApplicationTypes.Projektabrechnung Then
                ' In project billing a row is discountable when its rabatt flag is set; otherwise
                ' it is discountable when its SSO_Nummer starts with 4 or 9.
                If R.Item("rabatt") = True Then
                    c_rabattbetrag = c_rabattbetrag + R.Item("total")
                End If
                c_Behandlungstotal = c_Behandlungstotal + R.Item("Total")
            Else

                If R.Item("aktiv") = True Then
                    If R.Item("SSO_Nummer").ToString.StartsWith("4") Then
                        c_rabattbetrag = c_rabattbetrag + R.Item("total")
                    End If
                    If R.Item("SSO_Nummer").ToString.StartsWith("9") Then
                        c_rabattbetrag = c_rabattbetrag + R.Item("total")
                    End If
                    c_Behandlungstotal = c_Behandlungstotal + R.Item("Total")
                End If
            End If
        Next
        ' Passing the sum through the N2 text and parsing it back at 321 rounds it to two decimals
        ' before the later steps use it.
        txtcBehandlungstotal.Text = c_Behandlungstotal.ToString("N2")
        c_Behandlungstotal = 0
        Bdb.Dispose()
        c_Behandlungstotal = c_Behandlungstotal + CDbl(txtcBehandlungstotal.Text)
        txtcRatenzuschlat.Text = Round5(dblbt.ToString()).ToString()

        c_Behandlungstotal = c_Behandlungstotal - Vzbetrag
        txtcVorauszahlungen.Text = Round5(Vzbetrag.ToString()).ToString()

        Try
            Dim LAbrechnungstotal As Double = c_Behandlungstotal
            ' A global discount applies the rate to the whole amount after advance payments. With
            ' the numbers above it gives (100-10)*800/100 = 720, a discount of 80.
            If Me.chkRabattGesamt.Checked = True Then
                c_Behandlungstotal = (100 - CDbl(mtxtRabatt.Text)) * c_Behandlungstotal / 100
            Else
                ' Option 10000 set to "TRUE" recomputes the discountable share. Outside project
                ' billing only rows with absolut=0 count; in project billing the query is the same
                ' as the first one.
                Dim Value As String = db.Get_Option(10000, True)
                If UCase(Value) <> "TRUE" Then
                    c_Behandlungstotal = LAbrechnungstotal - (c_rabattbetrag / 100) * CDbl(mtxtRabatt.Text)
                Else
                    Dim lbdb As clsDB = New clsDB
                    Dim l_rabattbetrag As Double
                    If Applicationtype = ApplicationTypes.Projektabrechnung Then
                        lbdb.Get_Tabledata("View_Leistungen", "where nrbehandlung=" + Me.Behandlungsnr.ToString + " And aktiv=1", "", "", False, Nothing)
                    Else
                        lbdb.Get_Tabledata("Leistung", "where absolut=0 and nrbehandlung=" + Me.Behandlungsnr.ToString + " And aktiv=1", "", "", False, Nothing)
                    End If
                    For Each R In lbdb.dsDaten.Tables(0).Rows
                        If Applicationtype = ApplicationTypes.Projektabrechnung Then
                            If R.Item("rabatt") = True Then

                                l_rabattbetrag = l_rabattbetrag + R.Item("total")
                            End If
                        Else

                            If R.Item("aktiv") = True Then
                                If R.Item("SSO_Nummer").ToString.StartsWith("4") Then
                                    l_rabattbetrag = l_rabattbetrag + R.Item("total")
                                End If
                                If R.Item("SSO_Nummer").ToString.StartsWith("9") Then
                                    l_rabattbetrag = l_rabattbetrag + R.Item("total")
                                End If
                            End If
                        End If
                    Next
                    lbdb.Dispose()

                    c_Behandlungstotal = LAbrechnungstotal - (l_rabattbetrag / 100) * CDbl(mtxtRabatt.Text)
                End If

            End If
            ' The discount is the reduction from LAbrechnungstotal and is shown as a negative
            ' amount, for example 800 - 760 = 40 shown as -40.
            txtcRabatt.Text = ((LAbrechnungstotal - c_Behandlungstotal) * -1).ToString
            txtcRabatt.Text = Round5(txtcRabatt.Text)


        Catch ex As Exception
            ' Any failure in the discount step, such as a non-numeric discount rate, leaves the
            ' total without discount before the surcharge is added.
            txtcRabatt.Text = "0"
        End Try


        c_Behandlungstotal = c_Behandlungstotal + dblbt
        txtcTotal.Text = Round5(c_Behandlungstotal.ToString()).ToString()
        ' This control handles Totale_Berechnet itself by calling Save_Data for a matching
        ' treatment number.
        evh.Fire_Totale_Berechnet(Behandlungsnr)
        Try
            ' Setting txtcTotal at 379 already raises Total_Berechnet through TextChanged when the
            ' text changes; this raises it also when the text stays the same.
            evh.Fire_Total_Berechnet(Behandlungsnr, CDbl(txtcTotal.Text))
        Catch
        End Try

    End Sub
    ''' <summary>
    ''' Recalc_Totale runs for every treatment number and rebuilds txtcBehandlungstotal from the
    ''' database anyway.
    ''' </summary>
    Private Sub evh_Leistung_Changed(ByVal Behandlungsnummer As Integer, ByVal total As Double) Handles evh.Leistung_Changed
        If Behandlungsnr = Behandlungsnummer Then txtcBehandlungstotal.Text = total.ToString("N2")
        Recalc_Totale()
    End Sub
    ''' <summary>
    ''' A patient save also saves this treatment's data if it belongs to that patient.
    ''' </summary>
    Private Sub evh_PatSaved(ByVal Nr As Integer) Handles evh.PatSaved
        If Patientnr = Nr Then Save_Data()
    End Sub
    Private Sub evh_Totale_Berechnet(ByVal behandlungsnummer As Integer) Handles evh.Totale_Berechnet
        If Behandlungsnr = behandlungsnummer Then
            If Globals.OnLoad = True Then Exit Sub
            Save_Data()
        End If
    End Sub
    Private Sub txtcTotal_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtcTotal.TextChanged
        Try
            evh.Fire_Total_Berechnet(Behandlungsnr, CDbl(txtcTotal.Text))
        Catch

        End Try
    End Sub

    ''' <summary>
    ''' Sets the billing type to the default stored for the chosen invoice type in the rgtyp table.
    ''' The guards at 409-410 keep loading from overwriting the stored billing type.
    ''' </summary>
    Private Sub cbboxNRRGtyp_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbboxNRRGtyp.SelectedIndexChanged
        If Globals.OnLoad = True Then Exit Sub
        If OnGetData = True Then Exit Sub
        Try
            For Each R As DataRow In IntTables.Inttables.Tables("rgtyp").Rows
                If R.Item("nrrgtyp") = cbboxNRRGtyp.SelectedValue Then
                    cbboxNrAbrechnungstyp.SelectedValue = R.Item("nrabrechnungstyp")
                End If
            Next
        Catch
        End Try

    End Sub
    ''' <summary>
    ''' A changed billing type goes on to refresh the tax-point list, except while loading.
    ''' </summary>
    Private Sub cbboxNrAbrechnungstyp_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbboxNrAbrechnungstyp.SelectedIndexChanged
        If Globals.OnLoad = True Then Exit Sub
        If OnGetData = True Then Exit Sub
        Update_cbboxnrtaxpunkt()

    End Sub


End Class
