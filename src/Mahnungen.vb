Public Class Mahnungen

End Class
