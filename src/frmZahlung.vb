Public Class frmZahlung

End Class
