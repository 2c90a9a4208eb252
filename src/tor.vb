Public Class tor

End Class
