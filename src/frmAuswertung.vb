Public Class frmAuswertung

End Class
