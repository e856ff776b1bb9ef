Public Class frmRechnungskopien

End Class
