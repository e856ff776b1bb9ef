Public Class frmdummy

End Class
