''' <summary>
''' Asked at start-up when the last scheduled backup was missed. STARTING shows it from its
''' BackgroundWorker after clearing IsManual, and runs the backup when IsManual comes back True.
''' </summary>
Public Class Form8

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        foablak().IsManual = True
        Me.Close()
    End Sub
End Class
