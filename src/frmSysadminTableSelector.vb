Public Class frmSysadminTableSelector

    Public Tablename As String = ""

End Class
