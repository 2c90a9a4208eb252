Public Class fajlkuld

End Class
