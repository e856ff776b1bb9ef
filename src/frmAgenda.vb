Public Class frmAgenda

End Class
