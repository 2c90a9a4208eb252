''' <summary>
''' Asked at start-up when the last scheduled backup was missed. STARTING shows it from its
''' BackgroundWorker after clearing IsManual, and runs the backup when IsManual comes back True.
''' </summary>
Public Class Form8

    ''' <summary>
    ''' Default form instances are per thread, and this form is shown from the STARTING worker,
    ''' where Form1 would name a second, hidden main window. The answer goes to the open one.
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
        foablak().IsManual = True
        Me.Close()
    End Sub
End Class
