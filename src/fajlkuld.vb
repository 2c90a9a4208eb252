''' <summary>
''' Sends the ticked tasks and programs, and with "Egyéb fájlok" the files listed in ListBox2, to
''' the users selected in ListBox1. The main window packs and uploads them (Worker7,
''' becsomagol1); its ProgressTimer moves P and, at the end, writes the records for the
''' recipients (TransferFiles) and enables the controls again.
''' </summary>
Public Class fajlkuld

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim f As Form1 = foablak()
        Dim l As Double
        ' One step per packed path and one for the end, so P never runs past its maximum.
        Dim db As Integer = 1
        If CheckBox1.Checked = True Then
            l = 1
            Do Until f.FileItems(l) = ""
                If f.fich(l) = True Then db = db + Len(f.szink(l)) - Len(Replace(f.szink(l), "¤", ""))
                l = l + 1
            Loop
            l = 1
            Do Until f.PathItems(l) = ""
                If f.pich(l) = True Then db = db + Len(f.szinkprogram(l)) - Len(Replace(f.szinkprogram(l), "¤", ""))
                l = l + 1
            Loop
        End If
        ' The other files reach the main window's PendingItems, which becsomagol1 sends in its
        ' second pass, one step each.
        f.PendingItems.Clear()
        If CheckBox2.Checked = True Then
            For Each fajl As String In ListBox2.Items
                f.PendingItems.Add(fajl)
                db = db + 1
            Next
        End If
        f.mittoltfel = ""
        P.Value = 0
        P.Maximum = db
        alulir.Text = "Küldés folyamatban..."
        GroupBox1.Enabled = False
        GroupBox2.Enabled = False
        GroupBox3.Enabled = False
        GroupBox4.Enabled = False
        Button1.Enabled = False
        f.Icon = My.Resources.PD52
        f.NotifyIcon1.Icon = My.Resources.PD52
        f.Timer2.Enabled = False
        f.ProgressTimer.Enabled = True
        f.Worker7.RunWorkerAsync(New Object() {CheckBox1.Checked, CheckBox2.Checked, f.CheckBox2.Checked})
    End Sub

    ''' <summary>
    ''' A recipient typed into TextBox1 is added with Enter and kept in the main window's list.
    ''' </summary>
    Private Sub TextBox1_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyUp
        If e.KeyValue = Keys.Enter And TextBox1.Text <> "" Then
            ListBox1.Items.Add(TextBox1.Text)
            TextBox1.Text = ""
            foablak().fajlkuldmentesit()
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        OpenFileDialog1.FileName = ""
        If OpenFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        ListBox2.Items.AddRange(OpenFileDialog1.FileNames)
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If ListBox2.SelectedIndex >= 0 Then ListBox2.Items.RemoveAt(ListBox2.SelectedIndex)
    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        GroupBox3.Enabled = CheckBox2.Checked
    End Sub

    ''' <summary>
    ''' Three seconds after "Készen van!" the progress is cleared.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        P.Value = 0
        alulir.Text = ""
    End Sub

    ''' <summary>
    ''' Closing only hides the window: the main window reads its recipients when a send ends.
    ''' </summary>
    Private Sub fajlkuld_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Me.Hide()
        End If
    End Sub
End Class
