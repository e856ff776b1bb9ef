''' <summary>
''' Formular-Sicherheit: die Zeilen der Tabelle sicherheit des angemeldeten Benutzers nennen Controls
''' und Menüpunkte eines Formulars, die ausgeblendet (unsichtbar) oder sonst gesperrt werden.
''' </summary>
Public Class DPMSecurity
    ''' <summary>
    ''' Only menu and toolbar items that this class itself hid or disabled are kept here, so
    ''' Reset_Mainmenu can undo exactly those; controls changed by Set_Form_Security are not
    ''' recorded.
    ''' </summary>
    Dim Ausgeblendet As New List(Of ToolStripItem), Gesperrt As New List(Of ToolStripItem)

    Public Sub Set_Form_Security(frm As Form)
        If frm Is Nothing Then Exit Sub
        Dim db As New clsDB
        ' Loads the active rows for the current user (@p1) and this form's Name (@p2); a form with
        ' no rows is left unchanged.
        db.Get_Tabledata("Sicherheit", "", "select * from sicherheit where aktiv=true and nrbenutzer=@p1 and formular=@p2", "", False, New Object() {ActUser, frm.Name})
        For Each r As DataRow In db.dsDaten.Tables(0).Rows
            ' One row can hit several objects, because names are compared case-insensitively over
            ' the whole tree, including context and drop-down menus.
            For Each o As Object In Find_Objects(frm, r("objekt").ToString)
                If r("unsichtbar") = True Then
                    ' An item is recorded only if it was Available before, so items that were
                    ' already hidden stay hidden after a reset.
                    If TypeOf o Is ToolStripItem AndAlso o.Available Then Ausgeblendet.Add(o)
                    o.Visible = False
                Else
                    ' Same rule for locking: only items that were enabled beforehand are
                    ' re-enabled later.
                    If TypeOf o Is ToolStripItem AndAlso o.Enabled Then Gesperrt.Add(o)
                    o.Enabled = False
                End If
            Next
        Next
        db.Dispose()
    End Sub

    ''' <summary>Zeigt die Menüpunkte wieder an und gibt sie frei, die Set_Form_Security ausgeblendet oder gesperrt hat.</summary>
    Public Sub Reset_Mainmenu(frm As Form)
        Ausgeblendet.ForEach(Sub(o) o.Visible = True)
        Gesperrt.ForEach(Sub(o) o.Enabled = True)
        ' Clearing makes a second reset do nothing until Set_Form_Security records new items.
        Ausgeblendet.Clear()
        Gesperrt.Clear()
    End Sub

    ''' <summary>Namen aller Controls und Menüpunkte eines Formulars, einer pro Zeile.</summary>
    Public Function List_Form_Controls(frm As Form) As String
        Dim sb As New System.Text.StringBuilder
        For Each o As Object In All_Objects(frm)
            If o.Name <> "" Then sb.AppendLine(o.Name)
        Next
        Return sb.ToString
    End Function

    Private Function Find_Objects(frm As Form, name As String) As List(Of Object)
        Return All_Objects(frm).Where(Function(o) String.Equals(o.Name, name, StringComparison.OrdinalIgnoreCase)).ToList
    End Function

    ''' <summary>
    ''' Depth-first walk in which each child control comes before its own descendants; a ToolStrip
    ''' is also a Control, so for one both branches run and it yields its items and its child
    ''' controls.
    ''' </summary>
    Private Function All_Objects(parent As Object) As List(Of Object)
        Dim liste As New List(Of Object)
        If TypeOf parent Is ToolStrip Then
            For Each item As ToolStripItem In CType(parent, ToolStrip).Items
                Add_Item(liste, item)
            Next
        End If
        If TypeOf parent Is Control Then
            For Each c As Control In CType(parent, Control).Controls
                liste.Add(c)
                liste.AddRange(All_Objects(c))
            Next
            If CType(parent, Control).ContextMenuStrip IsNot Nothing Then liste.AddRange(All_Objects(CType(parent, Control).ContextMenuStrip))
        End If
        Return liste
    End Function

    Private Sub Add_Item(liste As List(Of Object), item As ToolStripItem)
        liste.Add(item)
        If TypeOf item Is ToolStripDropDownItem Then
            For Each i As ToolStripItem In CType(item, ToolStripDropDownItem).DropDownItems
                Add_Item(liste, i)
            Next
        End If
    End Sub

End Class
