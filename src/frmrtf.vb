Public Class frmrtf

End Class
