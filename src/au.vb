''' <summary>
''' The auto-download list of the main window: autle (the received path as it was sent), autlehely
''' (the folder it is unpacked into) and autlech (the entry is on). Form1 fills ListBox1 from autle
''' before showing the window.
''' </summary>
Public Class au

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        If ListBox1.SelectedIndex >= 0 Then
            Label3.Text = "Célmappa: " & foablak().autlehely(ListBox1.SelectedIndex + 1)
            CheckBox1.Checked = foablak().autlech(ListBox1.SelectedIndex + 1)
        End If
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If ListBox1.SelectedIndex >= 0 Then
            foablak().autlech(ListBox1.SelectedIndex + 1) = CheckBox1.Checked
        End If
    End Sub

    ''' <summary>
    ''' Deletes the selected entry; the later ones move up a place, so the list stays closed by its
    ''' first empty autle.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim f As Form1 = foablak()
        Dim i As Double = ListBox1.SelectedIndex + 1
        Do While f.autle(i) <> ""
            f.autle(i) = f.autle(i + 1)
            f.autlehely(i) = f.autlehely(i + 1)
            f.autlech(i) = f.autlech(i + 1)
            i = i + 1
        Loop
        ListBox1.Items.RemoveAt(ListBox1.SelectedIndex)
        If ListBox1.Items.Count > 0 Then
            ListBox1.SelectedIndex = 0
        Else
            Button1.Enabled = False
            Label3.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Enter adds the path typed into TextBox1, switched on, with the folder chosen for it.
    ''' </summary>
    Private Sub TextBox1_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyUp
        If e.KeyValue = Keys.Enter And TextBox1.Text <> "" Then
            FolderBrowserDialog1.Description = "Válassza ki a célmappát, ahova a program ezt a fájlt mindig letöltse!"
            If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
                Dim f As Form1 = foablak()
                Dim i As Double = 1
                Do While f.autle(i) <> ""
                    i = i + 1
                Loop
                f.autle(i) = TextBox1.Text
                f.autlehely(i) = FolderBrowserDialog1.SelectedPath
                f.autlech(i) = True
                f.autle(i + 1) = ""
                ListBox1.Items.Add(TextBox1.Text)
                ListBox1.SelectedIndex = ListBox1.Items.Count - 1
                Button1.Enabled = True
                TextBox1.Text = ""
            End If
        End If
    End Sub
End Class
