Public Class bejelentkez

End Class
