Public Class dmstest

End Class
