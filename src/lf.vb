Public Class lf

End Class
