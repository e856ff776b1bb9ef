''' <summary>
''' Declares no members of its own, so it adds no behavior here.
''' </summary>
Public Class frmTexteditor

End Class
