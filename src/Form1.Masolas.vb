' Deletes entries from two parallel-array lists and starts a background copy run. DeleteSyncItem
' and DeleteProgramItem ask for a Yes/No confirmation, shift every later entry down one slot, step
' the matching scroll bar back, and call irog1 or irog2. They then recompute which action buttons
' are enabled from the checked items, CheckBox2, the three text boxes and network availability.
' Button4_Click clears earlier results and calls betolt1. If that leaves a non-empty filename, it
' locks the UI and starts one of four BackgroundWorkers, chosen by the Newer/Older menu check
' states.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub DeleteSyncItem(ByVal a As Object)
        If MsgBox("Biztos benne, törli ezt az elemet?", MsgBoxStyle.YesNo) = vbYes Then
            ' The index in a must be no greater than 500. For a = 3 the loop copies slot 4 into 3,
            ' 5 into 4, and so on up to 500 into 499. The arrays therefore need an upper bound of
            ' at least 500, and slot 500 keeps its old value. For a = 500 the loop does not run.
            ShiftIndex = a
            While ShiftIndex <> 500
                ' szink, FileItems and fich are shifted together so that one index keeps
                ' addressing the same item in all three arrays.
                szink(ShiftIndex) = szink(ShiftIndex + 1)
                FileItems(ShiftIndex) = FileItems(ShiftIndex + 1)
                fich(ShiftIndex) = fich(ShiftIndex + 1)
                ShiftIndex += 1
            End While
            ' After the list shrinks, the scroll position moves back one step, but never below
            ' zero.
            If FirstScrollBar.Value > 0 Then
                FirstScrollBar.Value = FirstScrollBar.Value - 1
            End If
            irog1()
            ' Button13 follows a single rule: it is enabled when any element is checked or
            ' CheckBox2 is unchecked.
            If AnyElementChecked() = True Or CheckBox2.Checked = False Then
                Button13.Enabled = True
            Else
                Button13.Enabled = False
            End If
            If TextBox2.Text <> "" And TextBox3.Text <> "" And TextBox4.Text <> "" And My.Computer.Network.IsAvailable = True Then
                If AnyElementChecked() = True Or CheckBox2.Checked = False Then
                    Button7.Enabled = True

                Else
                    Button7.Enabled = False
                End If
            End If
            If TextBox2.Text = "" Or TextBox3.Text = "" Or TextBox4.Text = "" Or My.Computer.Network.IsAvailable = False Then
                Button7.Enabled = False
            End If
            ' The final state of Buttons 4, 3 and 12 is set here. They are enabled only when a
            ' file or path item is checked and the check rule above holds. This block also
            ' overwrites the Button7 value set just above.
            If AnyFileItemChecked() = True Or AnyPathItemChecked() = True Then
                If AnyElementChecked() = True Or CheckBox2.Checked = False Then
                    Button4.Enabled = True
                    Button3.Enabled = True
                    Button7.Enabled = True
                    Button12.Enabled = True

                Else
                    Button4.Enabled = False
                    Button3.Enabled = False
                    Button12.Enabled = False
                    Button7.Enabled = False
                End If
            Else
                Button4.Enabled = False
                Button3.Enabled = False
                Button12.Enabled = False
                Button7.Enabled = False
            End If
            ' After this check and the one below, Button7 ends up enabled only when all three text
            ' boxes are filled, the network is available, a file or path item is checked, and the
            ' check rule holds.
            If TextBox2.Text = "" Or TextBox3.Text = "" Or TextBox4.Text = "" Or My.Computer.Network.IsAvailable = False Then
                Button7.Enabled = False
            End If
            If AnyElementChecked() = True Or CheckBox2.Checked = False Then

            Else
                Button7.Enabled = False
            End If
        End If
    End Sub
    Private Sub DeleteProgramItem(ByVal a As Object)
        If MsgBox("Biztos benne, törli ezt az elemet?", MsgBoxStyle.YesNo) = vbYes Then
            ' Mirrors DeleteSyncItem for the second list, with the same 0–500 index range. The
            ' shift keeps szinkprogram, PathItems and pich aligned, and ScrollBarThree steps back
            ' by one.
            ShiftIndex = a
            While ShiftIndex <> 500
                szinkprogram(ShiftIndex) = szinkprogram(ShiftIndex + 1)
                PathItems(ShiftIndex) = PathItems(ShiftIndex + 1)
                pich(ShiftIndex) = pich(ShiftIndex + 1)
                ShiftIndex += 1
            End While
            If ScrollBarThree.Value > 0 Then
                ScrollBarThree.Value = ScrollBarThree.Value - 1
            End If
            irog2()
            ' The button-state rules here match those in DeleteSyncItem, so both lists leave the
            ' buttons in the same state after a delete.
            If AnyElementChecked() = True Or CheckBox2.Checked = False Then
                Button13.Enabled = True
            Else
                Button13.Enabled = False
            End If
            If TextBox2.Text <> "" And TextBox3.Text <> "" And TextBox4.Text <> "" And My.Computer.Network.IsAvailable = True Then
                If AnyElementChecked() = True Or CheckBox2.Checked = False Then
                    Button7.Enabled = True

                Else
                    Button7.Enabled = False
                End If
            End If
            If TextBox2.Text = "" Or TextBox3.Text = "" Or TextBox4.Text = "" Or My.Computer.Network.IsAvailable = False Then
                Button7.Enabled = False
            End If
            If AnyFileItemChecked() = True Or AnyPathItemChecked() = True Then
                If AnyElementChecked() = True Or CheckBox2.Checked = False Then
                    Button4.Enabled = True
                    Button3.Enabled = True
                    Button7.Enabled = True
                    Button12.Enabled = True

                Else
                    Button4.Enabled = False
                    Button3.Enabled = False
                    Button12.Enabled = False
                    Button7.Enabled = False
                End If
            Else
                Button4.Enabled = False
                Button3.Enabled = False
                Button12.Enabled = False
                Button7.Enabled = False
            End If
            If TextBox2.Text = "" Or TextBox3.Text = "" Or TextBox4.Text = "" Or My.Computer.Network.IsAvailable = False Then
                Button7.Enabled = False
            End If
            If AnyElementChecked() = True Or CheckBox2.Checked = False Then

            Else
                Button7.Enabled = False
            End If
        End If
    End Sub
    Private Sub Button4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button4.Click
        FolderBrowserDialog1.Description = "Válassza ki a célmappát, ahova a program másoljon!"
        Form5.CheckBox1.Checked = False
        ' Clears vege entries from index 0 until the first empty string, so entries after the
        ' first gap are left as they are. c is a Double used as an array index.
        Dim c As Double = 0
        While vege(c) <> ""
            vege(c) = ""
            c += 1
        End While
        mindigUjabbnal = False
        mindigRegebbinel = False
        ' filename is emptied before betolt1, so a non-empty value afterwards is the only signal
        ' that lets a worker start.
        filename = ""
        ' The four If blocks cover the four combinations of the Newer and Older check states.
        ' Newer only starts NewerWorker, Older only starts OlderWorker, both start CombinedWorker,
        ' and neither starts DefaultWorker.
        If NewerMenuItem.Checked = True And OlderMenuItem.Checked = False Then
            betolt1()
            If filename <> "" Then
                ' The menu, all five group boxes, Timer2 and the context menu are disabled while
                ' the worker runs. Me.Update repaints the form before RunWorkerAsync returns
                ' control.
                MenuStrip1.Enabled = False
                GroupBox1.Enabled = False
                GroupBox2.Enabled = False
                GroupBox3.Enabled = False
                GroupBox4.Enabled = False
                GroupBox5.Enabled = False
                Timer2.Enabled = False
                ContextMenuStrip1.Enabled = False
                Me.Icon = My.Resources.PD52
                NotifyIcon1.Icon = My.Resources.PD52
                Me.Update()
                Panel5.Visible = True

                ' ProgressTimer is switched on together with the worker, and Panel5 is shown.
                ProgressTimer.Enabled = True
                NewerWorker.RunWorkerAsync()
            End If
        End If
        If NewerMenuItem.Checked = False And OlderMenuItem.Checked = True Then
            betolt1()
            If filename <> "" Then
                MenuStrip1.Enabled = False
                GroupBox1.Enabled = False
                GroupBox2.Enabled = False
                GroupBox3.Enabled = False
                GroupBox4.Enabled = False
                GroupBox5.Enabled = False
                Timer2.Enabled = False
                ContextMenuStrip1.Enabled = False
                Me.Icon = My.Resources.PD52
                NotifyIcon1.Icon = My.Resources.PD52
                Me.Update()
                Panel5.Visible = True

                ProgressTimer.Enabled = True
                OlderWorker.RunWorkerAsync()
            End If

        End If
        If NewerMenuItem.Checked = True And OlderMenuItem.Checked = True Then
            betolt1()
            If filename <> "" Then
                MenuStrip1.Enabled = False
                GroupBox1.Enabled = False
                GroupBox2.Enabled = False
                GroupBox3.Enabled = False
                GroupBox4.Enabled = False
                GroupBox5.Enabled = False
                Timer2.Enabled = False
                ContextMenuStrip1.Enabled = False
                Me.Icon = My.Resources.PD52
                NotifyIcon1.Icon = My.Resources.PD52
                Me.Update()
                Panel5.Visible = True

                ProgressTimer.Enabled = True
                CombinedWorker.RunWorkerAsync()
            End If

        End If
        If NewerMenuItem.Checked = False And OlderMenuItem.Checked = False Then
            betolt1()
            If filename <> "" Then
                MenuStrip1.Enabled = False
                GroupBox1.Enabled = False
                GroupBox2.Enabled = False
                GroupBox3.Enabled = False
                GroupBox4.Enabled = False
                GroupBox5.Enabled = False
                Timer2.Enabled = False
                ContextMenuStrip1.Enabled = False
                Me.Icon = My.Resources.PD52
                NotifyIcon1.Icon = My.Resources.PD52
                Me.Update()
                Panel5.Visible = True

                ProgressTimer.Enabled = True
                DefaultWorker.RunWorkerAsync()
            End If

        End If
        ' The dialog description is set only for the duration of this handler and is cleared once
        ' a worker has been started or skipped.
        FolderBrowserDialog1.Description = ""
    End Sub

End Class
