''' <summary>
''' An empty form class: it adds no fields, methods or event handlers.
''' </summary>
Public Class frmFormSelector

End Class
