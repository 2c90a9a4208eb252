' Menu, toolbar and picture-box handlers for Form9, plus the copy routine its background worker
' runs. Row arrays pair a relative path on the left (column 1) and the right (column 3) with a
' direction code in column 2: "J" copies left to right, "B" copies right to left, "S" is skipped
' by the copy. masolas walks those rows, copying files and reporting progress through the shared
' Status array, then sets Status(1) to "VEG". Several handlers repeat the same steps: clear
' selections, redraw, and size both scroll bars from the row count. The form-level _currentIndex
' is the loop counter in nearly every method here, the worker's copy included.
Partial Public Class Form9
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies every row marked "J" or "B" between the folders in li1selit and li2selit, then
    ''' empties Entries one row at a time. Rows are read from index 1 until the first row whose
    ''' direction code is empty.
    ''' </summary>
    Private Sub masolas()
        ' Counts the Entries rows removed by the second loop. It rises by one per pass, in step
        ' with _currentIndex.
        Dim buj As Double = 0
        For _currentIndex = 1 To 100000
            If Rows(2, _currentIndex) = "J" Then
                ' Builds the full destination path and then trims characters from the end up to
                ' the last separator, leaving its parent folder. For li2selit "D:\b" and row
                ' "x\y.txt", be becomes "D:\b\x".
                Dim be As String = li2selit & Elvalaszto & Rows(1, _currentIndex)
                Do While Not Strings.Right(be, 1) = Elvalaszto
                    be = Mid(be, 1, Len(be) - 1)
                Loop
                ' Drops the trailing separator so DirectoryExists and MkDir get a plain folder
                ' path.
                be = Mid(be, 1, Len(be) - 1)
                If My.Computer.FileSystem.DirectoryExists(be) = False Then MkDir(be)
                ' FileCopy throws if the destination file already exists. Nothing in this method
                ' catches that.
                FileCopy(li1selit & Elvalaszto & Rows(1, _currentIndex), li2selit & Elvalaszto & Rows(1, _currentIndex))
                ' Keeps a record of each written destination path, each one followed by "|".
                kiment = kiment & li2selit & Elvalaszto & Rows(1, _currentIndex) & "|"
                ' Progress text is "FO|" plus the current bar percentage and the path. With Value
                ' 30 and Maximum 120 it reads "FO|25%  Másolás: ...".
                Status(2) = "FO|" & Math.Round(ProgressBar1.Value / ProgressBar1.Maximum * 100) & "%  Másolás: " & li2selit & Elvalaszto & Rows(1, _currentIndex)
            End If
            ' Mirror of the "J" branch: source is li2selit with the right-side path in column 3,
            ' and the destination is li1selit.
            If Rows(2, _currentIndex) = "B" Then
                Dim be As String = li1selit & Elvalaszto & Rows(3, _currentIndex)
                Do While Not Strings.Right(be, 1) = Elvalaszto
                    be = Mid(be, 1, Len(be) - 1)
                Loop
                be = Mid(be, 1, Len(be) - 1)
                If My.Computer.FileSystem.DirectoryExists(be) = False Then MkDir(be)
                FileCopy(li2selit & Elvalaszto & Rows(3, _currentIndex), li1selit & Elvalaszto & Rows(3, _currentIndex))
                kiment = kiment & li1selit & Elvalaszto & Rows(3, _currentIndex) & "|"
                ' The path shown here is built from li2selit, the source side, not the destination
                ' written to kiment.
                Status(2) = "FO|" & Math.Round(ProgressBar1.Value / ProgressBar1.Maximum * 100) & "%  Másolás: " & li2selit & Elvalaszto & Rows(3, _currentIndex)
            End If
            ' The stop test comes after both copy branches, which is harmless because an empty
            ' code matches neither branch.
            If Rows(2, _currentIndex) = "" Then Exit For
            ' Status(3) grows by two characters for each row passed, so its length counts the rows
            ' handled so far.
            Status(3) = Status(3) + "PP"
        Next


        For _currentIndex = 1 To 100000
            Dim pos, ketp As Double
            ketp = 1
            pos = 1
            ' Because buj always equals _currentIndex - 1, the bound is 0 on every pass. The
            ' search therefore always ends at pos 1, and the J/B counting never runs.
            Do Until ketp > _currentIndex - 1 - buj
                If Entries(2, pos) = "J" Then ketp = ketp + 1
                If Entries(2, pos) = "B" Then ketp = ketp + 1
                pos = pos + 1
            Loop
            Dim shiftPos As Double
            shiftPos = pos
            ' Exits when the first row is already empty, which ends the removal once Entries has
            ' been emptied.
            If Entries(2, shiftPos) = "" Then Exit For
            ' Shifts each following row up by one, overwriting row shiftPos. The copy stops after
            ' the empty terminator row has been pulled up, so exactly one row is removed per pass.
            Do Until Entries(2, shiftPos) = ""
                Entries(1, shiftPos) = Entries(1, shiftPos + 1)
                Entries(2, shiftPos) = Entries(2, shiftPos + 1)
                Entries(3, shiftPos) = Entries(3, shiftPos + 1)
                shiftPos = shiftPos + 1
            Loop
            buj = buj + 1
        Next

        ' Setting "VEG" comes only after both loops finish, so it also marks the point where
        ' Entries is empty.
        Status(1) = "VEG"
    End Sub

    ''' <summary>
    ''' The copy runs here, on a thread-pool thread, with the folders Button4_Click copied to
    ''' li1selit and li2selit; PollTimer ends it when Status(1) turns "VEG".
    ''' </summary>
    Private Sub SecondWorker_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles SecondWorker.DoWork
        masolas()
    End Sub

    ''' <summary>
    ''' Scrolls both panes to the top and toggles PictureBox3's border. It then clears every
    ''' selection flag, redraws, and recomputes the scroll range.
    ''' </summary>
    Private Sub PictureBox3_Click(sender As Object, e As EventArgs) Handles PictureBox3.Click
        val = 0
        VScrollBar1.Value = val
        VScrollBar2.Value = val
        ResetPictureImages()
        If PictureBox3.BorderStyle = Windows.Forms.BorderStyle.Fixed3D Then
            PictureBox3.BorderStyle = Windows.Forms.BorderStyle.FixedSingle
        Else
            PictureBox3.BorderStyle = Windows.Forms.BorderStyle.Fixed3D
        End If
        ' Both selection arrays are cleared over the same 1 to 100000 range the copy loop uses as
        ' its row limit.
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
        ' Counts rows up to the first empty direction code, so _currentIndex ends up as the row
        ' count and is 0 when row 1 is empty.
        Do While Not Rows(2, _currentIndex) = ""
            _currentIndex = _currentIndex + 1
        Loop
        _currentIndex = _currentIndex - 1
        ' The scroll maximum is rows minus 16. For 40 rows both bars get Maximum 24. For 10 rows
        ' the result is negative, so both bars are set to 0 and disabled.
        If _currentIndex + 9 - 25 > 0 Then
            VScrollBar1.Maximum = _currentIndex + 9 - 25
            VScrollBar2.Maximum = _currentIndex + 9 - 25
        Else
            VScrollBar1.Maximum = 0
            VScrollBar2.Maximum = 0
            VScrollBar1.Enabled = False
            VScrollBar2.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Hides this form rather than closing it, so its state stays as it is, and brings Form1 back.
    ''' </summary>
    Private Sub BezárásToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BezárásToolStripMenuItem.Click
        Me.Hide()
        Form1.Show()
    End Sub

    ''' <summary>
    ''' Runs StartSync, then enables Button4 (synchronise) when either result label shows text. The
    ''' integers 1 and 0 convert to True and False.
    ''' </summary>
    Private Sub ÖsszehasonlításToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ÖsszehasonlításToolStripMenuItem.Click
        StartSync()
        If BSlotLabel1.Text <> "" Or HoverLabel1.Text <> "" Then
            Button4.Enabled = 1
        Else
            Button4.Enabled = 0
        End If

    End Sub

    Private Sub SzinkronizálásToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles SzinkronizálásToolStripMenuItem1.Click
        Button4_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Copies the enabled state of Button3 and Button4 onto the submenu each time it is clicked.
    ''' The MouseMove handler below does the same on hover.
    ''' </summary>
    Private Sub SzinkronizálásToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SzinkronizálásToolStripMenuItem.Click
        ÖsszehasonlításToolStripMenuItem.Enabled = Button3.Enabled
        SzinkronizálásToolStripMenuItem1.Enabled = Button4.Enabled
    End Sub

    Private Sub SzinkronizálásToolStripMenuItem_MouseMove(sender As Object, e As MouseEventArgs) Handles SzinkronizálásToolStripMenuItem.MouseMove
        ÖsszehasonlításToolStripMenuItem.Enabled = Button3.Enabled
        SzinkronizálásToolStripMenuItem1.Enabled = Button4.Enabled
    End Sub

    ''' <summary>
    ''' Adds a left-side folder chosen in Form1's shared FolderBrowserDialog to ListBox1.
    ''' </summary>
    Private Sub TallózásToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TallózásToolStripMenuItem.Click
        Dim ujMappa As String = ""
        On Error GoTo Hiba
        ' Clearing SelectedPath first means a cancelled dialog leaves it empty, and the next check
        ' then exits without adding anything.
        Form1.FolderBrowserDialog1.SelectedPath = ""
        Form1.FolderBrowserDialog1.ShowDialog()
        ujMappa = Form1.FolderBrowserDialog1.SelectedPath
        If ujMappa = "" Then Exit Sub
        ListBox1.Items.Add(ujMappa)
        ListBox1.SelectedIndex = 0
        ' Enables comparing only when both lists hold the same number of folders and each has a
        ' selection. And evaluates every operand, so all three checks always run.
        If ListBox1.Items.Count = ListBox2.Items.Count And ListBox1.SelectedItem <> "" And ListBox2.SelectedItem <> "" Then
            Button3.Enabled = True
        Else
            Button3.Enabled = False
        End If
        Exit Sub
Hiba:
        ' Any error raised from the On Error line onward lands here, including errors from the
        ' dialog or the list updates.
        MsgBox("Nem tudom betölteni a fájlt.", MsgBoxStyle.Critical)
    End Sub

    Private Sub TörlésToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TörlésToolStripMenuItem.Click
        ' Errors are skipped one statement at a time. With no selection (index -1), RemoveAt fails
        ' and the list stays unchanged.
        On Error Resume Next
        ListBox1.Items.RemoveAt(ListBox1.SelectedIndex)
        ' This check compares only the counts, not the selections, and needs a folder on each side.
        If ListBox1.Items.Count = ListBox2.Items.Count And ListBox1.Items.Count > 0 Then
            Button3.Enabled = True
        Else
            Button3.Enabled = False
        End If
        ' On an emptied list, setting index 0 raises an error that Resume Next passes over.
        ListBox1.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Mirrors Button1 and Button5 onto the left-side submenu items, so a menu choice is only
    ''' available when the matching button is.
    ''' </summary>
    Private Sub BalOldalToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BalOldalToolStripMenuItem.Click
        TallózásToolStripMenuItem.Enabled = Button1.Enabled
        TörlésToolStripMenuItem.Enabled = Button5.Enabled
    End Sub

    Private Sub BalOldalToolStripMenuItem_MouseMove(sender As Object, e As MouseEventArgs) Handles BalOldalToolStripMenuItem.MouseMove
        TallózásToolStripMenuItem.Enabled = Button1.Enabled
        TörlésToolStripMenuItem.Enabled = Button5.Enabled
    End Sub

    ''' <summary>
    ''' Right-side twin of the left browse handler: the folder goes to ListBox2, with the same
    ''' Button3 rule.
    ''' </summary>
    Private Sub TallózásToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles TallózásToolStripMenuItem1.Click
        Dim ujMappa As String = ""
        On Error GoTo Hiba
        Form1.FolderBrowserDialog1.SelectedPath = ""
        Form1.FolderBrowserDialog1.ShowDialog()
        ujMappa = Form1.FolderBrowserDialog1.SelectedPath
        If ujMappa = "" Then Exit Sub
        ListBox2.Items.Add(ujMappa)
        ListBox2.SelectedIndex = 0
        If ListBox1.Items.Count = ListBox2.Items.Count And ListBox1.SelectedItem <> "" And ListBox2.SelectedItem <> "" Then
            Button3.Enabled = True
        Else
            Button3.Enabled = False
        End If
        Exit Sub
Hiba:
        MsgBox("Nem tudom betölteni a fájlt.", MsgBoxStyle.Critical)
    End Sub

    Private Sub TörlésToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles TörlésToolStripMenuItem1.Click
        On Error Resume Next
        ' With nothing selected in ListBox2, RemoveAt fails and Resume Next passes over it.
        ListBox2.Items.RemoveAt(ListBox2.SelectedIndex)
        If ListBox1.Items.Count = ListBox2.Items.Count And ListBox1.Items.Count > 0 Then
            Button3.Enabled = True
        Else
            Button3.Enabled = False
        End If
        ListBox2.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Mirrors Button2 and Button6 onto the right-side submenu items.
    ''' </summary>
    Private Sub JobbOldalToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles JobbOldalToolStripMenuItem.Click
        TallózásToolStripMenuItem1.Enabled = Button2.Enabled
        TörlésToolStripMenuItem1.Enabled = Button6.Enabled
    End Sub

    Private Sub JobbOldalToolStripMenuItem_MouseMove(sender As Object, e As MouseEventArgs) Handles JobbOldalToolStripMenuItem.MouseMove
        TallózásToolStripMenuItem1.Enabled = Button2.Enabled
        TörlésToolStripMenuItem1.Enabled = Button6.Enabled
    End Sub

    ''' <summary>
    ''' Same reset and scroll sizing as the PictureBox3 handler, but it toggles PictureBox2 and
    ''' leaves the scroll position where it is.
    ''' </summary>
    Private Sub BalNyílToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BalNyílToolStripMenuItem.Click
        ResetPictureImages()
        If PictureBox2.BorderStyle = Windows.Forms.BorderStyle.Fixed3D Then
            PictureBox2.BorderStyle = Windows.Forms.BorderStyle.FixedSingle
        Else
            PictureBox2.BorderStyle = Windows.Forms.BorderStyle.Fixed3D
        End If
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
        Do While Not Rows(2, _currentIndex) = ""
            _currentIndex = _currentIndex + 1
        Loop
        _currentIndex = _currentIndex - 1
        If _currentIndex + 9 - 25 > 0 Then
            VScrollBar1.Maximum = _currentIndex + 9 - 25
            VScrollBar2.Maximum = _currentIndex + 9 - 25
        Else
            VScrollBar1.Maximum = 0
            VScrollBar2.Maximum = 0
            VScrollBar1.Enabled = False
            VScrollBar2.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Like the PictureBox3 click, but without setting val and the scroll bars back to 0.
    ''' </summary>
    Private Sub EgyenlőToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EgyenlőToolStripMenuItem.Click
        ResetPictureImages()
        If PictureBox3.BorderStyle = Windows.Forms.BorderStyle.Fixed3D Then
            PictureBox3.BorderStyle = Windows.Forms.BorderStyle.FixedSingle
        Else
            PictureBox3.BorderStyle = Windows.Forms.BorderStyle.Fixed3D
        End If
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
        Do While Not Rows(2, _currentIndex) = ""
            _currentIndex = _currentIndex + 1
        Loop
        _currentIndex = _currentIndex - 1
        If _currentIndex + 9 - 25 > 0 Then
            VScrollBar1.Maximum = _currentIndex + 9 - 25
            VScrollBar2.Maximum = _currentIndex + 9 - 25
        Else
            VScrollBar1.Maximum = 0
            VScrollBar2.Maximum = 0
            VScrollBar1.Enabled = False
            VScrollBar2.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Toggles PictureBox1's border, with the same reset and scroll sizing as the other arrow
    ''' items.
    ''' </summary>
    Private Sub JobbNyílToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles JobbNyílToolStripMenuItem.Click
        ResetPictureImages()
        If PictureBox1.BorderStyle = Windows.Forms.BorderStyle.Fixed3D Then
            PictureBox1.BorderStyle = Windows.Forms.BorderStyle.FixedSingle
        Else
            PictureBox1.BorderStyle = Windows.Forms.BorderStyle.Fixed3D
        End If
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
        Do While Not Rows(2, _currentIndex) = ""
            _currentIndex = _currentIndex + 1
        Loop
        _currentIndex = _currentIndex - 1
        If _currentIndex + 9 - 25 > 0 Then
            VScrollBar1.Maximum = _currentIndex + 9 - 25
            VScrollBar2.Maximum = _currentIndex + 9 - 25
        Else
            VScrollBar1.Maximum = 0
            VScrollBar2.Maximum = 0
            VScrollBar1.Enabled = False
            VScrollBar2.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Also bound to PictureBox4's click. torlikijelolt runs only after the user answers Yes.
    ''' </summary>
    Private Sub KijelöltFájlokTörléseToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KijelöltFájlokTörléseToolStripMenuItem.Click, PictureBox4.Click
        If MsgBox("Biztosan törölni kívánja a kijelölt fájlokat?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then torlikijelolt()
    End Sub

    ''' <summary>
    ''' "J" is the code masolas reads as copy left to right.
    ''' </summary>
    Private Sub JobbraToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles JobbraToolStripMenuItem.Click
        ApplyPieceToSelection("J")
    End Sub

    ''' <summary>
    ''' "S" matches neither branch in masolas, so rows marked this way are not copied.
    ''' </summary>
    Private Sub ÜresToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ÜresToolStripMenuItem.Click
        ApplyPieceToSelection("S")
    End Sub

    ''' <summary>
    ''' "B" is the code masolas reads as copy right to left.
    ''' </summary>
    Private Sub BalraToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BalraToolStripMenuItem.Click
        ApplyPieceToSelection("B")
    End Sub

    Private Sub MegfordítToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MegfordítToolStripMenuItem.Click
        RecomputeCellsAfterShift()
    End Sub

    Private Sub mj_Click(sender As Object, e As EventArgs) Handles MjMenuItem.Click
        minjob()
    End Sub

    ''' <summary>
    ''' Sets every Entries row to "J" where a left-side path exists and to "S" otherwise, then
    ''' redraws and sizes the scroll bars.
    ''' </summary>
    Private Sub minjob()
        _currentIndex = 1
        ' Walks rows until column 2 is empty. A row with an empty code would end the walk early.
        Do While Not Entries(2, _currentIndex) = ""
            If Not Entries(1, _currentIndex) = "" Then
                Entries(2, _currentIndex) = "J"
            Else
                Entries(2, _currentIndex) = "S"
            End If
            _currentIndex = _currentIndex + 1
        Loop
        RefreshBoard()
        VScrollBar1.Enabled = True
        VScrollBar2.Enabled = True
        _currentIndex = 1
        Do While Not Entries(2, _currentIndex) = ""
            _currentIndex = _currentIndex + 1
        Loop
        _currentIndex = _currentIndex - 1
        ' Uses the same rows-minus-16 rule as the other handlers, but here the count comes from
        ' Entries rather than Rows.
        If _currentIndex + 9 - 25 > 0 Then
            VScrollBar1.Maximum = _currentIndex + 9 - 25
            VScrollBar2.Maximum = _currentIndex + 9 - 25
        Else
            VScrollBar1.Maximum = 0
            VScrollBar2.Maximum = 0
            VScrollBar1.Enabled = False
            VScrollBar2.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Right-side counterpart of minjob: rows with a path in column 3 get "B", and the rest get
    ''' "S".
    ''' </summary>
    Private Sub minbal()
        _currentIndex = 1
        Do While Not Entries(2, _currentIndex) = ""
            If Not Entries(3, _currentIndex) = "" Then
                Entries(2, _currentIndex) = "B"
            Else
                Entries(2, _currentIndex) = "S"
            End If
            _currentIndex = _currentIndex + 1
        Loop
        RefreshBoard()
        VScrollBar1.Enabled = True
        VScrollBar2.Enabled = True
        _currentIndex = 1
        Do While Not Entries(2, _currentIndex) = ""
            _currentIndex = _currentIndex + 1
        Loop
        _currentIndex = _currentIndex - 1
        If _currentIndex + 9 - 25 > 0 Then
            VScrollBar1.Maximum = _currentIndex + 9 - 25
            VScrollBar2.Maximum = _currentIndex + 9 - 25
        Else
            VScrollBar1.Maximum = 0
            VScrollBar2.Maximum = 0
            VScrollBar1.Enabled = False
            VScrollBar2.Enabled = False
        End If
    End Sub


    Private Sub mb_Click(sender As Object, e As EventArgs) Handles MbMenuItem.Click
        minbal()
    End Sub
End Class
