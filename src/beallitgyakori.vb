''' <summary>
''' How often the received files are looked for (FrequencyValue of the main window). Form1 sets
''' NumericUpDown1 before ShowDialog; OK writes it back.
''' </summary>
Public Class beallitgyakori

    ''' <summary>
    ''' The main window that is open, so the value never lands on a second default instance.
    ''' </summary>
    Private Function foablak() As Form1
        Dim i As Integer
        For i = 0 To Application.OpenForms.Count - 1
            If TypeOf Application.OpenForms(i) Is Form1 Then
                Return Application.OpenForms(i)
            End If
        Next
        Return Form1
    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        foablak().FrequencyValue = NumericUpDown1.Value
        Me.Close()
    End Sub
End Class
