Public Class frmFakturierung

End Class
