Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies Button1's enabled state onto the add menu entry each time the mouse moves over the
    ''' files menu, so the entry matches Button1 when the menu is opened with the mouse.
    ''' </summary>
    Private Sub FájlokToolStripMenuItem_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles FájlokToolStripMenuItem.MouseMove
        HozzáadásToolStripMenuItem.Enabled = Button1.Enabled
    End Sub
    Private Sub BiztonságiMásolóIndításaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BiztonságiMásolóIndításaToolStripMenuItem.Click
        ' Any failure from Shell, such as the program file not being there, jumps to HIBA and
        ' shows an error box instead of raising.
        On Error GoTo HIBA
        ' Wait is False, so Shell returns at once and the timeout of -1 plays no part; the backup
        ' program runs as a separate process.
        Shell("C:/Program Files/zenmevex/Backup Maker/Backup Maker.exe", AppWinStyle.NormalFocus, False, -1)
        ' Exit Sub keeps the success path from falling through into the error label.
        Exit Sub
HIBA:
        MsgBox("A Biztonsági Másoló indítása során hiba lépett fel.", MsgBoxStyle.Critical)
    End Sub
    Private Sub uf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewerMenuItem.Click
        ' Toggles NewerMenuItem by hand: a checked item is unchecked, and the early exit stops the
        ' last line from checking it again.
        If NewerMenuItem.Checked = True Then
            NewerMenuItem.Checked = False
            Exit Sub
        End If
        NewerMenuItem.Checked = True
    End Sub
    Private Sub rf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OlderMenuItem.Click
        ' Same toggle as uf_Click, applied to OlderMenuItem.
        If OlderMenuItem.Checked = True Then
            OlderMenuItem.Checked = False
            Exit Sub
        End If
        OlderMenuItem.Checked = True
    End Sub
    Private Sub hcu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HcuMenuItem.Click
        ' NewerMenuItem alone picks the branch, and HcuMenuItem is given the same new state, so
        ' the two end in step even if they differed before; for example Newer checked and Hcu
        ' unchecked leaves both unchecked.
        If NewerMenuItem.Checked = True Then
            NewerMenuItem.Checked = False
            HcuMenuItem.Checked = False
        Else
            NewerMenuItem.Checked = True
            HcuMenuItem.Checked = True
        End If
    End Sub
    Private Sub hcr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HcrMenuItem.Click
        ' Mirror of hcu_Click for OlderMenuItem and HcrMenuItem, with OlderMenuItem choosing the
        ' branch.
        If OlderMenuItem.Checked = True Then
            OlderMenuItem.Checked = False
            HcrMenuItem.Checked = False
        Else
            OlderMenuItem.Checked = True
            HcrMenuItem.Checked = True
        End If
    End Sub
    Private Sub NévjegyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NévjegyToolStripMenuItem.Click
        ' Show is modeless, so it returns at once and the main form stays usable while the other
        ' form is open.
        nevjegy.Show()
    End Sub
    Private Sub OlvassElToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OlvassElToolStripMenuItem.Click
        ' Collapses the selection to the start of the text before showing, so the form opens with
        ' the caret at the top and nothing highlighted.
        olvass_el.TextBox1.Select(0, 0)
        olvass_el.Show()
    End Sub
    ''' <summary>
    ''' Compares a version number downloaded from the update server with the one stored locally.
    ''' When the remote one is larger and the user agrees, it saves state, fetches the updater,
    ''' starts it and ends the program.
    ''' </summary>
    Private Sub CheckForUpdates()
        folyamat.Text = "Frissítések keresése az interneten"
        ' Update repaints the form at once, so the status text is visible while the blocking
        ' download below runs.
        Me.Update()
        ' From here on, any error jumps to HIBA, which only clears the status text, and the check
        ' ends without a message. This covers the download, the file reads and the number
        ' conversion.
        On Error GoTo HIBA
        ' UpdateTicks is reset before anything can fail, so it is 0 whether or not the check
        ' succeeds.
        UpdateTicks = 0
        ' Without a network the check is skipped and only the status text is cleared.
        If My.Computer.Network.IsAvailable = True Then
            ' The remote version file goes into version1.txt, so the local version.txt stays
            ' intact for the comparison.
            letolt("http://updates.example/Szinkronizalas/version.txt", "C:/Program Files/zenmevex/Szinkronizalas/version1.txt")
            ' buffer1 is cleared here, so an empty downloaded file leaves it as "" and the Double
            ' conversion below fails into HIBA.
            buffer1 = ""
            buffer2 = ""
            ' FreeFile hands out an unused file number; a fresh one is taken for each open after
            ' the previous file is closed.
            filenum = FreeFile()
            FileOpen(filenum, "C:/Program Files/zenmevex/Szinkronizalas/version1.txt", OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)
            Do While Not EOF(filenum) ' Check for end of file.
                ' After the loop buffer1 holds the last line read, and only that line is used as
                ' the version. buffer2 gathers the text of both files but plays no part in the
                ' comparison.
                buffer1 = LineInput(filenum) ' Read line into variable.
                buffer2 = buffer2 & buffer1 & vbCrLf ' Add to text variable.
            Loop
            FileClose(filenum)
            Dim UjVerziodouble As Double
            ' This is an implicit string-to-Double conversion; text that is not a number raises an
            ' error and goes to HIBA.
            UjVerziodouble = buffer1
            filenum = FreeFile()
            ' The local file is read the same way, and a missing version.txt fails into HIBA.
            ' buffer1 is not cleared first, so an empty version.txt keeps the remote value. The
            ' numbers are then equal and no update is offered.
            FileOpen(filenum, "C:/Program Files/zenmevex/Szinkronizalas/version.txt", OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)
            Do While Not EOF(filenum) ' Check for end of file.
                buffer1 = LineInput(filenum) ' Read line into variable.
                buffer2 = buffer2 & buffer1 & vbCrLf ' Add to text variable.
            Loop
            FileClose(filenum)
            Dim RegiVersiodouble As Double
            RegiVersiodouble = buffer1
            ' Only a strictly larger remote number triggers the prompt. Local 1.2 against remote
            ' 1.3 offers an update; 1.3 against 1.3 does nothing.
            If RegiVersiodouble < UjVerziodouble Then
                ' IsMs is False only while the prompt is open; both answers set it back to True.
                IsMs = False
                If MsgBox("A Szinkronizálás nevű programnak megjelent egy új verziója. Le kívánja tölteni?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    IsMs = True
                    ' The shortcut is replaced only when one already exists.
                    If My.Computer.FileSystem.FileExists("C:/Program Files/zenmevex/Szinkronizalas/Szinkronizalas.lnk") = True Then
                        letolt("http://updates.example/Szinkronizalas/Szinkronizalas.lnk", "C:/Program Files/zenmevex/Szinkronizalas/Szinkronizalas.lnk")
                    End If
                    ' The current state is written to the .skr file here, before the program is
                    ' ended right after the updater is launched.
                    SaveState("C:/Program Files/zenmevex/Szinkronizalas/szinkronizal.skr")
                    ' The local version file is overwritten with the remote one now, so the next
                    ' check after the update compares equal numbers.
                    letolt("http://updates.example/Szinkronizalas/version.txt", "C:/Program Files/zenmevex/Szinkronizalas/version.txt")
                    letolt("http://updates.example/Szinkronizalas/Update.exe", "C:/Program Files/zenmevex/Szinkronizalas/Update.exe")
                    ' The path is wrapped in double quotes (character 34) because it contains
                    ' spaces. Shell does not wait, and the End that follows closes this program
                    ' while the updater keeps running.
                    Shell(Convert.ToChar(34) & "C:/Program Files/zenmevex/Szinkronizalas/Update.exe" & Convert.ToChar(34), AppWinStyle.NormalFocus, False, -1)
                    End
                Else
                    IsMs = True
                End If
            End If
        End If
        ' On the normal path the status text is cleared, and Exit Sub skips the error label.
        folyamat.Text = ""
        Exit Sub
HIBA:
        ' On the error path the status is cleared silently and no message is shown.
        folyamat.Text = ""
    End Sub
    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        ' Panel1 is enabled only while CheckBox2 is ticked. The button rules that follow are the
        ' same ones DeleteItem and chcang apply.
        If CheckBox2.Checked = False Then
            Panel1.Enabled = False
        Else
            Panel1.Enabled = True
        End If
        ' With CheckBox2 unticked, the element rule passes without any ticked element; with it
        ' ticked, at least one element must be ticked.
        If AnyElementChecked = True Or CheckBox2.Checked = False Then
            Button13.Enabled = True
        Else
            Button13.Enabled = False
        End If
        ' Button7 is set here only when all three text boxes are filled and the network is up;
        ' otherwise it is left for the later checks to turn off.
        If TextBox2.Text <> "" And TextBox3.Text <> "" And TextBox4.Text <> "" And My.Computer.Network.IsAvailable = True Then
            If AnyElementChecked = True Or CheckBox2.Checked = False Then
                Button7.Enabled = True
            Else
                Button7.Enabled = False
            End If
        End If
        If TextBox2.Text = "" Or TextBox3.Text = "" Or TextBox4.Text = "" Or My.Computer.Network.IsAvailable = False Then
            Button7.Enabled = False
        End If
        ' Buttons 4, 3 and 12 need a ticked file or path item plus the element rule. This block
        ' can also set Button7 True without looking at the text boxes.
        If AnyFileItemChecked = True Or AnyPathItemChecked = True Then
            If AnyElementChecked = True Or CheckBox2.Checked = False Then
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
        ' Runs after the block above, so empty text boxes or a missing network always leave
        ' Button7 off.
        If TextBox2.Text = "" Or TextBox3.Text = "" Or TextBox4.Text = "" Or My.Computer.Network.IsAvailable = False Then
            Button7.Enabled = False
        End If
        ' Only the Else branch acts. For example, all fields filled and a file ticked, but
        ' CheckBox2 ticked with no element ticked, leaves Button7 disabled.
        If AnyElementChecked = True Or CheckBox2.Checked = False Then
        Else
            Button7.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Counts the entries in elemek, which start at slot 1 and end at the first empty string, and
    ''' enables VS1 only when there are more than the 14 rows shown.
    ''' </summary>
    Private Sub szamolgat()
        Dim i As Double
        i = 1
        ' The loop needs an empty slot somewhere after the last entry in order to stop.
        Do While elemek(i) <> ""
            i = i + 1
        Loop
        ' i stops on the first empty slot, so i - 1 is the entry count. With 20 entries it stops
        ' at 21, giving 20, which enables VS1 with Maximum 20; 14 entries give 14 and disable it.
        i = i - 1
        If i > 14 Then
            VS1.Enabled = True
            VS1.Maximum = i
        Else
            VS1.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Same count for FileItems, but the result is the first empty slot plus 2. With 12 entries it
    ''' stops at 13 and gives 15, enabling FirstScrollBar with Maximum 15; 11 entries give 14 and
    ''' leave it disabled.
    ''' </summary>
    Private Sub szamolgat1()
        Dim i As Double
        i = 1
        Do While FileItems(i) <> ""
            i = i + 1
        Loop
        i = i + 2
        If i > 14 Then
            FirstScrollBar.Enabled = True
            FirstScrollBar.Maximum = i
        Else
            FirstScrollBar.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Same as szamolgat1, but for PathItems and ScrollBarThree, with the same +2 and the same
    ''' threshold of 14.
    ''' </summary>
    Private Sub szamolgat2()
        Dim i As Double
        i = 1
        Do While PathItems(i) <> ""
            i = i + 1
        Loop
        i = i + 2
        If i > 14 Then
            ScrollBarThree.Enabled = True
            ScrollBarThree.Maximum = i
        Else
            ScrollBarThree.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Redraws the eleven file-list rows: row r shows FileItems(FirstScrollBar.Value + r) with its
    ''' tick from fich, and its Ft and Sz links appear only on filled rows.
    ''' </summary>
    Public Sub irog1()
        ' Setting Checked below raises CheckedChanged. With csekolhate False, chcang1 ignores
        ' those events, so redrawing never rewrites fich or the buttons.
        csekolhate = False
        ' With FirstScrollBar.Value = 2, this first row shows slot 3 and the last row shows slot
        ' 13.
        If FileItems(FirstScrollBar.Value + 1) <> "" Then
            CheckBoxOne.Visible = True
            CheckBoxOne.Text = FileItems(FirstScrollBar.Value + 1)
            FtLinkOne.Visible = True
            SzLinkOne.Visible = True
            CheckBoxOne.Checked = fich(FirstScrollBar.Value + 1)
        Else
            CheckBoxOne.Visible = False
            FtLinkOne.Visible = False
            SzLinkOne.Visible = False
        End If
        If FileItems(FirstScrollBar.Value + 2) <> "" Then
            F2.Visible = True
            F2.Text = FileItems(FirstScrollBar.Value + 2)
            F2.Checked = fich(FirstScrollBar.Value + 2)
            FtLinkTwo.Visible = True
            SzLinkTwo.Visible = True
        Else
            F2.Visible = False
            FtLinkTwo.Visible = False
            SzLinkTwo.Visible = False
        End If
        If FileItems(FirstScrollBar.Value + 3) <> "" Then
            F3.Visible = True
            F3.Text = FileItems(FirstScrollBar.Value + 3)
            F3.Checked = fich(FirstScrollBar.Value + 3)
            FtLinkThree.Visible = True
            SzLinkThree.Visible = True
        Else
            F3.Visible = False
            FtLinkThree.Visible = False
            SzLinkThree.Visible = False
        End If
        If FileItems(FirstScrollBar.Value + 4) <> "" Then
            F4.Visible = True
            F4.Text = FileItems(FirstScrollBar.Value + 4)
            F4.Checked = fich(FirstScrollBar.Value + 4)
            FtLinkFour.Visible = True
            SzLinkFour.Visible = True
        Else
            F4.Visible = False
            FtLinkFour.Visible = False
            SzLinkFour.Visible = False
        End If
        If FileItems(FirstScrollBar.Value + 5) <> "" Then
            F5.Visible = True
            F5.Text = FileItems(FirstScrollBar.Value + 5)
            F5.Checked = fich(FirstScrollBar.Value + 5)
            FtLinkFive.Visible = True
            SzLinkFive.Visible = True
        Else
            F5.Visible = False
            FtLinkFive.Visible = False
            SzLinkFive.Visible = False
        End If
        If FileItems(FirstScrollBar.Value + 6) <> "" Then
            F6.Visible = True
            F6.Text = FileItems(FirstScrollBar.Value + 6)
            F6.Checked = fich(FirstScrollBar.Value + 6)
            FtLinkSix.Visible = True
            SzLinkSix.Visible = True
        Else
            F6.Visible = False
            FtLinkSix.Visible = False
            SzLinkSix.Visible = False
        End If
        If FileItems(FirstScrollBar.Value + 7) <> "" Then
            F7.Visible = True
            F7.Text = FileItems(FirstScrollBar.Value + 7)
            F7.Checked = fich(FirstScrollBar.Value + 7)
            FtLinkSeven.Visible = True
            SzLinkSeven.Visible = True
        Else
            F7.Visible = False
            FtLinkSeven.Visible = False
            SzLinkSeven.Visible = False
        End If
        If FileItems(FirstScrollBar.Value + 8) <> "" Then
            F8.Visible = True
            F8.Text = FileItems(FirstScrollBar.Value + 8)
            F8.Checked = fich(FirstScrollBar.Value + 8)
            FtLinkEight.Visible = True
            SzLinkEight.Visible = True
        Else
            F8.Visible = False
            FtLinkEight.Visible = False
            SzLinkEight.Visible = False
        End If
        If FileItems(FirstScrollBar.Value + 9) <> "" Then
            F9.Visible = True
            F9.Text = FileItems(FirstScrollBar.Value + 9)
            F9.Checked = fich(FirstScrollBar.Value + 9)
            FtLinkNine.Visible = True
            SzLinkNine.Visible = True
        Else
            F9.Visible = False
            FtLinkNine.Visible = False
            SzLinkNine.Visible = False
        End If
        If FileItems(FirstScrollBar.Value + 10) <> "" Then
            F10.Visible = True
            F10.Text = FileItems(FirstScrollBar.Value + 10)
            F10.Checked = fich(FirstScrollBar.Value + 10)
            FtLinkTen.Visible = True
            SzLinkTen.Visible = True
        Else
            F10.Visible = False
            FtLinkTen.Visible = False
            SzLinkTen.Visible = False
        End If
        If FileItems(FirstScrollBar.Value + 11) <> "" Then
            CheckBoxEleven.Visible = True
            CheckBoxEleven.Text = FileItems(FirstScrollBar.Value + 11)
            CheckBoxEleven.Checked = fich(FirstScrollBar.Value + 11)
            FtLinkEleven.Visible = True
            SzLinkEleven.Visible = True
        Else
            CheckBoxEleven.Visible = False
            FtLinkEleven.Visible = False
            SzLinkEleven.Visible = False
        End If
        ' User ticks are honoured again only after every row has been set.
        csekolhate = True
        ' The range is recomputed after each redraw, so additions or removals change whether
        ' FirstScrollBar can scroll.
        szamolgat1()
    End Sub
    ''' <summary>
    ''' Program-list counterpart of irog1: eleven rows show PathItems(ScrollBarThree.Value + r)
    ''' ticked from pich, with the delete and edit links only on filled rows.
    ''' </summary>
    Public Sub irog2()
        ' Same guard as in irog1, so chcang2 ignores the Checked changes made here.
        csekolhate = False
        If PathItems(ScrollBarThree.Value + 1) <> "" Then
            OptionCheckBox1.Visible = True
            OptionCheckBox1.Text = PathItems(ScrollBarThree.Value + 1)
            FdLinkOne.Visible = True
            LinkLabel1.Visible = True
            OptionCheckBox1.Checked = pich(ScrollBarThree.Value + 1)
        Else
            OptionCheckBox1.Visible = False
            FdLinkOne.Visible = False
            LinkLabel1.Visible = False
        End If
        If PathItems(ScrollBarThree.Value + 2) <> "" Then
            OptionCheckBox2.Visible = True
            OptionCheckBox2.Text = PathItems(ScrollBarThree.Value + 2)
            OptionCheckBox2.Checked = pich(ScrollBarThree.Value + 2)
            FdLinkTwo.Visible = True
            LinkLabel2.Visible = True
        Else
            OptionCheckBox2.Visible = False
            FdLinkTwo.Visible = False
            LinkLabel2.Visible = False
        End If
        If PathItems(ScrollBarThree.Value + 3) <> "" Then
            OptionCheckBox3.Visible = True
            OptionCheckBox3.Text = PathItems(ScrollBarThree.Value + 3)
            OptionCheckBox3.Checked = pich(ScrollBarThree.Value + 3)
            FdLinkThree.Visible = True
            LinkLabel3.Visible = True
        Else
            OptionCheckBox3.Visible = False
            FdLinkThree.Visible = False
            LinkLabel3.Visible = False
        End If
        If PathItems(ScrollBarThree.Value + 4) <> "" Then
            OptionCheckBox4.Visible = True
            OptionCheckBox4.Text = PathItems(ScrollBarThree.Value + 4)
            OptionCheckBox4.Checked = pich(ScrollBarThree.Value + 4)
            FdLinkFour.Visible = True
            LinkLabel4.Visible = True
        Else
            OptionCheckBox4.Visible = False
            FdLinkFour.Visible = False
            LinkLabel4.Visible = False
        End If
        If PathItems(ScrollBarThree.Value + 5) <> "" Then
            OptionCheckBox5.Visible = True
            OptionCheckBox5.Text = PathItems(ScrollBarThree.Value + 5)
            OptionCheckBox5.Checked = pich(ScrollBarThree.Value + 5)
            FdLinkFive.Visible = True
            LinkLabel5.Visible = True
        Else
            OptionCheckBox5.Visible = False
            FdLinkFive.Visible = False
            LinkLabel5.Visible = False
        End If
        If PathItems(ScrollBarThree.Value + 6) <> "" Then
            OptionCheckBox6.Visible = True
            OptionCheckBox6.Text = PathItems(ScrollBarThree.Value + 6)
            OptionCheckBox6.Checked = pich(ScrollBarThree.Value + 6)
            FdLinkSix.Visible = True
            ELinkSix.Visible = True
        Else
            OptionCheckBox6.Visible = False
            FdLinkSix.Visible = False
            ELinkSix.Visible = False
        End If
        If PathItems(ScrollBarThree.Value + 7) <> "" Then
            OptionCheckBox7.Visible = True
            OptionCheckBox7.Text = PathItems(ScrollBarThree.Value + 7)
            OptionCheckBox7.Checked = pich(ScrollBarThree.Value + 7)
            FdLinkSeven.Visible = True
            ELinkSeven.Visible = True
        Else
            OptionCheckBox7.Visible = False
            FdLinkSeven.Visible = False
            ELinkSeven.Visible = False
        End If
        If PathItems(ScrollBarThree.Value + 8) <> "" Then
            OptionCheckBox8.Visible = True
            OptionCheckBox8.Text = PathItems(ScrollBarThree.Value + 8)
            OptionCheckBox8.Checked = pich(ScrollBarThree.Value + 8)
            FdLinkEight.Visible = True
            ELinkEight.Visible = True
        Else
            OptionCheckBox8.Visible = False
            FdLinkEight.Visible = False
            ELinkEight.Visible = False
        End If
        If PathItems(ScrollBarThree.Value + 9) <> "" Then
            OptionCheckBox9.Visible = True
            OptionCheckBox9.Text = PathItems(ScrollBarThree.Value + 9)
            OptionCheckBox9.Checked = pich(ScrollBarThree.Value + 9)
            FdLinkNine.Visible = True
            ELinkNine.Visible = True
        Else
            OptionCheckBox9.Visible = False
            FdLinkNine.Visible = False
            ELinkNine.Visible = False
        End If
        If PathItems(ScrollBarThree.Value + 10) <> "" Then
            Option10CheckBox.Visible = True
            Option10CheckBox.Text = PathItems(ScrollBarThree.Value + 10)
            Option10CheckBox.Checked = pich(ScrollBarThree.Value + 10)
            FdLinkTen.Visible = True
            ELinkTen.Visible = True
        Else
            Option10CheckBox.Visible = False
            FdLinkTen.Visible = False
            ELinkTen.Visible = False
        End If
        If PathItems(ScrollBarThree.Value + 11) <> "" Then
            Option11CheckBox.Visible = True
            Option11CheckBox.Text = PathItems(ScrollBarThree.Value + 11)
            Option11CheckBox.Checked = pich(ScrollBarThree.Value + 11)
            FileLinkLabel11.Visible = True
            ELinkEleven.Visible = True
        Else
            Option11CheckBox.Visible = False
            FileLinkLabel11.Visible = False
            ELinkEleven.Visible = False
        End If
        csekolhate = True
        ' Once the rows are drawn, szamolgat2 updates ScrollBarThree's range to the current number
        ' of entries.
        szamolgat2()
    End Sub
    ''' <summary>
    ''' Redraws the fourteen element rows: row r shows elemek(VS1.Value + r) ticked from elemekch,
    ''' and its D delete link shows only when that slot is filled.
    ''' </summary>
    Private Sub ShowElementOptions()
        ' While csekolhate is False, chcang ignores the CheckedChanged events raised by the
        ' assignments below.
        csekolhate = False
        ' With VS1.Value = 3 the rows show slots 4 to 17; with VS1.Value = 0 they show slots 1 to
        ' 14.
        If elemek(VS1.Value + 1) <> "" Then
            C1.Visible = True
            C1.Text = elemek(VS1.Value + 1)
            D1.Visible = True
            C1.Checked = elemekch(VS1.Value + 1)
        Else
            C1.Visible = False
            D1.Visible = False
        End If
        If elemek(VS1.Value + 2) <> "" Then
            C2.Visible = True
            C2.Text = elemek(VS1.Value + 2)
            C2.Checked = elemekch(VS1.Value + 2)
            D2.Visible = True
        Else
            C2.Visible = False
            D2.Visible = False
        End If
        If elemek(VS1.Value + 3) <> "" Then
            C3.Visible = True
            C3.Text = elemek(VS1.Value + 3)
            C3.Checked = elemekch(VS1.Value + 3)
            D3.Visible = True
        Else
            C3.Visible = False
            D3.Visible = False
        End If
        If elemek(VS1.Value + 4) <> "" Then
            C4.Visible = True
            C4.Text = elemek(VS1.Value + 4)
            C4.Checked = elemekch(VS1.Value + 4)
            D4.Visible = True
        Else
            C4.Visible = False
            D4.Visible = False
        End If
        If elemek(VS1.Value + 5) <> "" Then
            C5.Visible = True
            C5.Text = elemek(VS1.Value + 5)
            C5.Checked = elemekch(VS1.Value + 5)
            D5.Visible = True
        Else
            C5.Visible = False
            D5.Visible = False
        End If
        If elemek(VS1.Value + 6) <> "" Then
            C6.Visible = True
            C6.Text = elemek(VS1.Value + 6)
            C6.Checked = elemekch(VS1.Value + 6)
            D6.Visible = True
        Else
            C6.Visible = False
            D6.Visible = False
        End If
        If elemek(VS1.Value + 7) <> "" Then
            C7.Visible = True
            C7.Text = elemek(VS1.Value + 7)
            C7.Checked = elemekch(VS1.Value + 7)
            D7.Visible = True
        Else
            C7.Visible = False
            D7.Visible = False
        End If
        If elemek(VS1.Value + 8) <> "" Then
            C8.Visible = True
            C8.Text = elemek(VS1.Value + 8)
            C8.Checked = elemekch(VS1.Value + 8)
            D8.Visible = True
        Else
            C8.Visible = False
            D8.Visible = False
        End If
        If elemek(VS1.Value + 9) <> "" Then
            C9.Visible = True
            C9.Text = elemek(VS1.Value + 9)
            C9.Checked = elemekch(VS1.Value + 9)
            D9.Visible = True
        Else
            C9.Visible = False
            D9.Visible = False
        End If
        If elemek(VS1.Value + 10) <> "" Then
            C10.Visible = True
            C10.Text = elemek(VS1.Value + 10)
            C10.Checked = elemekch(VS1.Value + 10)
            D10.Visible = True
        Else
            C10.Visible = False
            D10.Visible = False
        End If
        If elemek(VS1.Value + 11) <> "" Then
            C11.Visible = True
            C11.Text = elemek(VS1.Value + 11)
            C11.Checked = elemekch(VS1.Value + 11)
            D11.Visible = True
        Else
            C11.Visible = False
            D11.Visible = False
        End If
        If elemek(VS1.Value + 12) <> "" Then
            C12.Visible = True
            C12.Text = elemek(VS1.Value + 12)
            C12.Checked = elemekch(VS1.Value + 12)
            D12.Visible = True
        Else
            C12.Visible = False
            D12.Visible = False
        End If
        If elemek(VS1.Value + 13) <> "" Then
            C13.Visible = True
            C13.Text = elemek(VS1.Value + 13)
            C13.Checked = elemekch(VS1.Value + 13)
            D13.Visible = True
        Else
            C13.Visible = False
            D13.Visible = False
        End If
        If elemek(VS1.Value + 14) <> "" Then
            C14.Visible = True
            C14.Text = elemek(VS1.Value + 14)
            C14.Checked = elemekch(VS1.Value + 14)
            D14.Visible = True
        Else
            C14.Visible = False
            D14.Visible = False
        End If
        csekolhate = True
        ' szamolgat resizes VS1 after each redraw, which matters after a delete has shortened the
        ' list.
        szamolgat()
    End Sub
    ''' <summary>
    ''' This link is visible only when row 1 holds an entry, because ShowElementOptions hides D1 on
    ''' an empty slot.
    ''' </summary>
    Private Sub D1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles D1.LinkClicked
        DeleteItem(1)
    End Sub

    ''' <summary>
    ''' Downloads url into file, overwriting it. Errors reach the caller.
    ''' </summary>
    Private Sub letolt(ByVal url As String, ByVal file As String)
        ' Uses an empty user name and password, no progress dialog and a timeout of 100000
        ' milliseconds (100 seconds). A failure here inside CheckForUpdates is caught by that
        ' method's On Error handler.
        My.Computer.Network.DownloadFile(url, file, "", "", False, 100000, True)
        ' Windows starts any downloaded program; Mono's Shell starts one named by a relative path
        ' only with its run bit.
        If file.EndsWith(".exe") And Environment.OSVersion.Platform = PlatformID.Unix Then chmod(file, &O755)
    End Sub

    ''' <summary>
    ''' Binds chmod from the C library. &amp;O755 is octal for read, write and execute for the
    ''' owner, and read and execute for group and others. letolt calls it only when the platform is
    ''' Unix.
    ''' </summary>
    <Runtime.InteropServices.DllImport("libc")>
    Private Shared Function chmod(ByVal path As String, ByVal mode As Integer) As Integer
    End Function

End Class
