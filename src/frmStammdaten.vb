Public Class frmStammdaten

End Class
