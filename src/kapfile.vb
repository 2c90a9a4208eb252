Public Class kapfile
    ''' <summary>
    ''' The received files of the user, filled from kuldve&lt;user&gt;.skr. A Collection counts from 1.
    ''' </summary>
    Public filek1 As New Collection

    ''' <summary>
    ''' Lists filek1 in ListBox1. Form1 clears ListBox1 before calling it.
    ''' </summary>
    Public Sub hozzaad()
        Dim i As Integer
        For i = 1 To filek1.Count
            ListBox1.Items.Add(filek1(i))
        Next
    End Sub
End Class
