Public Class frmAkonto

End Class
