''' <summary>
''' Interne Tabellen: Nachschlagetabellen, die MyCombobox einmal pro Programmlauf lädt
''' (Inttables), und die Ortsliste.
''' </summary>
Public Module IntTables
    Public Inttables As New DataSet
    Public orte As New DataTable
End Module

''' <summary>Dokumente, die zum Bearbeiten ausgecheckt und noch nicht zurückgespeichert sind.</summary>
Public Module Filemanagement
    Public Filecollection As New Collection
End Module
