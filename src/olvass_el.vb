''' <summary>
''' Empty class with no members, so it holds no state or behaviour.
''' </summary>
Public Class olvass_el

End Class
