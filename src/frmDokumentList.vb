Public Class frmDokumentList

End Class
