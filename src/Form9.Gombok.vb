Partial Public Class Form9
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Reads up to the next ";", consumes the ";" and drops the first two characters. For
    ''' "x:abc;y:d;" it returns "abc" and leaves "y:d;". The text must contain a ";", and the token
    ''' must be at least two characters long, or Substring throws.
    ''' </summary>
    Private Function ReadNextToken()
        ' _currentToken and _remainingText are fields, so _remainingText must be loaded before the
        ' first call, and each later call resumes just after the ";" that the previous call
        ' consumed. Both fields are overwritten, and the returned value is the same string left in
        ' _currentToken.
        _currentToken = ""
        'szöveg.
        While Not _remainingText.Substring(0, 1) = ";"
            ' Characters move one at a time from the front of _remainingText to the end of
            ' _currentToken. For "x:abc;y:d;" five passes build "x:abc" and leave ";y:d;".
            _currentToken = _currentToken & _remainingText.Substring(0, 1)
            _remainingText = _remainingText.Substring(1)
        End While
        ' Consuming the ";" lets the next call begin at "y:d;". If it stayed in place, the next
        ' call would stop at once with an empty token and fail in Substring(2).
        _remainingText = _remainingText.Substring(1)

        _currentToken = _currentToken.Substring(2)

        Return _currentToken
    End Function

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim jelentes As String = ""
        ' Any error raised from here on, in the dialog, the list or ResetState, jumps to hiba,
        ' which shows a message and clears the dialog description.
        On Error GoTo hiba
        FolderBrowserDialog1.Description = "Válassza ki a hozzáadandó mappát!"

        FolderBrowserDialog1.ShowDialog()
        jelentes = FolderBrowserDialog1.SelectedPath
        ' SelectedPath is reset to "D:\" after every pick, so a cancelled dialog leaves "D:\" and
        ' is treated as no choice. D:\ itself can therefore never be added.
        If FolderBrowserDialog1.SelectedPath = "D:\" Then
            jelentes = ""
        End If

        ' An empty path, from a cancel or from the D:\ rule above, skips adding and selecting. The
        ' code below still resets SelectedPath and the board.
        If Not jelentes = "" Then
            ' Contains keeps each folder in the list once. Picking a folder already listed only
            ' selects it again, which still moves it to the top.
            If Not ListBox1.Items.Contains(jelentes) Then
                ListBox1.Items.Add(jelentes)
            End If
            ' Selecting the entry raises SelectedIndexChanged, which moves it to the top of the
            ' list.
            ListBox1.SelectedItem = jelentes
        End If
        FolderBrowserDialog1.SelectedPath = "D:\"
        ' Description is cleared after each use, so the shared dialog shows no description when
        ' Button2_Click opens it, because that handler sets none.
        FolderBrowserDialog1.Description = ""
        ' ResetState runs even after a cancel, so a cancelled dialog also clears the current
        ' board.
        ResetState()
        Exit Sub
hiba:
        MsgBox("Nem tudom betölteni a fájlt.", MsgBoxStyle.Critical)
        FolderBrowserDialog1.Description = ""
    End Sub

    ''' <summary>
    ''' Mirrors Button1_Click for ListBox2, sharing FolderBrowserDialog1 and its D:\ marker. It
    ''' neither sets nor clears Description, and its error path leaves SelectedPath as it was.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim jelentes As String = ""
        On Error GoTo hiba
        FolderBrowserDialog1.ShowDialog()
        jelentes = FolderBrowserDialog1.SelectedPath
        ' The same D:\ marker as in Button1_Click turns a cancel into an empty path.
        If FolderBrowserDialog1.SelectedPath = "D:\" Then
            jelentes = ""
        End If
        If Not jelentes = "" Then
            If Not ListBox2.Items.Contains(jelentes) Then
                ListBox2.Items.Add(jelentes)
            End If
            ' Selecting the path raises ListBox2_SelectedIndexChanged, which moves it to the top
            ' of ListBox2 in the same way as for ListBox1.
            ListBox2.SelectedItem = jelentes
        End If
        FolderBrowserDialog1.SelectedPath = "D:\"
        ResetState()
        Exit Sub
hiba:
        MsgBox("Nem tudom betölteni a fájlt.", MsgBoxStyle.Critical)
    End Sub

    ''' <summary>
    ''' lenyom is the shared Shift flag. ListBox1, ListBox2 and the form each set it on KeyDown, and
    ''' only the two lists clear it on KeyUp.
    ''' </summary>
    Private Sub ListBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListBox1.KeyDown
        ' The flag stays set until Shift is released in either list.
        If e.KeyValue = Keys.ShiftKey Then
            lenyom = True
        End If
    End Sub

    Private Sub ListBox1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListBox1.KeyUp
        ' Any Shift release in ListBox1 clears lenyom, even one pressed while ListBox2 or the form
        ' had focus.
        If e.KeyValue = Keys.ShiftKey Then
            lenyom = False
        End If
    End Sub

    ''' <summary>
    ''' Moving the picked folder to the top: with items A, B, C and C picked, balot(1)=C,
    ''' balot(2)=A, balot(3)=B, so the list is rebuilt as C, A, B. Index 0 or no selection skips the
    ''' reordering.
    ''' </summary>
    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged


        If Not ListBox1.SelectedIndex <= 0 Then
            ' All 100 slots of Form1.balot are blanked first, so names left from a longer earlier
            ' list cannot reappear when the slots are read back below.
            For _currentIndex = 1 To 100
                If Not Form1.balot(_currentIndex) = "" Then
                    Form1.balot(_currentIndex) = ""
                End If
            Next _currentIndex
            If Not ListBox1.SelectedItem = "" Then
                Form1.balot(1) = ListBox1.SelectedItem
                ' SelectedItem goes into slot 1 before RemoveAt, and RemoveAt runs before the
                ' copy. The picked folder is therefore written once, and the others keep their
                ' order from slot 2.
                ListBox1.Items.RemoveAt(ListBox1.SelectedIndex)
                For _currentIndex = 0 To ListBox1.Items.Count - 1
                    Form1.balot(_currentIndex + 2) = ListBox1.Items(_currentIndex)
                Next _currentIndex
            Else
                ' When the selected item equals "", nothing moves to the top and the list is
                ' copied unchanged from slot 1.
                For _currentIndex = 0 To ListBox1.Items.Count - 1
                    Form1.balot(_currentIndex + 1) = ListBox1.Items(_currentIndex)
                Next _currentIndex
            End If
            ' Clearing before the read-back leaves the list holding exactly the non-blank slots 1
            ' to 99, in slot order.
            ListBox1.Items.Clear()


            ' Only slots 1 to 99 are read back, and blank slots are skipped.
            For _currentIndex = 1 To 99
                If Not Form1.balot(_currentIndex) = "" Then ListBox1.Items.Add(Form1.balot(_currentIndex))
            Next _currentIndex

            ' This raises the event again, but index 0 fails the test above, so the reordering
            ' runs only once per pick.
            ListBox1.SelectedIndex = 0
        End If
        'vezérlő
        If Not ListBox1.SelectedItem = "" And Not ListBox2.SelectedItem = "" Then
            ' ListBox2_SelectedIndexChanged uses the same test, so whichever list changes, Button3
            ' is enabled only while both lists have a non-empty selected item.
            Button3.Enabled = True
        Else
            Button3.Enabled = False
        End If
        ' When the reordering ran, the SelectedIndex = 0 above re-entered this handler. ResetState
        ' therefore runs twice for such a pick, once in the nested call and once here.
        ResetState()
        ' Read after ResetState, because that call can change the label texts.
        If Not BSlotLabel1.Text = "" Or Not HoverLabel1.Text = "" Then
            Button4.Enabled = True
        Else
            Button4.Enabled = False
        End If
    End Sub

    Private Sub ListBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListBox2.KeyDown
        If e.KeyValue = Keys.ShiftKey Then
            lenyom = True
        End If
    End Sub

    Private Sub ListBox2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListBox2.KeyUp
        If e.KeyValue = Keys.ShiftKey Then
            lenyom = False
        End If
    End Sub

    ''' <summary>
    ''' Mirrors ListBox1_SelectedIndexChanged for ListBox2, with Form1.jobbot as the scratch array.
    ''' The picked folder moves to the top, Button3 and Button4 are updated the same way, and the
    ''' board is reset.
    ''' </summary>
    Private Sub ListBox2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox2.SelectedIndexChanged
        If Not ListBox2.SelectedIndex <= 0 Then
            For _currentIndex = 1 To 100
                If Not Form1.jobbot(_currentIndex) = "" Then
                    Form1.jobbot(_currentIndex) = ""
                End If
            Next _currentIndex
            If Not ListBox2.SelectedItem = "" Then
                Form1.jobbot(1) = ListBox2.SelectedItem
                ListBox2.Items.RemoveAt(ListBox2.SelectedIndex)
                For _currentIndex = 0 To ListBox2.Items.Count - 1
                    Form1.jobbot(_currentIndex + 2) = ListBox2.Items(_currentIndex)
                Next _currentIndex
            Else
                For _currentIndex = 0 To ListBox2.Items.Count - 1
                    Form1.jobbot(_currentIndex + 1) = ListBox2.Items(_currentIndex)
                Next _currentIndex
            End If
            ListBox2.Items.Clear()


            For _currentIndex = 1 To 99
                If Not Form1.jobbot(_currentIndex) = "" Then ListBox2.Items.Add(Form1.jobbot(_currentIndex))
            Next _currentIndex

            ListBox2.SelectedIndex = 0
        End If
        'vezérlő
        If Not ListBox1.SelectedItem = "" And Not ListBox2.SelectedItem = "" Then
            Button3.Enabled = True
        Else
            Button3.Enabled = False
        End If
        ResetState()
        If Not BSlotLabel1.Text = "" Or Not HoverLabel1.Text = "" Then
            Button4.Enabled = True
        Else
            Button4.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Forgets the board of the previous folder pair when a folder is added or picked: Entries,
    ''' the selection and the scroll position are cleared and the empty board is drawn, so
    ''' Button4 has nothing to copy until the next compare.
    ''' </summary>
    Private Sub ResetState()
        _currentIndex = 1
        ' Column 2 holds the code, and the first empty code marks the end. The scan blanks every
        ' entry up to that marker and leaves Entries reading as empty from index 1; entries after
        ' that marker are not reached.
        Do While Entries(2, _currentIndex) <> ""
            Entries(1, _currentIndex) = ""
            Entries(2, _currentIndex) = ""
            Entries(3, _currentIndex) = ""
            _currentIndex = _currentIndex + 1
        Loop
        ' Every flag in both arrays is cleared, whatever the row count, so no row counts as
        ' selected on the emptied board.
        For _currentIndex = 1 To 100000
            SelectedLeft(_currentIndex) = False
            SelectedRight(_currentIndex) = False
        Next _currentIndex
        hollenyom = 0
        val = 0
        ' Value is set to 0 before Maximum drops to 0, because a ScrollBar throws when Value would
        ' lie outside the range from Minimum to Maximum.
        VScrollBar1.Value = val
        VScrollBar2.Value = val
        VScrollBar1.Maximum = 0
        VScrollBar2.Maximum = 0
        ' The bars stay disabled until a handler that recounts the rows, such as
        ' PictureBox1_Click, turns them on again.
        VScrollBar1.Enabled = False
        VScrollBar2.Enabled = False
        ResetPictureImages()
        RefreshBoard()
    End Sub

    Private Sub VScrollBar1_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles VScrollBar1.MouseWheel

    End Sub


    ''' <summary>
    ''' val is the row offset under the first slot. The slot handlers read val plus their slot
    ''' number as the displayed row, so val 5 makes slot 1 show row 6 and slot 25 show row 30.
    ''' </summary>
    Private Sub VScrollBar1_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles VScrollBar1.Scroll
        ' Scroll comes before the bar takes its new value, so that value is read from e.
        val = e.NewValue
        ' The right bar always follows the left one, so both sides show the same rows.
        VScrollBar2.Value = val
        RefreshBoard()
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' The value goes to 0 before Maximum is lowered, so the value stays in range.
        val = 0
        VScrollBar1.Value = val
        VScrollBar2.Value = val
        ResetPictureImages()
        ' Fixed3D has the value 2, the border that the row mapping in torlikijelolt and the piece
        ' handlers tests. Each click therefore toggles whether entries coded J count as displayed
        ' rows.
        If PictureBox1.BorderStyle = BorderStyle.Fixed3D Then
            PictureBox1.BorderStyle = BorderStyle.FixedSingle
        Else
            PictureBox1.BorderStyle = BorderStyle.Fixed3D
        End If

        ' SelectedLeft and SelectedRight must have an upper bound of at least 100000.
        For _currentIndex = 1 To 100000
            SelectedLeft(_currentIndex) = False
            SelectedRight(_currentIndex) = False
        Next _currentIndex
        hollenyom = 0
        befekete()
        RefreshBoard()

        ' Both bars are enabled first and turned off again below when the new row count is too
        ' small to scroll.
        VScrollBar1.Enabled = True
        VScrollBar2.Enabled = True

        _currentIndex = 1
        ' Counts the filled rows from index 1. Rows needs an empty cell in column 2 after the last
        ' row.
        While Not Rows(2, _currentIndex) = ""
            _currentIndex = _currentIndex + 1
        End While
        ' The loop ends on the first empty code, one past the last row. So 40 filled rows leave
        ' 41, and this step gives 40.
        _currentIndex = _currentIndex - 1


        ' With 40 rows, Maximum = 40 + 9 - 25 = 24. With 16 rows or fewer, scrolling is turned
        ' off.
        If (_currentIndex + 9 - 25) > 0 Then
            ' Both bars get the same Maximum, so the VScrollBar2.Value = val in VScrollBar1_Scroll
            ' stays in range.
            VScrollBar1.Maximum = (_currentIndex + 9 - 25)
            VScrollBar2.Maximum = (_currentIndex + 9 - 25)
        Else
            VScrollBar1.Maximum = 0
            VScrollBar2.Maximum = 0
            VScrollBar1.Enabled = False
            VScrollBar2.Enabled = False
        End If
    End Sub

    Private Sub Button5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' With no selection or an empty list, RemoveAt and the reselect throw, and the error is
        ' skipped.
        On Error Resume Next
        ListBox1.Items.RemoveAt(ListBox1.SelectedIndex)
        ' Here Button3 depends on the two lists having equal, non-zero counts, not on both
        ' selections.
        If ListBox1.Items.Count = ListBox2.Items.Count And ListBox1.Items.Count > 0 Then Button3.Enabled = True Else Button3.Enabled = False

        ' When this changes the selection, ListBox1_SelectedIndexChanged runs, sets Button3 again
        ' from both selections and resets the board. The count rule above can therefore be
        ' overridden at once.
        ListBox1.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Mirrors Button5_Click for ListBox2, with the same count rule for Button3 and the same error
    ''' skipping.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button6.Click
        On Error Resume Next
        ListBox2.Items.RemoveAt(ListBox2.SelectedIndex)
        If ListBox1.Items.Count = ListBox2.Items.Count And ListBox1.Items.Count > 0 Then Button3.Enabled = True Else Button3.Enabled = False
        ListBox2.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Drops every row selection on both sides when the form background is clicked. Entries and the
    ''' scroll position are left as they are.
    ''' </summary>
    Private Sub Form9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click

        For _currentIndex = 1 To 100000
            SelectedLeft(_currentIndex) = False
            SelectedRight(_currentIndex) = False
        Next _currentIndex
        hollenyom = 0
        RefreshBoard()
        befekete()

    End Sub

    Private Sub Form9_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyValue = Keys.ShiftKey Then
            lenyom = True
        End If
    End Sub

    ''' <summary>
    ''' Each of the 25 BSlotLabel handlers passes its own slot number, 1 to 25, with "b" to lny.
    ''' </summary>
    Private Sub B1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BSlotLabel1.Click
        lny(1, "b")
    End Sub

    Private Sub B2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BSlotLabel2.Click
        lny(2, "b")
    End Sub

    Private Sub B3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BSlotLabel3.Click
        lny(3, "b")
    End Sub

    Private Sub B4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BSlotLabel4.Click
        lny(4, "b")
    End Sub

    Private Sub B5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BSlotLabel5.Click
        lny(5, "b")
    End Sub

    Private Sub B6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BSlotLabel6.Click
        lny(6, "b")
    End Sub

    Private Sub B7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BSlotLabel7.Click
        lny(7, "b")
    End Sub

    Private Sub B8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BSlotLabel8.Click
        lny(8, "b")
    End Sub

    Private Sub B9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BSlotLabel9.Click
        lny(9, "b")
    End Sub

    Private Sub B10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BSlotLabel10.Click
        lny(10, "b")
    End Sub

    Private Sub B11_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BSlotLabel11.Click
        lny(11, "b")
    End Sub

    Private Sub B12_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BSlotLabel12.Click
        lny(12, "b")
    End Sub

    Private Sub B13_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BSlotLabel13.Click
        lny(13, "b")
    End Sub

    Private Sub B14_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BSlotLabel14.Click
        lny(14, "b")
    End Sub

    Private Sub B15_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BSlotLabel15.Click
        lny(15, "b")
    End Sub

    Private Sub B16_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BSlotLabel16.Click
        lny(16, "b")
    End Sub

    Private Sub B17_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BSlotLabel17.Click
        lny(17, "b")
    End Sub

    Private Sub B18_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BSlotLabel18.Click
        lny(18, "b")
    End Sub

    Private Sub B19_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BSlotLabel19.Click
        lny(19, "b")
    End Sub

    Private Sub B20_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BSlotLabel20.Click
        lny(20, "b")
    End Sub

    Private Sub B21_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BSlotLabel21.Click
        lny(21, "b")
    End Sub

    Private Sub B22_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BSlotLabel22.Click
        lny(22, "b")
    End Sub

    Private Sub B23_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BSlotLabel23.Click
        lny(23, "b")
    End Sub

    Private Sub B24_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BSlotLabel24.Click
        lny(24, "b")
    End Sub

    Private Sub B25_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BSlotLabel25.Click
        lny(25, "b")
    End Sub

    ''' <summary>
    ''' j1 to j19 are wired to HoverLabel1 to HoverLabel19, and j20 to j25 to JSlotLabel20 to
    ''' JSlotLabel25. Each passes its slot number with "j" to lny.
    ''' </summary>
    Private Sub j1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles HoverLabel1.Click
        lny(1, "j")
    End Sub

    Private Sub j2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles HoverLabel2.Click
        lny(2, "j")
    End Sub

    Private Sub j3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles HoverLabel3.Click
        lny(3, "j")
    End Sub

    Private Sub j4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles HoverLabel4.Click
        lny(4, "j")
    End Sub

    Private Sub j5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles HoverLabel5.Click
        lny(5, "j")
    End Sub

    Private Sub j6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles HoverLabel6.Click
        lny(6, "j")
    End Sub

    Private Sub j7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles HoverLabel7.Click
        lny(7, "j")
    End Sub

    Private Sub j8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles HoverLabel8.Click
        lny(8, "j")
    End Sub

    Private Sub j9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles HoverLabel9.Click
        lny(9, "j")
    End Sub

    Private Sub j10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles HoverLabel10.Click
        lny(10, "j")
    End Sub

    Private Sub j11_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles HoverLabel11.Click
        lny(11, "j")
    End Sub

    Private Sub j12_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles HoverLabel12.Click
        lny(12, "j")
    End Sub

    Private Sub j13_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles HoverLabel13.Click
        lny(13, "j")
    End Sub

    Private Sub j14_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles HoverLabel14.Click
        lny(14, "j")
    End Sub

    Private Sub j15_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles HoverLabel15.Click
        lny(15, "j")
    End Sub

    Private Sub j16_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles HoverLabel16.Click
        lny(16, "j")
    End Sub

    Private Sub j17_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles HoverLabel17.Click
        lny(17, "j")
    End Sub

    Private Sub j18_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles HoverLabel18.Click
        lny(18, "j")
    End Sub

    Private Sub j19_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles HoverLabel19.Click
        lny(19, "j")
    End Sub

    Private Sub j20_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles JSlotLabel20.Click
        lny(20, "j")
    End Sub

    Private Sub j21_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles JSlotLabel21.Click
        lny(21, "j")
    End Sub

    Private Sub j22_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles JSlotLabel22.Click
        lny(22, "j")
    End Sub

    Private Sub j23_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles JSlotLabel23.Click
        lny(23, "j")
    End Sub

    Private Sub j24_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles JSlotLabel24.Click
        lny(24, "j")
    End Sub

    ''' <summary>
    ''' Slot 25 is the last on each side, matching the 25 in the scroll bar Maximum formula rows + 9
    ''' - 25.
    ''' </summary>
    Private Sub j25_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles JSlotLabel25.Click
        lny(25, "j")
    End Sub

End Class
