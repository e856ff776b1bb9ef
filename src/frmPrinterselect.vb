Public Class frmPrinterselect

End Class
