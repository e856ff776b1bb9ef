Public Class frmSQLCript

End Class
