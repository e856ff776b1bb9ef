''' <summary>ComboBox, die ihre Liste aus Dataselection lädt (Table / TableAlias benennen die Tabelle).</summary>
Public Class MyCombobox
    Inherits ComboBox

    Public Property Dataselection As String = ""
    Public Property Table As String = ""
    Public Property TableAlias As String = ""

End Class
