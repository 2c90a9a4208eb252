Public Class kapfile
    ''' <summary>
    ''' The received files of the user, filled from kuldve&lt;user&gt;.skr. A Collection counts from 1.
    ''' </summary>
    Public filek1 As New Collection

    ' What BW1 downloads: the main window doing it, the chosen paths, where to and whether it
    ' overwrites; kesz collects the ones done.
    Private fo As Form1
    Private mik As New Collection
    Private kesz As New Collection
    Private hova As String
    Private felulir As Boolean

    ''' <summary>
    ''' Lists filek1 in ListBox1. Form1 clears ListBox1 before calling it.
    ''' </summary>
    Public Sub hozzaad()
        Dim i As Integer
        For i = 1 To filek1.Count
            ListBox1.Items.Add(filek1(i))
        Next
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        Dim i As Integer
        For i = 0 To ListBox1.Items.Count - 1
            ListBox1.SetSelected(i, CheckBox1.Checked)
        Next
    End Sub

    ''' <summary>
    ''' Asks for the folder and downloads the selected files into it in the background (BW1).
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If ListBox1.SelectedItems.Count > 0 Then
            FolderBrowserDialog1.Description = "Válassza ki a célmappát, ahova a program a kijelölt fájlokat letöltse!"
            If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
                fo = foablak()
                mik.Clear()
                kesz.Clear()
                For Each mit In ListBox1.SelectedItems
                    mik.Add(mit)
                Next
                hova = FolderBrowserDialog1.SelectedPath
                felulir = CheckBox2.Checked
                Button1.Enabled = False
                BW1.RunWorkerAsync()
            End If
        End If
    End Sub

    Private Sub BW1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BW1.DoWork
        For Each mit In mik
            fo.kapottletolt(mit, hova, felulir)
            kesz.Add(mit)
        Next
    End Sub

    ''' <summary>
    ''' Takes the downloaded files off the list, tells of them with lf when jelez is 1 ("Mindig
    ''' jelezze"), and closes the window once nothing is left in it.
    ''' </summary>
    Private Sub BW1_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BW1.RunWorkerCompleted
        Dim lista As String = ""
        Dim i As Integer
        Button1.Enabled = True
        For Each mit In kesz
            For i = 1 To filek1.Count
                If filek1(i) = mit Then
                    filek1.Remove(i)
                    Exit For
                End If
            Next
            ListBox1.Items.Remove(mit)
            lista = lista & mit & ", "
        Next
        If e.Error IsNot Nothing Then
            MsgBox("Hiba a letöltés közben: " & e.Error.Message, MsgBoxStyle.Critical)
        End If
        If lista <> "" And fo.jelez = 1 Then
            fo.lfmutat("A szinkronizálás a következő fájlokat töltötte le: " & lista.Substring(0, Len(lista) - 2))
        End If
        If filek1.Count = 0 Then
            Me.Close()
        End If
    End Sub
End Class
