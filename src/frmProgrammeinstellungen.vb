Public Class frmProgrammeinstellungen

End Class
