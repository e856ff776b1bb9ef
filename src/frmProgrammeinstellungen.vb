''' <summary>
''' Programm-Einstellungen, eine Registerkarte je Tabelle: Tarif (dentotar), Konto (konto),
''' Mailtexte (mailtexte), Allg. Einstellungen (dms_settings). Speichern schreibt alle zurück.
''' </summary>
Public Class frmProgrammeinstellungen
    ''' <summary>
    ''' Each table has its own clsDB, because Update_Data writes back that instance's dsDaten.
    ''' </summary>
    Dim dbTarif As New clsDB
    Dim dbKonto As New clsDB
    Dim dbMailtexte As New clsDB
    Dim dbAllgemein As New clsDB

    Private Sub frmProgrammeinstellungen_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        dbTarif.Get_Tabledata("dentotar", "order by leistungnrneu", "", "", False, Nothing)
        grdTarif.DataSource = dbTarif.dsDaten.Tables(0)
        dbKonto.Get_Tabledata("konto", "order by nrkonto", "", "", False, Nothing)
        grdKonto.DataSource = dbKonto.dsDaten.Tables(0)
        dbMailtexte.Get_Tabledata("mailtexte", "order by nrmailtext", "", "", False, Nothing)
        grdMailtexte.DataSource = dbMailtexte.dsDaten.Tables(0)
        dbAllgemein.Get_Tabledata("dms_settings", "order by nreintrag", "", "", False, Nothing)
        grdAllgemein.DataSource = dbAllgemein.dsDaten.Tables(0)
    End Sub

    Private Sub tsbtnSpeichern_Click(sender As Object, e As EventArgs) Handles tsbtnSpeichern.Click
        For Each grd As DataGridView In {grdTarif, grdKonto, grdMailtexte, grdAllgemein}
            grd.EndEdit()
            ' EndEdit finishes the cell, and EndCurrentEdit commits the pending row into the
            ' DataTable; without it the last edited row would stay out of the save.
            BindingContext(grd.DataSource).EndCurrentEdit()
        Next
        dbTarif.Update_Data()
        dbKonto.Update_Data()
        dbMailtexte.Update_Data()
        dbAllgemein.Update_Data()
    End Sub

End Class
