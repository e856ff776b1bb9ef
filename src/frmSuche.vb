Public Class frmSuche

End Class
