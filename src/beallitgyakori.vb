''' <summary>
''' How often the received files are looked for (FrequencyValue of the main window). Form1 sets
''' NumericUpDown1 before ShowDialog; OK writes it back.
''' </summary>
Public Class beallitgyakori

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        foablak().FrequencyValue = NumericUpDown1.Value
        Me.Close()
    End Sub
End Class
