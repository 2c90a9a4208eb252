''' <summary>
''' The overwrite question. The copy routines of Form1 fill Label1 and Label2, set form5m and show
''' this form from their BackgroundWorker, then read eredmeny (form5m True: the target is newer) or
''' eredmeny1 (form5m False: the target is older): 1 copies the source over the target, 2 copies
''' the target back over the source, 3 leaves both files alone.
''' </summary>
Public Class Form5

    Private Sub valasz(ByVal mit As Integer)
        Dim fo As Form1 = foablak()
        If fo.form5m = True Then
            fo.eredmeny = mit
            If CheckBox1.Checked = True Then fo.mindigUjabbnal = True
        Else
            fo.eredmeny1 = mit
            If CheckBox1.Checked = True Then fo.mindigRegebbinel = True
        End If
        ' Form1 clears the box before each run only on its own thread's instance, so the box is
        ' cleared here once its answer has been handed over.
        CheckBox1.Checked = False
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        valasz(1)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        valasz(2)
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        valasz(3)
    End Sub
End Class
