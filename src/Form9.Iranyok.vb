' Edits the rows of a two-folder file list in response to button and picture clicks: deleting
' selected files, recoding selected or clicked rows with J, B or S, and starting a background run
' over all rows. Each edit turns a displayed row number into a position in Entries by counting
' only entries whose code has its filter box (PictureBox1 to PictureBox3) raised. It then writes
' Entries, calls RefreshBoard and resizes both scroll bars from the new row count. SelectedLeft
' and SelectedRight hold the row selection across calls, and _currentIndex is a shared field
' reused as the loop counter by every method here.
Partial Public Class Form9
    Inherits System.Windows.Forms.Form

#Region "Szinkronizálás"
    ''' <summary>
    ''' Deletes the files behind every selected row, then clears those sides from Entries and drops
    ''' rows left with no file. On Error GoTo covers the whole method, so a failed delete skips all
    ''' later deletes and every Entries edit, and control goes to the recovery at m.
    ''' </summary>
    Private Sub torlikijelolt()
        On Error GoTo m
        Dim counted, pos, shiftPos As Double
        ' SelectedRight deletes the file in the ListBox1 folder (Rows column 1) and SelectedLeft
        ' the file in the ListBox2 folder (column 3); both are deleted when both flags are set for
        ' a row.
        For _currentIndex = 1 To 100000
            If SelectedRight(_currentIndex) = True Then
                My.Computer.FileSystem.DeleteFile(ListBox1.SelectedItem & Elvalaszto & Rows(1, _currentIndex))
            End If
            If SelectedLeft(_currentIndex) = True Then
                My.Computer.FileSystem.DeleteFile(ListBox2.SelectedItem & Elvalaszto & Rows(3, _currentIndex))
            End If
        Next
        ' Displayed rows are taken from the last one up, so a row removed or changed here never
        ' moves a displayed row still to come.
        For _currentIndex = 100000 To 1 Step -1
            If SelectedRight(_currentIndex) = True Or SelectedLeft(_currentIndex) = True Then
                counted = 1
                pos = 1
                ' Maps displayed row i to its Entries position by counting only entries whose code
                ' has its filter box raised (BorderStyle 2); pos -= 1 steps back onto the i-th.
                While counted <= _currentIndex
                    Select Case Entries(2, pos)
                        Case "J" : If PictureBox1.BorderStyle = 2 Then counted += 1
                        Case "B" : If PictureBox2.BorderStyle = 2 Then counted += 1
                        Case "S" : If PictureBox3.BorderStyle = 2 Then counted += 1
                    End Select
                    pos += 1
                End While
                pos -= 1
                ' A cleared ListBox1 side leaves the row its ListBox2 file and the code B, a
                ' cleared ListBox2 side its ListBox1 file and the code J.
                If SelectedRight(_currentIndex) = True Then Entries(1, pos) = "" : Entries(2, pos) = "B"
                If SelectedLeft(_currentIndex) = True Then Entries(3, pos) = "" : Entries(2, pos) = "J"
                ' A row with no file left is removed by shifting every later row up one. The copy
                ' stops at the row with an empty code, the end marker.
                If Entries(1, pos) = "" And Entries(3, pos) = "" Then
                    shiftPos = pos
                    Do Until Entries(2, shiftPos) = ""
                        Entries(1, shiftPos) = Entries(1, shiftPos + 1)
                        Entries(2, shiftPos) = Entries(2, shiftPos + 1)
                        Entries(3, shiftPos) = Entries(3, shiftPos + 1)
                        shiftPos += 1
                    Loop
                End If
            End If
        Next
        ' Every one of the 100000 flags is cleared, so no row stays selected for the next
        ' operation.
        For _currentIndex = 1 To 100000
            SelectedLeft(_currentIndex) = False
            SelectedRight(_currentIndex) = False
        Next
        ' hollenyom is zeroed and the board redrawn only after Entries has been fully edited, so
        ' the redraw sees the final rows.
        hollenyom = 0
        ResetPictureImages()
        RefreshBoard()
        befekete()
        VScrollBar1.Enabled = True
        VScrollBar2.Enabled = True
        _currentIndex = 1
        ' Counts rows up to the first empty code in Rows; the scroll maximum is that count + 9 -
        ' 25. For 30 rows the maximum is 14; with 16 rows or fewer no scrolling is needed, so both
        ' bars are zeroed and disabled.
        Do Until Rows(2, _currentIndex) = ""
            _currentIndex += 1
        Loop
        _currentIndex -= 1
        If _currentIndex + 9 - 25 > 0 Then
            VScrollBar1.Maximum = _currentIndex + 9 - 25
            VScrollBar2.Maximum = _currentIndex + 9 - 25
        Else
            VScrollBar1.Maximum = 0
            VScrollBar2.Maximum = 0
            VScrollBar1.Enabled = False
            VScrollBar2.Enabled = False
        End If
        Exit Sub
' Recovery path: after the message, a missing folder on either side ends the method. Otherwise all
' three filter boxes are raised and StartSync is called, and Button4 is enabled only when
' BSlotLabel1 or HoverLabel1 holds text. The selection flags are left as they were.
m:      MsgBox("A program nem tudja törölni a kijelölt fájlt/fájlokat. Lehet, hogy azokat egy másik program használja.", vbCritical)
        If Not My.Computer.FileSystem.DirectoryExists(ListBox1.SelectedItem) Or Not My.Computer.FileSystem.DirectoryExists(ListBox2.SelectedItem) Then MsgBox("Az egyik kiválasztott mappa nem létezik!", vbCritical) : Exit Sub
        PictureBox2.BorderStyle = 2
        PictureBox3.BorderStyle = 2
        PictureBox1.BorderStyle = 2
        StartSync()
        If BSlotLabel1.Text <> "" Or HoverLabel1.Text <> "" Then
            Button4.Enabled = True
        Else
            Button4.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' PictureBox4 shows border style 2 while the pointer is over it and style 1 after it leaves.
    ''' </summary>
    Private Sub PictureBox4_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox4.MouseEnter
        PictureBox4.BorderStyle = 2
    End Sub
    Private Sub PictureBox4_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox4.MouseLeave
        PictureBox4.BorderStyle = 1
    End Sub
#End Region
    '----------
    Private Sub ApplyPieceToSelection(ByVal piece As Object) ' AZ 3 GOMBBAL KULDOTT MOZGATO SUB
#Region "2 mozgatás"
        ' Sets the code of every selected row to piece. S is applied to any row coded J, S or B; J
        ' only where the row has a ListBox1-side file (Rows column 1) and B only where it has a
        ' ListBox2-side file (column 3), so a row is never coded toward a side with no file. Rows
        ' with any other code are left alone.
        Dim counted, pos As Double
        Dim talalt As Boolean = False
        For _currentIndex = 1 To 100000
            If SelectedRight(_currentIndex) = True Or SelectedLeft(_currentIndex) = True Then
                talalt = True
                counted = 1
                pos = 1
                ' Worked mapping: with Entries codes J, S, B and only the S box lowered, displayed
                ' row 2 gives J counted (counted 2), S skipped, B counted (counted 3), ending the
                ' loop at pos 4, so pos - 1 = 3 is the B entry.
                While counted <= _currentIndex
                    Select Case Entries(2, pos)
                        Case "J" : If PictureBox1.BorderStyle = 2 Then counted += 1
                        Case "B" : If PictureBox2.BorderStyle = 2 Then counted += 1
                        Case "S" : If PictureBox3.BorderStyle = 2 Then counted += 1
                    End Select
                    pos += 1
                End While
                pos -= 1 ' MÁR VAN KÉSZ EZ A VALTOZÓ
                ' The tests read Rows, the displayed snapshot, while writing Entries; since
                ' RefreshBoard runs only after the loop, every selected row is decided on the
                ' codes shown before this call.
                If piece = "S" Then
                    Select Case Rows(2, _currentIndex)
                        Case "J" : Entries(2, pos) = piece
                        Case "S" : Entries(2, pos) = piece
                        Case "B" : Entries(2, pos) = piece
                    End Select
                End If
                If piece = "J" Then
                    If Rows(1, _currentIndex) <> "" Then
                        Select Case Rows(2, _currentIndex)
                            Case "J" : Entries(2, pos) = piece
                            Case "S" : Entries(2, pos) = piece
                            Case "B" : Entries(2, pos) = piece
                        End Select
                    End If
                End If
                If piece = "B" Then
                    If Rows(3, _currentIndex) <> "" Then
                        Select Case Rows(2, _currentIndex)
                            Case "J" : Entries(2, pos) = piece
                            Case "S" : Entries(2, pos) = piece
                            Case "B" : Entries(2, pos) = piece
                        End Select
                    End If
                End If
            End If
        Next
        ' RefreshBoard runs once after all edits; the scroll bars here are sized from the Entries
        ' count, using the same count + 9 - 25 rule.
        RefreshBoard()

        VScrollBar1.Enabled = True
        VScrollBar2.Enabled = True
        _currentIndex = 1
        Do Until Entries(2, _currentIndex) = ""
            _currentIndex += 1
        Loop
        _currentIndex -= 1
        If _currentIndex + 9 - 25 > 0 Then
            VScrollBar1.Maximum = _currentIndex + 9 - 25
            VScrollBar2.Maximum = _currentIndex + 9 - 25
        Else
            VScrollBar1.Maximum = 0
            VScrollBar1.Enabled = False
            VScrollBar2.Enabled = False
            VScrollBar2.Maximum = 0
        End If
#End Region
    End Sub
    Private Sub RecomputeCellsAfterShift()
#Region "1 mozgatas"
        ' For each selected row, a J row becomes B when Rows shows a ListBox2-side file and S
        ' otherwise; a B row becomes J when its Entries position still holds a ListBox1-side file
        ' and S otherwise. S rows and other codes are not changed.
        Dim counted, pos As Double
        Dim talalt As Boolean = False
        For _currentIndex = 1 To 100000
            If SelectedRight(_currentIndex) = True Or SelectedLeft(_currentIndex) = True Then
                talalt = True
                counted = 1
                pos = 1
                While counted <= _currentIndex
                    Select Case Entries(2, pos)
                        Case "J" : If PictureBox1.BorderStyle = 2 Then counted += 1
                        Case "B" : If PictureBox2.BorderStyle = 2 Then counted += 1
                        Case "S" : If PictureBox3.BorderStyle = 2 Then counted += 1
                    End Select
                    pos += 1
                End While
                pos -= 1
                ' The J case tests the displayed Rows column 3 while the B case tests Entries
                ' column 1 at the mapped position; both refer to the same row because pos was
                ' mapped from _currentIndex.
                Select Case Rows(2, _currentIndex)
                    Case "J" : If Rows(3, _currentIndex) <> "" Then Entries(2, pos) = "B" Else Entries(2, pos) = "S"
                    Case "B" : If Entries(1, pos) <> "" Then Entries(2, pos) = "J" Else Entries(2, pos) = "S"
                End Select
            End If
        Next
        RefreshBoard()

        VScrollBar1.Enabled = True
        VScrollBar2.Enabled = True
        _currentIndex = 1
        Do Until Entries(2, _currentIndex) = ""
            _currentIndex += 1
        Loop
        _currentIndex -= 1
        If _currentIndex + 9 - 25 > 0 Then
            VScrollBar1.Maximum = _currentIndex + 9 - 25
            VScrollBar2.Maximum = _currentIndex + 9 - 25
        Else
            VScrollBar1.Maximum = 0
            VScrollBar2.Maximum = 0
            VScrollBar1.Enabled = False
            VScrollBar2.Enabled = False
        End If
#End Region
    End Sub
    '---------- AZ 1 (FEL/LE) MOZGATÓ SUBJA TOVÁBBI ALSUB-JÁVAL DE ELÁGAZÁS ITT VAN
    Private Sub PlacePieceAt(ByVal offset As Object)
        ' Handles a click on picture slot offset (1 to 25): the clicked displayed row is val +
        ' offset. When that row has an empty code it lies past the end of the list, and nothing
        ' changes, not even the scroll bars.
        Dim counted, pos As Double
        Dim talalt As Boolean = False
        If Rows(2, val + offset) = "" Then
        Else
            ' When any row is selected, the click recodes every selected row instead of the
            ' clicked one.
            For _currentIndex = 1 To 100000
                If SelectedRight(_currentIndex) = True Or SelectedLeft(_currentIndex) = True Then
                    talalt = True
                    counted = 1
                    pos = 1
                    While counted <= _currentIndex
                        Select Case Entries(2, pos)
                            Case "J" : If PictureBox1.BorderStyle = 2 Then counted += 1
                            Case "B" : If PictureBox2.BorderStyle = 2 Then counted += 1
                            Case "S" : If PictureBox3.BorderStyle = 2 Then counted += 1
                        End Select
                        pos += 1
                    End While
                    pos -= 1
                    Select Case Rows(2, _currentIndex)
                        ' Each click steps the code through a cycle: J becomes S; S becomes B when
                        ' a ListBox2-side file exists, otherwise J when a ListBox1-side file
                        ' exists; B becomes J when a ListBox1-side file exists, otherwise S. With
                        ' both files present repeated clicks give J, S, B, J. An S row with
                        ' neither file keeps S.
                        Case "J" : Entries(2, pos) = "S" ' elsõ helyre BARMI JÖHET
                        Case "S" : If Entries(3, pos) <> "" Then Entries(2, pos) = "B" Else If Entries(1, pos) <> "" Then Entries(2, pos) = "J"
                        Case "B" : If Entries(1, pos) <> "" Then Entries(2, pos) = "J" Else Entries(2, pos) = "S"
                    End Select
                End If
            Next
            ' talalt stays False only if no selection flag was set among the 100000, and then the
            ' same cycle is applied to the clicked row alone, mapped through the filter boxes the
            ' same way.
            If talalt = False Then
                counted = 1
                pos = 1
                While counted <= val + offset
                    Select Case Entries(2, pos)
                        Case "J" : If PictureBox1.BorderStyle = 2 Then counted += 1
                        Case "B" : If PictureBox2.BorderStyle = 2 Then counted += 1
                        Case "S" : If PictureBox3.BorderStyle = 2 Then counted += 1
                    End Select
                    pos += 1
                End While
                pos -= 1
                Select Case Rows(2, val + offset)
                    Case "J" : Entries(2, pos) = "S"
                    Case "S" : If Entries(3, pos) <> "" Then Entries(2, pos) = "B" Else If Entries(1, pos) <> "" Then Entries(2, pos) = "J"
                    Case "B" : If Entries(1, pos) <> "" Then Entries(2, pos) = "J" Else Entries(2, pos) = "S"
                End Select
            End If
            RefreshBoard()

            VScrollBar1.Enabled = True
            VScrollBar2.Enabled = True
            _currentIndex = 1
            Do Until Entries(2, _currentIndex) = ""
                _currentIndex += 1
            Loop
            _currentIndex -= 1
            If _currentIndex + 9 - 25 > 0 Then
                VScrollBar1.Maximum = _currentIndex + 9 - 25
                VScrollBar2.Maximum = _currentIndex + 9 - 25
            Else
                VScrollBar1.Maximum = 0
                VScrollBar2.Maximum = 0
                VScrollBar1.Enabled = False
                VScrollBar2.Enabled = False
            End If
        End If
    End Sub ' ÁTFUT A TARGYBA -- BARMI OTT, ahhol a val értéke van
    ''' <summary>
    ''' Each slot handler passes its fixed slot number; PlacePieceAt adds val to it, so the row
    ''' reached depends on val as well as on the slot.
    ''' </summary>
    Private Sub P1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles P1.Click
        PlacePieceAt(1)
    End Sub
    Private Sub P2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles P2.Click
        PlacePieceAt(2)
    End Sub
    Private Sub P3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClickImage3.Click
        PlacePieceAt(3)
    End Sub
    Private Sub P4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClickImage4.Click
        PlacePieceAt(4)
    End Sub
    Private Sub P5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClickImage5.Click
        PlacePieceAt(5)
    End Sub
    Private Sub P6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClickImage6.Click
        PlacePieceAt(6)
    End Sub
    Private Sub P7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClickImage7.Click
        PlacePieceAt(7)
    End Sub
    Private Sub P8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClickImage8.Click
        PlacePieceAt(8)
    End Sub
    Private Sub P9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClickImage9.Click
        PlacePieceAt(9)
    End Sub
    Private Sub P10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClickImage10.Click
        PlacePieceAt(10)
    End Sub
    Private Sub P11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClickImage11.Click
        PlacePieceAt(11)
    End Sub
    Private Sub P12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClickImage12.Click
        PlacePieceAt(12)
    End Sub
    Private Sub P13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClickImage13.Click
        PlacePieceAt(13)
    End Sub
    Private Sub P14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClickImage14.Click
        PlacePieceAt(14)
    End Sub
    Private Sub P15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClickImage15.Click
        PlacePieceAt(15)
    End Sub
    Private Sub P16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClickImage16.Click
        PlacePieceAt(16)
    End Sub
    Private Sub P17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClickImage17.Click
        PlacePieceAt(17)
    End Sub
    Private Sub P18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClickImage18.Click
        PlacePieceAt(18)
    End Sub
    Private Sub P19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClickImage19.Click
        PlacePieceAt(19)
    End Sub
    Private Sub P20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClickImage20.Click
        PlacePieceAt(20)
    End Sub
    Private Sub P21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClickImage21.Click
        PlacePieceAt(21)
    End Sub
    Private Sub P22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClickImage22.Click
        PlacePieceAt(22)
    End Sub
    Private Sub P23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClickImage23.Click
        PlacePieceAt(23)
    End Sub
    Private Sub P24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClickImage24.Click
        PlacePieceAt(24)
    End Sub
    Private Sub P25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClickImage25.Click
        PlacePieceAt(25)
    End Sub
#Region "Szinkronizálás"
    ''' <summary>
    ''' Writes kiment as one line to a fixed file path; OpenMode.Output replaces any earlier
    ''' content, and FreeFile supplies a file number not already open.
    ''' </summary>
    Private Sub SaveOutput()
        Dim path As String = "C:/Program Files/zenmevex/files.txt"
        Dim fileNum As Double = FreeFile()
        FileOpen(fileNum, path, OpenMode.Output)
        PrintLine(fileNum, kiment)
        FileClose(fileNum)
    End Sub
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Starts the run: kiment is emptied, the progress bar maximum is set to the displayed row
        ' count (the index of the first empty code minus 1, so 12 rows give 12), and the progress
        ' panel is shown.
        kiment = ""
        Label1.Visible = False
        ProgressBar1.Visible = True
        _currentIndex = 1
        Do Until Rows(2, _currentIndex) = ""
            _currentIndex += 1
        Loop
        ProgressBar1.Maximum = _currentIndex - 1
        ProgressBar1.Value = 0
        Panel4.Visible = True
        ' Me.Update repaints the progress display at once, before the controls are disabled and
        ' the background work begins.
        Me.Update()

        ' PollTimer is enabled and the groups, panels and both buttons are disabled while
        ' SecondWorker runs. Button4 being disabled also keeps a second click from calling
        ' RunWorkerAsync while the worker is busy, which BackgroundWorker rejects with an
        ' exception.
        PollTimer.Enabled = True
        GroupBox1.Enabled = False
        GroupBox2.Enabled = False
        GroupBox3.Enabled = False
        Panel1.Enabled = False
        Panel2.Enabled = False
        Panel3.Enabled = False
        Button3.Enabled = False
        Button4.Enabled = False
        ' The selected folder paths are copied into fields so the worker reads them from there
        ' instead of from the list boxes, which must only be touched on the UI thread.
        li2selit = ListBox2.SelectedItem
        li1selit = ListBox1.SelectedItem
        SecondWorker.RunWorkerAsync()
    End Sub
#End Region
    '----------
End Class
