' Event handlers for the main form's archive-format menus, packing, unpacking, file-sending and
' list-editing features. The task and program lists are parallel arrays (FileItems/fich,
' PathItems/pich, and elemek/elemekch for filters) filled from slot 1, where the first empty name
' marks the end. Adding scans to that slot, writes the name with its tick set to True, then
' redraws through irog1 or irog2 and UpdateButtonStates. The shared AddToList flag decides which
' list Panel6 and TextBox5 write to, so it is set before the panel is shown. Four background
' workers each run a sync routine and then store "VEG" in mithajt(0).
Imports System.Collections.ObjectModel


Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Passes index 10 and the box's new state to chcang2; the Option11 handler below does the same
    ''' with 11.
    ''' </summary>
    Private Sub P10_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles Option10CheckBox.CheckedChanged
        chcang2(10, Option10CheckBox.Checked)
    End Sub

    Private Sub P11_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles Option11CheckBox.CheckedChanged
        chcang2(11, Option11CheckBox.Checked)
    End Sub


    ''' <summary>
    ''' The five format items act as one radio group: each click ticks its own item and clears the
    ''' other four, so exactly one is checked afterwards. ToolStripMenuItem2 to 6 further down set
    ''' the same five items.
    ''' </summary>
    Private Sub zip_Click(sender As System.Object, e As System.EventArgs) Handles ZipMenuItem.Click
        SevenZipMenuItem.Checked = False
        ZipMenuItem.Checked = True
        GzipMenuItem.Checked = False
        Bzip2MenuItem.Checked = False
        TarMenuItem.Checked = False
    End Sub

    Private Sub hetz_Click(sender As System.Object, e As System.EventArgs) Handles SevenZipMenuItem.Click
        SevenZipMenuItem.Checked = True
        ZipMenuItem.Checked = False
        GzipMenuItem.Checked = False
        Bzip2MenuItem.Checked = False
        TarMenuItem.Checked = False
    End Sub

    Private Sub gzip_Click(sender As System.Object, e As System.EventArgs) Handles GzipMenuItem.Click
        SevenZipMenuItem.Checked = False
        ZipMenuItem.Checked = False
        GzipMenuItem.Checked = True
        Bzip2MenuItem.Checked = False
        TarMenuItem.Checked = False
    End Sub

    Private Sub bzip2_Click(sender As System.Object, e As System.EventArgs) Handles Bzip2MenuItem.Click
        SevenZipMenuItem.Checked = False
        ZipMenuItem.Checked = False
        GzipMenuItem.Checked = False
        Bzip2MenuItem.Checked = True
        TarMenuItem.Checked = False
    End Sub

    Private Sub tar_Click(sender As System.Object, e As System.EventArgs) Handles TarMenuItem.Click
        SevenZipMenuItem.Checked = False
        ZipMenuItem.Checked = False
        GzipMenuItem.Checked = False
        Bzip2MenuItem.Checked = False
        TarMenuItem.Checked = True
    End Sub

    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click

        ' Everything depends on the archiver executable being in the install folder; without it
        ' only the critical message is shown.
        If My.Computer.FileSystem.FileExists("C:/Program Files/zenmevex/7za.exe") Then
            FolderBrowserDialog1.Description = "Válassza ki a célmappát, ahova a program a kicsomagolást végezze!"
            betolt1()
            ' Work starts only if filename is non-empty once betolt1 has returned.
            If Not filename = "" Then
                Panel4.Visible = True
                ' Update repaints at once, so the panel and the changed icons appear before the
                ' long-running work begins.
                Me.Update()
                Icon = My.Resources.PD52
                NotifyIcon1.Icon = My.Resources.PD52
                Me.Update()
                ProgressTimer.Enabled = True
                ' Menus, the five group boxes, Timer2 and the context menu are disabled so
                ' settings can't change while UpdateWorker runs; ProgressTimer is turned on
                ' alongside it.
                MenuStrip1.Enabled = False
                GroupBox1.Enabled = False
                GroupBox2.Enabled = False
                GroupBox3.Enabled = False
                GroupBox4.Enabled = False
                GroupBox5.Enabled = False
                Timer2.Enabled = False
                ContextMenuStrip1.Enabled = False
                ' RunWorkerAsync throws if UpdateWorker is still busy, so this is the last step
                ' after the controls are locked.
                UpdateWorker.RunWorkerAsync()
            End If
        Else
            MsgBox("Csatlakozzon az internethez, hogy a program frissíthesse magát!", MsgBoxStyle.Critical)
        End If

    End Sub

    Private Sub BecsomagolásToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles BecsomagolásToolStripMenuItem1.Click
        If My.Computer.FileSystem.FileExists("C:/Program Files/zenmevex/7za.exe") Then
            ' Repeats the existence check, then hands over to Button3_Click, which checks again
            ' before doing anything.
            Button3_Click(sender, e)
        Else
            MsgBox("Csatlakozzon az internethez, hogy a program frissíthesse magát!", MsgBoxStyle.Critical)
        End If
    End Sub

    Private Sub ProgramHozzáadásaToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ProgramHozzáadásaToolStripMenuItem.Click
        ' False routes the Panel6 entry to PathItems through Button9 or Enter; clearing TextBox5
        ' also disables Button9 through TextChanged.
        AddToList = False
        TextBox5.Text = ""
        Panel6.Visible = True
        TextBox5.Focus()
    End Sub

    Private Sub SzűrőHozzáadásaToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SzűrőHozzáadásaToolStripMenuItem.Click
        ' Finds the first empty slot from 1. For example, with elemek(1) = "a" and elemek(2) = "",
        ' the new filter goes in slot 2 and starts ticked.
        Dim sz As Double = 1
        Do Until elemek(sz) = ""
            sz += 1
        Loop
        elemek(sz) = TextBox1.Text
        elemekch(sz) = True
        TextBox1.Text = ""
        ShowElementOptions()

        ' Button13 needs at least one ticked filter, or CheckBox2 turned off.
        If AnyElementChecked() = True Or CheckBox2.Checked = False Then
            Button13.Enabled = True
        Else
            Button13.Enabled = False
        End If

        ' Button7 also needs all three FTP boxes filled and a network connection. This check is
        ' repeated at 147 and 150 because the block at 127 can switch Button7 back on. For
        ' example, if TextBox2 is empty but a file and a filter are ticked, 132 enables it and 147
        ' disables it again.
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
        ' Buttons 3, 4 and 12 need at least one ticked file or path entry as well as the filter
        ' condition.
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
    End Sub

    Private Sub KicsomagolásToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles KicsomagolásToolStripMenuItem1.Click
        kicsomag()
    End Sub

    Private Sub KicsomagolásToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles KicsomagolásToolStripMenuItem.Click
        kicsomag()
    End Sub

    ''' <summary>
    ''' Both unpack menu items come here. It re-enables the kicsomagol form's controls and hides its
    ''' Panel1 before megcsinal and enabledosit run, then shows the form.
    ''' </summary>
    Private Sub kicsomag()
        kicsomagol.CheckedListBox1.Enabled = True
        kicsomagol.ListBox1.Enabled = True
        kicsomagol.Button1.Enabled = True
        kicsomagol.Button3.Enabled = True
        kicsomagol.Button6.Enabled = True
        kicsomagol.Panel1.Visible = False
        kicsomagol.megcsinal()
        kicsomagol.enabledosit()
        kicsomagol.Show()
        kicsomagol.Focus()
    End Sub

    Private Sub ShowFtpLocation()
        ' The URL is built as user (TextBox3), password (TextBox4) and host (TextBox2). If MsgBox
        ' or Shell raises an error, control jumps to hiba and the failure message replaces the
        ' explorer window.
        On Error GoTo hiba
        MsgBox("ftp://" & TextBox3.Text & ":" & TextBox4.Text & "@" & TextBox2.Text)
        Shell("explorer /n, /e, ftp://" & TextBox3.Text & ":" & TextBox4.Text & "@" & TextBox2.Text, AppWinStyle.MaximizedFocus)
        Exit Sub
hiba:
        MsgBox("A program nem tudja megjeleníteni a kívánt ftp helyet.", MsgBoxStyle.Critical)
        Exit Sub
    End Sub

    Private Sub showftp_Click(sender As System.Object, e As System.EventArgs) Handles showftp.Click
        ShowFtpLocation()
    End Sub

    Private Sub FrissítésekKereséseAzInternetenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles FrissítésekKereséseAzInternetenToolStripMenuItem.Click
        CheckForUpdates()
    End Sub


    Private Sub Button6_Click(sender As System.Object, e As System.EventArgs) Handles Button6.Click
        ' igen counts how many items have been removed, so the indexes below are shifted back by
        ' that amount.
        Dim i As Double
        Dim igen As Integer = 0
        If fajlkuld.ListBox1.Items.Count > 0 Then
            fajlkuld.ListBox1.SelectedIndex = 0
        End If

        beallitmutat()
        ' Show followed straight away by Hide makes beallitgyakori create itself and run its Load
        ' once without staying on screen.
        beallitgyakori.Show()
        beallitgyakori.Hide()

        On Error GoTo megjelenites
        ' Removes duplicates that sit next to each other. With a, a, b, step 0 removes the first
        ' "a" and igen becomes 1, then step 1 compares items 0 and 1 ("a" and "b"). The upper
        ' bound is fixed when the loop starts. Any error here jumps to megjelenites, which skips
        ' the rest of the pass but still shows the form.
        For i = 0 To fajlkuld.ListBox1.Items.Count - 2
            If fajlkuld.ListBox1.Items.Item(i - igen) = fajlkuld.ListBox1.Items.Item(i + 1 - igen) Then
                fajlkuld.ListBox1.Items.Remove(fajlkuld.ListBox1.Items.Item(i - igen))
                igen += 1
            End If
        Next
        If fajlkuld.ListBox1.Items.Count > 0 Then
            fajlkuld.ListBox1.SelectedIndex = 0
        End If
megjelenites:
        fajlkuldmentesit()
        fajlkuld.Visible = True
        fajlkuld.Focus()
        If fajlkuld.ListBox1.Items.Count > 0 Then
            fajlkuld.ListBox1.SelectedIndex = 0
        End If
        ' fajlkuld.CheckBox1 follows the same rule that enables Buttons 3, 4 and 12.
        If AnyFileItemChecked() = True Or AnyPathItemChecked() = True Then

            If AnyElementChecked() = True Or CheckBox2.Checked = False Then
                fajlkuld.CheckBox1.Checked = True
            Else
                fajlkuld.CheckBox1.Checked = False
            End If
        Else
            fajlkuld.CheckBox1.Checked = False
        End If
        ' A non-empty felhasznalonev counts as logged in. The list is refreshed, the title shows
        ' the name and the groups are enabled, with GroupBox3 following fajlkuld.CheckBox2.
        If Not felhasznalonev = "" Then
            ShowFileList()
            fajlkuld.Text = "Fájl küldése  -  Bejelentkezve: " & felhasznalonev
            fajlkuld.GroupBox1.Enabled = True
            fajlkuld.GroupBox2.Enabled = True
            fajlkuld.GroupBox3.Enabled = fajlkuld.CheckBox2.Checked
            fajlkuld.GroupBox4.Enabled = True
            fajlkuld.Button1.Enabled = True
        Else
            fajlkuld.Text = "Fájl küldése  -  Nincs bejelentkezve"
            fajlkuld.GroupBox1.Enabled = False
            fajlkuld.GroupBox2.Enabled = False
            fajlkuld.GroupBox3.Enabled = False
            fajlkuld.GroupBox4.Enabled = False
            fajlkuld.Button1.Enabled = False
        End If

        If fajlkuld.ListBox1.Items.Count > 0 Then
            fajlkuld.ListBox1.SelectedIndex = 0
        End If
    End Sub

    Private Sub Button9_Click(sender As System.Object, e As System.EventArgs) Handles Button9.Click
        Dim sz As Double
        ' True appends to FileItems and redraws with irog1; False appends to PathItems and redraws
        ' with irog2. In both cases the name goes in the first empty slot from 1 and starts
        ' ticked.
        If AddToList = True Then
            sz = 1
            Do Until FileItems(sz) = ""
                sz += 1
            Loop
            FileItems(sz) = TextBox5.Text
            fich(sz) = True
            TextBox5.Text = ""
            irog1()
            UpdateButtonStates()
            Panel6.Visible = False
            TextBox5.Text = ""

        Else
            sz = 1
            Do Until PathItems(sz) = ""
                sz += 1
            Loop
            PathItems(sz) = TextBox5.Text
            pich(sz) = True
            TextBox5.Text = ""
            irog2()
            UpdateButtonStates()
            Panel6.Visible = False
            TextBox5.Text = ""
        End If
    End Sub

    Private Sub TextBox5_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles TextBox5.KeyUp
        ' Key value 13 is Enter. The body repeats Button9_Click, so a change to one must be made
        ' in the other as well.
        If e.KeyValue = 13 Then
            Dim sz As Double
            If AddToList = True Then
                sz = 1
                Do Until FileItems(sz) = ""
                    sz += 1
                Loop
                FileItems(sz) = TextBox5.Text
                fich(sz) = True
                TextBox5.Text = ""
                irog1()
                UpdateButtonStates()
                Panel6.Visible = False
                TextBox5.Text = ""

            Else
                sz = 1
                Do Until PathItems(sz) = ""
                    sz += 1
                Loop
                PathItems(sz) = TextBox5.Text
                pich(sz) = True
                TextBox5.Text = ""
                irog2()
                UpdateButtonStates()
                Panel6.Visible = False
                TextBox5.Text = ""
            End If
        End If
    End Sub
    Private Sub TextBox5_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox5.TextChanged
        ' Button9 stays disabled while the box is empty, because an empty name in a slot would end
        ' the list there.
        If Not TextBox5.Text = "" Then
            Button9.Enabled = True
        Else
            Button9.Enabled = False
        End If
    End Sub

    Private Sub Button8_Click(sender As System.Object, e As System.EventArgs) Handles Button8.Click
        ' Closes the panel without changing any list; TextBox5 keeps its text.
        Panel6.Visible = False
    End Sub

    Private Sub KilépésToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles KilépésToolStripMenuItem1.Click
        ' The tray icon is hidden first so it doesn't stay in the notification area. After the
        ' state is saved, End stops the process at once, without the usual form closing events.
        NotifyIcon1.Visible = False
        SaveState("C:/Program Files/zenmevex/Szinkronizalas/szinkronizal.skr")
        End
    End Sub

    ''' <summary>
    ''' Repeats zip_Click. The context menu entries 2 to 6 map to Zip, SevenZip, Gzip, Bzip2 and Tar
    ''' in that order.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem2.Click
        SevenZipMenuItem.Checked = False
        ZipMenuItem.Checked = True
        GzipMenuItem.Checked = False
        Bzip2MenuItem.Checked = False
        TarMenuItem.Checked = False

    End Sub

    Private Sub ToolStripMenuItem3_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem3.Click
        SevenZipMenuItem.Checked = True
        ZipMenuItem.Checked = False
        GzipMenuItem.Checked = False
        Bzip2MenuItem.Checked = False
        TarMenuItem.Checked = False
    End Sub

    Private Sub ToolStripMenuItem4_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem4.Click
        SevenZipMenuItem.Checked = False
        ZipMenuItem.Checked = False
        GzipMenuItem.Checked = True
        Bzip2MenuItem.Checked = False
        TarMenuItem.Checked = False
    End Sub

    Private Sub ToolStripMenuItem5_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem5.Click
        SevenZipMenuItem.Checked = False
        ZipMenuItem.Checked = False
        GzipMenuItem.Checked = False
        Bzip2MenuItem.Checked = True
        TarMenuItem.Checked = False
    End Sub

    Private Sub ToolStripMenuItem6_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem6.Click
        SevenZipMenuItem.Checked = False
        ZipMenuItem.Checked = False
        GzipMenuItem.Checked = False
        Bzip2MenuItem.Checked = False
        TarMenuItem.Checked = True

    End Sub

    Private Sub ToolStripMenuItem1_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles ToolStripMenuItem1.MouseMove
        ' When the pointer moves over the parent item, the checkmarks of entries 2 to 6 are copied
        ' from the five format items, so the context menu matches the main menu choice.
        If ZipMenuItem.Checked Then
            ToolStripMenuItem2.Checked = True
            ToolStripMenuItem3.Checked = False
            ToolStripMenuItem4.Checked = False
            ToolStripMenuItem5.Checked = False
            ToolStripMenuItem6.Checked = False
        End If
        If SevenZipMenuItem.Checked Then
            ToolStripMenuItem2.Checked = False
            ToolStripMenuItem3.Checked = True
            ToolStripMenuItem4.Checked = False
            ToolStripMenuItem5.Checked = False
            ToolStripMenuItem6.Checked = False
        End If
        If GzipMenuItem.Checked Then
            ToolStripMenuItem2.Checked = False
            ToolStripMenuItem3.Checked = False
            ToolStripMenuItem4.Checked = True
            ToolStripMenuItem5.Checked = False
            ToolStripMenuItem6.Checked = False
        End If
        If Bzip2MenuItem.Checked Then
            ToolStripMenuItem2.Checked = False
            ToolStripMenuItem3.Checked = False
            ToolStripMenuItem4.Checked = False
            ToolStripMenuItem5.Checked = True
            ToolStripMenuItem6.Checked = False
        End If
        If TarMenuItem.Checked Then
            ToolStripMenuItem2.Checked = False
            ToolStripMenuItem3.Checked = False
            ToolStripMenuItem4.Checked = False
            ToolStripMenuItem5.Checked = False
            ToolStripMenuItem6.Checked = True
        End If
    End Sub

    Private Sub ToolStripMenuItem17_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem17.Click
        CheckForUpdates()
    End Sub

    Private Sub NewerWorker_DoWork(sender As System.Object, e As System.ComponentModel.DoWorkEventArgs) Handles NewerWorker.DoWork
        ' The sync routine runs on the worker's thread. "VEG" is written to mithajt(0) only after
        ' it returns, so it marks that the run has finished. The other three workers follow the
        ' same pattern.
        SyncAllFiles()
        mithajt(0) = "VEG"
    End Sub

    Private Sub OlderWorker_DoWork(sender As System.Object, e As System.ComponentModel.DoWorkEventArgs) Handles OlderWorker.DoWork
        SyncAllFilesOlder()
        mithajt(0) = "VEG"
    End Sub

    Private Sub CombinedWorker_DoWork(sender As System.Object, e As System.ComponentModel.DoWorkEventArgs) Handles CombinedWorker.DoWork
        SyncAllFilesCombined()
        mithajt(0) = "VEG"
    End Sub

    Private Sub DefaultWorker_DoWork(sender As System.Object, e As System.ComponentModel.DoWorkEventArgs) Handles DefaultWorker.DoWork
        SyncAllFilesEx()
        mithajt(0) = "VEG"
    End Sub

    ''' <summary>
    ''' The rename menus open Panel6 with the name of the first ticked task or program; Button10 and
    ''' Button11 write TextBox5 back as that entry's new name.
    ''' </summary>
    Private Sub FeladatÁtnevezéseToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles FeladatÁtnevezéseToolStripMenuItem.Click
        ' True makes Button9 and Enter append to FileItems. If nothing is ticked, ElsoJelolt
        ' returns 0 and the box is loaded from slot 0, which the adding code never fills.
        AddToList = True
        TextBox5.Text = FileItems(ElsoJelolt(fich, FileItems))
        Panel6.Visible = True
        TextBox5.Focus()
    End Sub

    Private Sub ProgramMentésÁtnevezéseToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ProgramMentésÁtnevezéseToolStripMenuItem.Click
        AddToList = False
        ' Same for programs. The value shown comes from PathItems, found through the pich ticks.
        TextBox5.Text = PathItems(ElsoJelolt(pich, PathItems))
        Panel6.Visible = True
        TextBox5.Focus()
    End Sub

    Private Sub Button10_Click(sender As System.Object, e As System.EventArgs) Handles Button10.Click
        ' The ticked entry is looked up again when the button is clicked, so if the ticks change
        ' while Panel6 is open, a different entry gets the new name.
        Dim sz As Integer = ElsoJelolt(fich, FileItems)
        ' An empty name would end the list, as in Button9_Click.
        If sz = 0 Or TextBox5.Text = "" Then Exit Sub
        FileItems(sz) = TextBox5.Text
        irog1()
        Panel6.Visible = False
    End Sub

    Private Sub Button11_Click(sender As System.Object, e As System.EventArgs) Handles Button11.Click
        ' Same rule for PathItems: nothing ticked or an empty name leaves the list unchanged,
        ' otherwise irog2 redraws it.
        Dim sz As Integer = ElsoJelolt(pich, PathItems)
        If sz = 0 Or TextBox5.Text = "" Then Exit Sub
        PathItems(sz) = TextBox5.Text
        irog2()
        Panel6.Visible = False
    End Sub

    ''' <summary>
    ''' The first ticked entry of a list from slot 1, or 0 when none is ticked.
    ''' </summary>
    Private Function ElsoJelolt(ByVal ch() As Boolean, ByVal nevek() As String) As Integer
        ' Walks from slot 1 and stops at the first empty name, so ticks past the end are ignored.
        ' For example, with names "x", "y", "" and only ch(2) ticked, the result is 2.
        Dim sz As Integer = 1
        Do Until nevek(sz) = ""
            If ch(sz) Then Return sz
            sz += 1
        Loop
        Return 0
    End Function

End Class
