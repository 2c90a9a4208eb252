Partial Public Class Form9
    Inherits System.Windows.Forms.Form

    Private Sub VScrollBar2_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles VScrollBar2.MouseWheel

    End Sub
    Private Sub VScrollBar2_Scroll(ByVal sender As Object, ByVal e As ScrollEventArgs) Handles VScrollBar2.Scroll
        ' Keeps the left bar at the same position as the right so both lists scroll together.
        ' Scroll comes before the bar takes its new value, so that value is read from e.
        val = e.NewValue
        VScrollBar1.Value = CInt(val)
        RefreshBoard()
    End Sub

    Private Sub PictureBox2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        val = 0
        VScrollBar1.Value = CInt(val)
        VScrollBar2.Value = CInt(val)
        ResetPictureImages()


        If PictureBox2.BorderStyle = BorderStyle.Fixed3D Then PictureBox2.BorderStyle = BorderStyle.FixedSingle Else PictureBox2.BorderStyle = BorderStyle.Fixed3D


        ' Selection flags are cleared for indices 1 to 100000; index 0 is not touched.
        For _currentIndex = 1 To 100000
            SelectedLeft(_currentIndex) = False
            SelectedRight(_currentIndex) = False
        Next

        hollenyom = 0
        befekete()
        RefreshBoard()
        VScrollBar1.Enabled = True
        VScrollBar2.Enabled = True


        _currentIndex = 1
        ' Rows are counted by walking Rows(2, i) until the first empty entry, so a gap ends the
        ' count.
        Do Until Rows(2, _currentIndex) = ""
            _currentIndex = _currentIndex + 1
        Loop
        _currentIndex = _currentIndex - 1

        ' Maximum is the row count minus 16, so 40 rows give 24. With 16 rows or fewer there is
        ' nothing to scroll, and both bars are disabled.
        If (_currentIndex + 9 - 25) > 0 Then
            VScrollBar1.Maximum = _currentIndex + 9 - 25
            VScrollBar2.Maximum = _currentIndex + 9 - 25
        Else
            VScrollBar1.Maximum = 0
            VScrollBar2.Maximum = 0
            VScrollBar1.Enabled = False
            VScrollBar2.Enabled = False
        End If

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Or evaluates both checks, and the sync starts only if both selected folders exist.
        If (My.Computer.FileSystem.DirectoryExists(ListBox1.SelectedItem) = False Or My.Computer.FileSystem.DirectoryExists(ListBox2.SelectedItem) = False) Then
            MsgBox("Az egyik kiválasztott mappa nem létezik!", MsgBoxStyle.Critical)
        Else

            PictureBox2.BorderStyle = BorderStyle.Fixed3D
            PictureBox3.BorderStyle = BorderStyle.Fixed3D
            PictureBox1.BorderStyle = BorderStyle.Fixed3D

            StartSync()
        End If
    End Sub
    Private Sub StartSync()
        For _currentIndex = 1 To 100000
            SelectedRight(_currentIndex) = False
            SelectedLeft(_currentIndex) = False
        Next

        hollenyom = 0
        befekete()

        Label1.Visible = True
        ProgressBar1.Visible = False
        folyamat.Text = ""
        Panel4.Visible = True

        Me.Icon = My.Resources.PD50
        Form1.NotifyIcon1.Icon = My.Resources.PD50
        Me.Update()
        Me.Update()
        ResetPictureImages()


        ListBox5.Items.Clear()
        ListBox3.Items.Clear()
        ' balMaradek and jobbMaradek are used up char by char in osszhas, so balMappa and jobbMappa
        ' keep the untouched paths passed to mappa and mappa1.
        balMaradek = ListBox1.Items(ListBox1.SelectedIndex)
        balMappa = ListBox1.Items(ListBox1.SelectedIndex)
        jobbMaradek = ListBox2.Items(ListBox2.SelectedIndex)
        jobbMappa = ListBox2.Items(ListBox2.SelectedIndex)
        foablak = Form1


        ' The group boxes, panels and buttons are disabled while the sync runs and are not
        ' re-enabled here.
        PollTimer.Enabled = True
        GroupBox1.Enabled = False
        GroupBox2.Enabled = False
        GroupBox3.Enabled = False
        Panel1.Enabled = False
        Panel2.Enabled = False
        Panel3.Enabled = False
        Button3.Enabled = False
        Button4.Enabled = False


        SyncWorker.RunWorkerAsync()
    End Sub

    Private Sub osszhas()
        Dim y, c As Double
        Dim talalt As Boolean


        ' Clears the extension list from the previous run, stopping at the first empty slot.
        _currentIndex = 0
        Do Until vege(_currentIndex) = ""
            vege(_currentIndex) = ""
            _currentIndex = _currentIndex + 1
        Loop


        If foablak.CheckBox2.Checked = True Then
            mindene = False
            _elementIndex = 1
            _extraTokens = 0
            c = 0


            ' Runs for indices 1 to CountElements - 1, and only checked entries contribute.
            Do Until _elementIndex = foablak.CountElements
                If foablak.elemekch(_elementIndex) = True Then


                    If InStr(foablak.elemek(_elementIndex), ";") <> 0 Then
                        _remainingText = foablak.elemek(_elementIndex)
                        Do Until _remainingText = ""
                            ' Write position is c + _extraTokens, where c counts entries and
                            ' _extraTokens counts the extras. For example, an entry yielding three
                            ' tokens fills slots 0, 1 and 2. _extraTokens then ends at 2, c at 1,
                            ' so the next entry writes slot 3.
                            vege(c + _extraTokens) = ReadNextToken()
                            _extraTokens = _extraTokens + 1
                        Loop
                        _extraTokens = _extraTokens - 1
                        c = c + 1
                    Else
                        ' Entries without a semicolon lose their first two characters.
                        vege(c + _extraTokens) = foablak.elemek(_elementIndex).Substring(2)
                        c = c + 1
                    End If
                End If
                _elementIndex = _elementIndex + 1
            Loop
            ' _extensionCount holds the number of extensions written.
            _extensionCount = c + _extraTokens
        Else
            ' With no type filter, vege stays empty, so the duplicate pass below does nothing.
            mindene = True
        End If


        _currentIndex = 0
        ' A later repeat of an earlier extension is removed by shifting the rest one slot left,
        ' and _extensionCount is reduced to match; the slot is checked again for what moved in.
        Do Until vege(_currentIndex) = ""

            talalt = False
            For y = 0 To _currentIndex - 1
                If vege(_currentIndex) = vege(y) Then
                    talalt = True
                    Exit For
                End If
            Next
            If talalt = True Then
                _extensionCount = _extensionCount - 1
                y = _currentIndex
                Do Until vege(y) = ""
                    vege(y) = vege(y + 1)
                    y = y + 1
                Loop
                vege(y) = ""
                _currentIndex = _currentIndex - 1
            End If

            _currentIndex = _currentIndex + 1
        Loop


        talalte = False
        ' A path containing a dot anywhere is taken for a file and not scanned, unless it is an
        ' existing folder.
        Do Until Len(balMaradek) = 0
            If balMaradek.Substring(0, 1) = "." Then talalte = True
            balMaradek = balMaradek.Substring(1)
        Loop
        If talalte = False Or My.Computer.FileSystem.DirectoryExists(balMappa) Then mappa(balMappa)

        talalte = False
        Do Until Len(jobbMaradek) = 0
            If jobbMaradek.Substring(0, 1) = "." Then talalte = True
            jobbMaradek = jobbMaradek.Substring(1)
        Loop
        If talalte = False Or My.Computer.FileSystem.DirectoryExists(jobbMappa) Then mappa1(jobbMappa)

        ' Set last, after both sides have been scanned.
        Status(0) = "VEG"
    End Sub

    ''' <summary>
    ''' The compare runs here, on a thread-pool thread. osszhas fills only fields and the two hidden
    ''' lists; PollTimer shows the result when Status(0) turns "VEG".
    ''' </summary>
    Private Sub SyncWorker_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles SyncWorker.DoWork
        osszhas()
    End Sub

    ''' <summary>
    ''' Carries out on the UI thread what the workers leave in Status: (2) "FO|text" goes to
    ''' folyamat, (3) holds one "PP" per row masolas has passed, (0) "VEG" ends a compare and (1)
    ''' "VEG" ends a copy. Both ends unlock what StartSync and Button4_Click disabled.
    ''' </summary>
    Private Sub PollTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PollTimer.Tick
        If Len(Status(2)) > 3 Then
            If Status(2).Substring(0, 3) = "FO|" Then
                folyamat.Text = Status(2).Substring(3)
                Status(2) = ""
            End If
        End If
        If Len(Status(3)) > 1 Then
            ' Clamped, because a Value past Maximum throws.
            If Len(Status(3)) / 2 < ProgressBar1.Maximum Then ProgressBar1.Value = Len(Status(3)) / 2 Else ProgressBar1.Value = ProgressBar1.Maximum
        End If
        If Status(0) = "VEG" Then
            Status(0) = ""
            ' With a type filter the lists are cut down to the wanted endings; repeats that
            ' differ only in case are dropped before the pairing in WriteResults.
            If mindene = False Then
                ellenkellorizni()
                ellenkellorizni1()
            End If
            kitorol()
            kitorol1()
            WriteResults()
            val = 0
            VScrollBar1.Value = val
            VScrollBar2.Value = val
            ' RefreshBoard leaves the filtered row count in _currentIndex.
            RefreshBoard()
            VScrollBar1.Enabled = True
            VScrollBar2.Enabled = True
            If _currentIndex + 9 - 25 > 0 Then
                VScrollBar1.Maximum = _currentIndex + 9 - 25
                VScrollBar2.Maximum = _currentIndex + 9 - 25
            Else
                VScrollBar1.Maximum = 0
                VScrollBar2.Maximum = 0
                VScrollBar1.Enabled = False
                VScrollBar2.Enabled = False
            End If
            PollTimer.Enabled = False
            Panel4.Visible = False
            GroupBox1.Enabled = True
            GroupBox2.Enabled = True
            GroupBox3.Enabled = True
            Panel1.Enabled = True
            Panel2.Enabled = True
            Panel3.Enabled = True
            Button3.Enabled = True
            If BSlotLabel1.Text <> "" Or HoverLabel1.Text <> "" Then
                Button4.Enabled = True
            Else
                Button4.Enabled = False
            End If
        End If
        If Status(1) = "VEG" Then
            Status(1) = ""
            Status(2) = ""
            Status(3) = ""
            SaveOutput()
            ' masolas has emptied Entries, so the selection, the bars and the board are cleared.
            ResetPictureImages()
            For _currentIndex = 1 To 100000
                SelectedLeft(_currentIndex) = False
                SelectedRight(_currentIndex) = False
            Next
            hollenyom = 0
            val = 0
            VScrollBar1.Maximum = 0
            VScrollBar2.Maximum = 0
            VScrollBar1.Enabled = False
            VScrollBar2.Enabled = False
            VScrollBar1.Value = 0
            VScrollBar2.Value = 0
            RefreshBoard()
            folyamat.Text = ""
            ProgressBar1.Value = 0
            PollTimer.Enabled = False
            Panel4.Visible = False
            GroupBox1.Enabled = True
            GroupBox2.Enabled = True
            GroupBox3.Enabled = True
            Panel1.Enabled = True
            Panel2.Enabled = True
            Panel3.Enabled = True
            Button3.Enabled = True
            If BSlotLabel1.Text <> "" Or HoverLabel1.Text <> "" Then
                Button4.Enabled = True
            Else
                Button4.Enabled = False
            End If
        End If
    End Sub

    Private Sub ellenkellorizni()
        Dim eleje, nev, kiterjesztes As String

        For _currentIndex = 0 To ListBox5.Items.Count - 1
            ' The last two characters of each item are left out of the comparison.
            eleje = ListBox5.Items.Item(_currentIndex).ToString.ToLower.Substring(0, Len(ListBox5.Items.Item(_currentIndex)) - 2)
            nev = eleje
            kiterjesztes = ""
            Do Until eleje = "" OrElse eleje.Substring(Len(eleje) - 1) = "."
                kiterjesztes = eleje.Substring(Len(eleje) - 1) & kiterjesztes
                eleje = eleje.Substring(0, Len(eleje) - 1)

            Loop

            Dim k As Double = 0
            Dim talalt As Boolean = False
            Do Until vege(k) = ""
                ' An item stays only if its lowercased name ends with one of the vege entries,
                ' which are lowercased at compare time.
                If vege(k).ToLower = Strings.Right(nev, Len(vege(k))) Then
                    talalt = True
                    Exit Do
                End If
                k = k + 1
            Loop


            If talalt = False Then
                ' RemoveAt shifts later items while the For bound stays fixed, so the scan
                ' restarts from the top after each removal.
                ListBox5.Items.RemoveAt(_currentIndex)
                ellenkellorizni()
                Exit Sub
            End If

        Next

    End Sub
    Private Sub ellenkellorizni1()
        Dim eleje, nev, kiterjesztes As String

        ' Same filter as ellenkellorizni, applied to ListBox3.
        For _currentIndex = 0 To ListBox3.Items.Count - 1
            eleje = ListBox3.Items.Item(_currentIndex).ToString.ToLower.Substring(0, Len(ListBox3.Items.Item(_currentIndex)) - 2)
            nev = eleje
            kiterjesztes = ""
            Do Until eleje = "" OrElse eleje.Substring(Len(eleje) - 1) = "."
                kiterjesztes = eleje.Substring(Len(eleje) - 1) & kiterjesztes
                eleje = eleje.Substring(0, Len(eleje) - 1)
            Loop

            Dim k As Double = 0
            Dim talalt As Boolean = False
            Do Until vege(k) = ""
                If vege(k).ToLower = Strings.Right(nev, Len(vege(k))) Then
                    talalt = True
                    Exit Do
                End If
                k = k + 1
            Loop


            If talalt = False Then
                ListBox3.Items.RemoveAt(_currentIndex)
                ellenkellorizni1()

                Exit Sub
            End If

        Next

    End Sub
    Private Sub kitorol1()
        ' Only neighbouring items are compared, case-insensitively, so a repeat is removed only
        ' where it sits next to its twin. Each removal restarts the scan.
        For _currentIndex = 1 To ListBox3.Items.Count - 1

            If ListBox3.Items(_currentIndex).ToString.ToLower = ListBox3.Items(_currentIndex - 1).ToString.ToLower Then
                ListBox3.Items.RemoveAt(_currentIndex)
                kitorol1()
                Exit Sub
            End If

        Next

    End Sub
    Private Sub kitorol()
        ' Same as kitorol1, applied to ListBox5.
        For _currentIndex = 1 To ListBox5.Items.Count - 1

            If ListBox5.Items(_currentIndex).ToString.ToLower = ListBox5.Items(_currentIndex - 1).ToString.ToLower Then
                ListBox5.Items.RemoveAt(_currentIndex)
                kitorol()
                Exit Sub
            End If

        Next

    End Sub

End Class
