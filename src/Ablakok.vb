''' <summary>
''' Default form instances are per thread: on a BackgroundWorker, Form1 names a second, hidden main
''' window. A dialog that hands its result back writes it into the main window that is open.
''' </summary>
Module Ablakok
    Public Function foablak() As Form1
        Dim i As Integer
        For i = 0 To Application.OpenForms.Count - 1
            If TypeOf Application.OpenForms(i) Is Form1 Then
                Return Application.OpenForms(i)
            End If
        Next
        Return Form1
    End Function
End Module
