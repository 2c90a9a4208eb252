' Copies files between a source and a target location while comparing their timestamps, asks the
' user through Form5 when the two sides disagree, and gathers the file lists and folders that such
' copying needs. Copy progress and status are reported by writing into the shared mithajt array,
' and every path that gets written is appended to kiment, separated by "|". CollectFiles only
' appends to _fileList and never clears it, so a caller that wants a fresh list must empty it
' first. The TextBox1 handlers add typed entries to elemek and then recompute which buttons are
' enabled from the form's current state.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies sourceFile to targetFile, or the other way if the user asks. Two files whose
    ''' modification times fall on the same date and lie less than 5 seconds apart are treated as
    ''' identical and are not copied.
    ''' </summary>
    Private Sub SyncFilePair(ByVal targetFile As Object, ByVal sourceFile As Object) 'tenyleges_masolasok
        If My.Computer.FileSystem.FileExists(sourceFile) = True Then
            ' Long paths are cut to their last 90 characters so the status line stays readable; a
            ' 120-character path shows only characters 31 to 120.
            If Len(sourceFile) > 90 Then
                ' The percentage comes from ProgressBar2, so value 30 of maximum 120 shows as
                ' "25%".
                mithajt(7) = "FO|" & Math.Round(ProgressBar2.Value / ProgressBar2.Maximum * 100) & "%   Másolás folyamatban: " & sourceFile.ToString.Substring(Len(sourceFile) - 90)
            Else
                mithajt(7) = "FO|" & Math.Round(ProgressBar2.Value / ProgressBar2.Maximum * 100) & "%   Másolás folyamatban: " & sourceFile
            End If
            If My.Computer.FileSystem.FileExists(targetFile) = True Then
                ' Both times are split by hand from their default string form, which is assumed to
                ' be a date, a space, then hours:minutes:seconds; the loops below consume these
                ' _TimeText fields piece by piece.
                _sourceTimeText = FileDateTime(sourceFile).ToString
                _targetTimeText = FileDateTime(targetFile).ToString
                _sourceTimePart = ""
                _targetTimePart = ""
                ' Everything before the first space is the date part; it is compared as plain text
                ' and not as a date.
                While _sourceTimeText.Substring(0, 1) <> " "
                    _sourceTimePart = _sourceTimePart & _sourceTimeText.Substring(0, 1)
                    _sourceTimeText = _sourceTimeText.Substring(1)
                End While
                _sourceTimeText = _sourceTimeText.Substring(1)
                While _targetTimeText.Substring(0, 1) <> " "
                    _targetTimePart = _targetTimePart & _targetTimeText.Substring(0, 1)
                    _targetTimeText = _targetTimeText.Substring(1)
                End While
                _targetTimeText = _targetTimeText.Substring(1)
                ' The seconds comparison only runs when both dates read the same, so 23:59:58 and
                ' 00:00:01 on the next day fall through to the full FileDateTime comparison below.
                If _sourceTimePart = _targetTimePart Then
                    _sourceTimePart = ""
                    _targetTimePart = ""
                    While _sourceTimeText.Substring(0, 1) <> ":"
                        _sourceTimePart = _sourceTimePart & _sourceTimeText.Substring(0, 1)
                        _sourceTimeText = _sourceTimeText.Substring(1)
                    End While
                    _sourceTimeText = _sourceTimeText.Substring(1)
                    While _targetTimeText.Substring(0, 1) <> ":"
                        _targetTimePart = _targetTimePart & _targetTimeText.Substring(0, 1)
                        _targetTimeText = _targetTimeText.Substring(1)
                    End While
                    _targetTimeText = _targetTimeText.Substring(1)
                    ' The hours go first and are scaled to seconds; minutes and seconds are added
                    ' after the next colon split.
                    _sourceSeconds = CDbl(_sourceTimePart) * 3600
                    _targetSeconds = CDbl(_targetTimePart) * 3600
                    _sourceTimePart = ""
                    _targetTimePart = ""
                    While _sourceTimeText.Substring(0, 1) <> ":"
                        _sourceTimePart = _sourceTimePart & _sourceTimeText.Substring(0, 1)
                        _sourceTimeText = _sourceTimeText.Substring(1)
                    End While
                    _sourceTimeText = _sourceTimeText.Substring(1)
                    While _targetTimeText.Substring(0, 1) <> ":"
                        _targetTimePart = _targetTimePart & _targetTimeText.Substring(0, 1)
                        _targetTimeText = _targetTimeText.Substring(1)
                    End While
                    _targetTimeText = _targetTimeText.Substring(1)
                    ' The seconds are whatever text is left after the second colon; for example,
                    ' 14:03:10 gives 14*3600 + 3*60 + 10 = 50590.
                    _sourceSeconds = _sourceSeconds + CDbl(_sourceTimePart) * 60 + CDbl(_sourceTimeText)
                    _targetSeconds = _targetSeconds + CDbl(_targetTimePart) * 60 + CDbl(_targetTimeText)
                    ' The tolerance is strictly under 5 seconds either way, so 50590 against 50593
                    ' is skipped, but 50590 against 50595 is not.
                    If (_targetSeconds - _sourceSeconds < 5) And (_targetSeconds - _sourceSeconds > -5) Then GoTo kihagy
                End If
                ' The target is newer than the source, so copying would overwrite newer data; the
                ' user decides through Form5.
                If FileDateTime(sourceFile) < FileDateTime(targetFile) Then
                    ' When mindigUjabbnal is True the dialog is skipped and the eredmeny left by an
                    ' earlier answer is applied again.
                    If mindigUjabbnal = False Then
                        Form5.Label2.Text = "(" & sourceFile & ")"
                        Form5.Label1.Text = "A célhelyen újabb fájlt találtam, mint a forráshelyen. Mit tegyek?"
                        ' form5m tells Form5 which case it is showing: True when the target is
                        ' newer, False when the target is older.
                        form5m = True
                        Form5.ShowDialog()
                    End If
                    ' After the dialog closes, 1 copies source over target, 2 copies target back
                    ' over source, and 3 leaves the sub at once, which also skips the progress
                    ' update at kihagy.
                    Select Case eredmeny
                        Case 1
                            FileCopy(sourceFile, targetFile)
                            ' kiment collects every written path with a "|" after each, so it can
                            ' be split again later.
                            kiment = kiment & targetFile & "|"
                        Case 2
                            FileCopy(targetFile, sourceFile)
                            kiment = kiment & sourceFile & "|"
                        Case 3
                            Exit Sub
                    End Select
                ElseIf FileDateTime(sourceFile) > FileDateTime(targetFile) Then
                    If mindigRegebbinel = False Then
                        Form5.Label2.Text = "(" & sourceFile & ")"
                        Form5.Label1.Text = "A célhelyen régebbi fájlt találtam, mint a forráshelyen. Mit tegyek?"
                        form5m = False
                        Form5.ShowDialog()
                    End If
                    Select Case eredmeny1
                        Case 1
                            FileCopy(sourceFile, targetFile)
                            kiment = kiment & targetFile & "|"
                        Case 2
                            FileCopy(targetFile, sourceFile)
                            kiment = kiment & sourceFile & "|"
                        Case 3
                            Exit Sub
                    End Select
                Else
                    FileCopy(sourceFile, targetFile)
                    kiment = kiment & targetFile & "|"
                End If
            Else
                ' A missing target file is simply created by copying; no timestamps or dialog are
                ' involved.
                FileCopy(sourceFile, targetFile)
                kiment = kiment & targetFile & "|"
            End If
kihagy:

            ' Progress is not drawn here: a token is appended to mithajt(4) ("PVAL" while the bar
            ' is below its maximum, "PVA0" once it is full), and mithajt(6) is set to "UPD".
            If ProgressBar2.Value < ProgressBar2.Maximum Then
                mithajt(4) = mithajt(4) & "PVAL"
                mithajt(6) = "UPD"
            Else
                mithajt(4) = mithajt(4) & "PVA0"
                mithajt(6) = "UPD"
            End If
        End If
    End Sub


    ''' <summary>
    ''' Same parsing and 5-second tolerance as SyncFilePair. Here only a source that is newer than
    ''' the target brings up the dialog; in every other case the source is copied over the target
    ''' without asking.
    ''' </summary>
    Private Sub SyncFilePairReversed(ByVal targetFile As Object, ByVal sourceFile As Object) 'tenyleges_masolasok
        If My.Computer.FileSystem.FileExists(sourceFile) = True Then
            If Len(sourceFile) > 90 Then
                mithajt(7) = "FO|" & Math.Round(ProgressBar2.Value / ProgressBar2.Maximum * 100) & "%   Másolás folyamatban: " & sourceFile.ToString.Substring(Len(sourceFile) - 90)
            Else
                mithajt(7) = "FO|" & Math.Round(ProgressBar2.Value / ProgressBar2.Maximum * 100) & "%   Másolás folyamatban: " & sourceFile
            End If
            If My.Computer.FileSystem.FileExists(targetFile) = True Then
                _sourceTimeText = FileDateTime(sourceFile).ToString
                _targetTimeText = FileDateTime(targetFile).ToString
                _sourceTimePart = ""
                _targetTimePart = ""
                While _sourceTimeText.Substring(0, 1) <> " "
                    _sourceTimePart = _sourceTimePart & _sourceTimeText.Substring(0, 1)
                    _sourceTimeText = _sourceTimeText.Substring(1)
                End While
                _sourceTimeText = _sourceTimeText.Substring(1)
                While _targetTimeText.Substring(0, 1) <> " "
                    _targetTimePart = _targetTimePart & _targetTimeText.Substring(0, 1)
                    _targetTimeText = _targetTimeText.Substring(1)
                End While
                _targetTimeText = _targetTimeText.Substring(1)
                If _sourceTimePart = _targetTimePart Then
                    _sourceTimePart = ""
                    _targetTimePart = ""
                    While _sourceTimeText.Substring(0, 1) <> ":"
                        _sourceTimePart = _sourceTimePart & _sourceTimeText.Substring(0, 1)
                        _sourceTimeText = _sourceTimeText.Substring(1)
                    End While
                    _sourceTimeText = _sourceTimeText.Substring(1)
                    While _targetTimeText.Substring(0, 1) <> ":"
                        _targetTimePart = _targetTimePart & _targetTimeText.Substring(0, 1)
                        _targetTimeText = _targetTimeText.Substring(1)
                    End While
                    _targetTimeText = _targetTimeText.Substring(1)
                    _sourceSeconds = CDbl(_sourceTimePart) * 3600
                    _targetSeconds = CDbl(_targetTimePart) * 3600
                    _sourceTimePart = ""
                    _targetTimePart = ""
                    While _sourceTimeText.Substring(0, 1) <> ":"
                        _sourceTimePart = _sourceTimePart & _sourceTimeText.Substring(0, 1)
                        _sourceTimeText = _sourceTimeText.Substring(1)
                    End While
                    _sourceTimeText = _sourceTimeText.Substring(1)
                    While _targetTimeText.Substring(0, 1) <> ":"
                        _targetTimePart = _targetTimePart & _targetTimeText.Substring(0, 1)
                        _targetTimeText = _targetTimeText.Substring(1)
                    End While
                    _targetTimeText = _targetTimeText.Substring(1)
                    _sourceSeconds = _sourceSeconds + CDbl(_sourceTimePart) * 60 + CDbl(_sourceTimeText)
                    _targetSeconds = _targetSeconds + CDbl(_targetTimePart) * 60 + CDbl(_targetTimeText)
                    ' The tolerance is symmetric, so swapping the order of the subtraction
                    ' compared with SyncFilePair gives the same result.
                    If (_sourceSeconds - _targetSeconds < 5) And (_sourceSeconds - _targetSeconds > -5) Then GoTo kihagy
                End If
                ' Only this case reads eredmeny1 and the mindigRegebbinel setting; eredmeny and
                ' mindigUjabbnal are not used in this sub.
                If FileDateTime(sourceFile) > FileDateTime(targetFile) Then
                    If mindigRegebbinel = False Then
                        Form5.Label2.Text = "(" & sourceFile & ")"
                        Form5.Label1.Text = "A célhelyen régebbi fájlt találtam, mint a forráshelyen. Mit tegyek?"
                        form5m = False
                        Form5.ShowDialog()
                    End If
                    Select Case eredmeny1
                        Case 1
                            FileCopy(sourceFile, targetFile)
                            kiment = kiment & targetFile & "|"
                        Case 2
                            FileCopy(targetFile, sourceFile)
                            kiment = kiment & sourceFile & "|"
                        Case 3
                            Exit Sub
                    End Select
                Else
                    ' This also runs when the target is newer than the source, so a newer target
                    ' is overwritten here without a prompt.
                    FileCopy(sourceFile, targetFile)
                    kiment = kiment & targetFile & "|"
                End If
            Else
                FileCopy(sourceFile, targetFile)
                kiment = kiment & targetFile & "|"
            End If
kihagy:

            If ProgressBar2.Value < ProgressBar2.Maximum Then
                mithajt(4) = mithajt(4) & "PVAL"
                mithajt(6) = "UPD"
            Else
                mithajt(4) = mithajt(4) & "PVA0"
                mithajt(6) = "UPD"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Makes sure the folder that contains the path wa exists. Any error is ignored because of On
    ''' Error Resume Next, so a failing MkDir does not stop the copy run.
    ''' </summary>
    Private Sub mappa(ByVal wa As Object)
        On Error Resume Next
        ExtraText = wa
        ' Characters are removed from the end until the last one is the separator, then the
        ' separator itself is dropped, so "C:\a\b\f.txt" becomes "C:\a\b".
        While ExtraText.Substring(Len(ExtraText) - 1) <> Elvalaszto
            ExtraText = ExtraText.Substring(0, Len(ExtraText) - 1)
        End While
        ExtraText = ExtraText.Substring(0, Len(ExtraText) - 1)
        ' FileExists returns False for a directory, so MkDir is also attempted for folders that
        ' already exist, and the resulting error is swallowed.
        If Not My.Computer.FileSystem.FileExists(ExtraText) Then
            MkDir(ExtraText)
        End If
    End Sub


    ''' <summary>
    ''' Appends to _fileList either every file under directory (when mindene is True) or only the
    ''' files whose extensions are listed in vege, from the top folder and from all its subfolders.
    ''' </summary>
    Private Sub CollectFiles(ByVal directory As String)
        osszesFajl = False
        Dim i, j As Double
        Dim fajlnev As String

        If mindene = True Then
            osszesFajl = True
            Entries = Nothing
            ' The recursive search returns full paths from every level in one call, so no separate
            ' walk over the subfolders is needed in this branch.
            Entries = My.Computer.FileSystem.GetFiles(directory, FileIO.SearchOption.SearchAllSubDirectories)
            For i = 0 To Entries.Count - 1 Step 1
                _fileList.Add(Entries.Item(i))
            Next
            Exit Sub
        End If

        ' osszesFajl is forced False here, so the extension-filtered branches below are the ones
        ' that run.
        osszesFajl = False
        If osszesFajl = False Then
            ' ExtensionCount is the number of extensions held in vege. Each pattern is
            ' drained with Dir() before the next Dir(pattern) call, because a new pattern restarts
            ' Dir's enumeration.
            For j = 0 To ExtensionCount - 1
                ' Each extension gets its own pattern such as directory\*.txt. A file matching two
                ' entries of vege is added twice, because _fileList is not checked for duplicates.
                fajlnev = Dir(directory & Elvalaszto & "*." & vege(j))
kovetkezoSzurt:
                If fajlnev <> "" Then
                    _fileList.Add(directory & Elvalaszto & fajlnev)
                    fajlnev = Dir()
                    GoTo kovetkezoSzurt
                End If
            Next

        Else
            fajlnev = Dir(directory & Elvalaszto)
kovetkezoFajl:
            If fajlnev <> "" Then
                _fileList.Add(directory & Elvalaszto & fajlnev)
                fajlnev = Dir()
                GoTo kovetkezoFajl
            End If
        End If

        Dim d As System.Collections.ObjectModel.ReadOnlyCollection(Of String)
        Dim alkonyvtar As String

        On Error GoTo kesz
        ' The recursive listing already contains folders at every depth, so each subfolder is
        ' scanned once, using Dir on its own level only.
        d = My.Computer.FileSystem.GetDirectories(directory, FileIO.SearchOption.SearchAllSubDirectories)
        ' A failing GetDirectories jumps to kesz, leaving only the top-level matches.
        For i = 0 To d.Count - 1 Step 1
            If osszesFajl = False Then
                For j = 0 To ExtensionCount - 1
                    alkonyvtar = d.Item(i)
                    fajlnev = Dir(alkonyvtar & Elvalaszto & "*." & vege(j))
                    While fajlnev <> ""
                        _fileList.Add(alkonyvtar & Elvalaszto & fajlnev)
                        fajlnev = Dir()
                    End While
                Next
            Else
                alkonyvtar = d.Item(i) & Elvalaszto
                fajlnev = Dir(alkonyvtar)

                While fajlnev <> ""
                    _fileList.Add(alkonyvtar & fajlnev)
                    fajlnev = Dir()
                End While
            End If
        Next
kesz:
    End Sub


    ''' <summary>
    ''' Lets the user pick a folder and stores it in filename. The dialog's result is not checked;
    ''' the code relies on the selected path instead.
    ''' </summary>
    Public Sub betolt1()
        filename = ""
        On Error GoTo hiba
        FolderBrowserDialog1.SelectedPath = "D:\"
        FolderBrowserDialog1.ShowDialog()
        filename = FolderBrowserDialog1.SelectedPath
        ' Cancelling leaves SelectedPath at the preset D:\, and so does picking D:\ itself; both
        ' cases give an empty filename.
        If FolderBrowserDialog1.SelectedPath = "D:\" Then filename = ""
        FolderBrowserDialog1.SelectedPath = "D:\"
        Exit Sub
hiba:
        MsgBox("Nem tudom betölteni a fájlt.", MsgBoxStyle.Critical)

    End Sub

    ''' <summary>
    ''' On Enter, stores TextBox1's text as a new checked entry, refreshes the option display, and
    ''' then re-derives which action buttons the user may press.
    ''' </summary>
    Private Sub TextBox1_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyUp
        Select Case e.KeyValue
            Case Windows.Forms.Keys.Enter
                If Not TextBox1.Text = "" Then
                    Dim i As Double = 1
                    ' Scanning starts at index 1, so slot 0 of elemek is never filled. A slot that
                    ' holds Nothing also counts as empty, because VB compares Nothing equal to "".
                    While elemek(i) <> ""
                        i = i + 1
                    End While
                    elemek(i) = TextBox1.Text
                    ' A new entry starts out checked, so AnyElementChecked is True for the checks
                    ' below.
                    elemekch(i) = True
                    TextBox1.Text = ""
                    Call ShowElementOptions()
                    ' The element condition used throughout is "some element is checked, or
                    ' CheckBox2 is off".
                    If (AnyElementChecked() = True) Or CheckBox2.Checked = False Then
                        Button13.Enabled = True
                    Else
                        Button13.Enabled = False
                    End If
                    If (Not TextBox2.Text = "") And (Not TextBox3.Text = "") And (Not TextBox4.Text = "") And My.Computer.Network.IsAvailable Then
                        If (AnyElementChecked() = True) Or CheckBox2.Checked = False Then
                            Button7.Enabled = True
                        Else
                            Button7.Enabled = False
                        End If
                    End If
                    If TextBox2.Text = "" Or TextBox3.Text = "" Or TextBox4.Text = "" Or My.Computer.Network.IsAvailable = False Then
                        Button7.Enabled = False
                    End If
                    ' Button3, Button4 and Button12 need a checked file or path item as well as
                    ' the element condition.
                    If AnyFileItemChecked() = True Or AnyPathItemChecked() = True Then
                        If (AnyElementChecked() = True) Or CheckBox2.Checked = False Then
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
                    ' After all the checks, Button7 ends up enabled only when a file or path item
                    ' is checked, the element condition holds, TextBox2 to TextBox4 are all
                    ' filled, and the network is available.
                    If TextBox2.Text = "" Or TextBox3.Text = "" Or TextBox4.Text = "" Or My.Computer.Network.IsAvailable = False Then
                        Button7.Enabled = False
                    End If
                    If (AnyElementChecked() = True) Or CheckBox2.Checked = False Then
                    Else
                        Button7.Enabled = False
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Button5 is usable only while TextBox1 holds some text.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        If TextBox1.Text <> "" Then
            Button5.Enabled = True
        Else
            Button5.Enabled = False
        End If
    End Sub

End Class
