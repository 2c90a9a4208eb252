Public Class ujfelhasznalo

End Class
