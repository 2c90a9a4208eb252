Public Class au

End Class
