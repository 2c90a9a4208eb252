''' <summary>
''' The one separator the program joins and splits its paths with: "\" on Windows, "/" under Mono.
''' </summary>
Module Utvonal
    Public ReadOnly Elvalaszto As String = IO.Path.DirectorySeparatorChar
End Module
