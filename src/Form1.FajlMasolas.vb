Imports Jscape.Sftp
Imports System.Collections.ObjectModel

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reconciles the file honnan with the file of the same name in folder hova. The outcome is a
    ''' copy in either direction or no action. The method returns nothing: its effects are the file
    ''' writes, kiment, mithajt(7) and MirrorPath.
    ''' </summary>
    Private Sub masolasMindkettonel(ByVal honnan As String, ByVal hova As String)
        Dim newfile As String = honnan
        ' InStr is 1-based, so Substring(InStr(...)) drops everything up to and including the
        ' first separator. With "\" as separator, "C:\a\b.txt" becomes "a\b.txt" and then "b.txt",
        ' which ends the loop.
        While InStr(newfile, Elvalaszto) <> 0
            newfile = newfile.Substring(InStr(newfile, Elvalaszto))
        End While
        ' MirrorPath is set before the existence test, so it holds the target path even when the
        ' source is missing.
        MirrorPath = hova & Elvalaszto & newfile
        ' A missing source file leads to no copy and no message.
        If My.Computer.FileSystem.FileExists(honnan) Then
            ' Long paths keep only their last 90 characters, so the file name stays visible. A
            ' 120-character path is cut with Substring(30).
            If Len(honnan) > 90 Then
                ' Value over Maximum is scaled to a percent and rounded with Math.Round's default
                ' to-even midpoint rule. Value 3 of Maximum 8 gives 37.5, shown as 38.
                mithajt(7) = "FO|" & Math.Round(ProgressBar2.Value / ProgressBar2.Maximum * 100) & "%   " & "Másolás folyamatban: " & honnan.ToString.Substring(Len(honnan) - 90)
            Else
                mithajt(7) = "FO|" & Math.Round(ProgressBar2.Value / ProgressBar2.Maximum * 100) & "%   " & "Másolás folyamatban: " & honnan
            End If
            If My.Computer.FileSystem.FileExists(MirrorPath) Then
                ' The default DateTime text is split by hand. The code expects the date before the
                ' first space, then hours:minutes:seconds. If the text has no space, the loop
                ' reaches an empty string, and Substring(0, 1) throws.
                _sourceTimeText = FileDateTime(honnan).ToString
                _targetTimeText = FileDateTime(MirrorPath).ToString
                _sourceTimePart = "" : _targetTimePart = ""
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
                ' The date parts are compared as text, so the 5-second tolerance applies only on
                ' the same day. 23:59:58 against 00:00:01 on the next day is not treated as equal.
                If _sourceTimePart = _targetTimePart Then
                    _sourceTimePart = "" : _targetTimePart = ""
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
                    ' The hour text is converted to a number implicitly, so "14" gives 50400.
                    _sourceSeconds = _sourceTimePart * 3600
                    _targetSeconds = _targetTimePart * 3600
                    _sourceTimePart = "" : _targetTimePart = ""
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
                    ' The text left after the second colon is the seconds. For 14:03:07 the total
                    ' is 50400 + 180 + 7 = 50587.
                    _sourceSeconds = _sourceSeconds + _sourceTimePart * 60 + _sourceTimeText
                    _targetSeconds = _targetSeconds + _targetTimePart * 60 + _targetTimeText
                    ' Totals of 50587 and 50590 differ by 3, so the file counts as unchanged and
                    ' nothing is copied. A difference of exactly 5 is not skipped.
                    If _targetSeconds - _sourceSeconds < 5 And _targetSeconds - _sourceSeconds > -5 Then
                        Exit Sub
                    End If
                End If
                ' With mindene True, no extension filter applies.
                If mindene Then
                    ' The source is older, so the target holds the newer file.
                    If FileDateTime(honnan) < FileDateTime(MirrorPath) Then
                        If mindigUjabbnal = False Then

                            Form5.Label2.Text = "(" & honnan & ")"
                            form5m = True
                            Form5.Label1.Text = "A célhelyen újabb fájlt találtam, mint a forráshelyen. Mit tegyek?"
                            Form5.ShowDialog()
                        End If
                        ' eredmeny is read after the dialog closes. With mindigUjabbnal True no
                        ' dialog appears, and the value eredmeny already holds decides. A value
                        ' other than 1, 2 or 3 does nothing, just as 3 does.
                        Select Case eredmeny
                            Case 1
                                FileCopy(honnan, MirrorPath)
                                kiment = kiment & MirrorPath & "|"
                            Case 2
                                ' Choice 2 reverses the direction and overwrites the source with
                                ' the newer target. The source path is then logged instead.
                                FileCopy(MirrorPath, honnan)
                                kiment = kiment & honnan & "|"
                            Case 3
                                'üres
                        End Select
                        Exit Sub
                    End If
                    If FileDateTime(honnan) > FileDateTime(MirrorPath) Then
                        If mindigRegebbinel = False Then

                            Form5.Label2.Text = "(" & honnan & ")"
                            form5m = False
                            Form5.Label1.Text = "A célhelyen régebbi fájlt találtam, mint a forráshelyen. Mit tegyek?"
                            Form5.ShowDialog()
                        End If
                        ' eredmeny1 is separate from eredmeny, so the "target older" case keeps
                        ' its own remembered answer.
                        Select Case eredmeny1
                            Case 1
                                FileCopy(honnan, MirrorPath)
                                kiment = kiment & MirrorPath & "|"
                            Case 2
                                FileCopy(MirrorPath, honnan)
                                kiment = kiment & honnan & "|"
                            Case 3
                                'üres
                        End Select
                        Exit Sub
                    End If
                    ' This is reached when neither timestamp is strictly older, and the source is
                    ' copied over the target.
                    FileCopy(honnan, MirrorPath)
                    kiment = kiment & MirrorPath & "|"
                End If
            Else
                If mindene Then
                    FileCopy(honnan, MirrorPath)
                    kiment = kiment & MirrorPath & "|"
                End If
            End If
            ' The mindene True branches also pass through here, and this test then does nothing
            ' for them.
            If mindene = False Then
                If My.Computer.FileSystem.FileExists(MirrorPath) Then
                    If FileDateTime(honnan) < FileDateTime(MirrorPath) Then
                        If mindigUjabbnal = False Then
                            ' szabademasolni only ever sets mostigennem to True, so it is cleared
                            ' before every call.
                            mostigennem = False
                            ' The filter tests MirrorPath. It ends in the same file name as
                            ' honnan, so the extension match is the same.
                            szabademasolni(MirrorPath)
                            If mostigennem = True Then

                                form5m = True
                                Form5.Label2.Text = "(" & honnan & ")"
                                Form5.Label1.Text = "A célhelyen újabb fájlt találtam, mint a forráshelyen. Mit tegyek?"
                                Form5.ShowDialog()
                            Else
                                ' A file that fails the filter is left alone and no dialog is
                                ' shown.
                                Exit Sub
                            End If
                        End If
                        Select Case eredmeny
                            Case 1
                                mostigennem = False
                                ' The filter is checked again here because with mindigUjabbnal True
                                ' the check above is skipped, and this one is then the only
                                ' filter.
                                szabademasolni(MirrorPath)
                                If mostigennem = True Then
                                    FileCopy(honnan, MirrorPath)
                                    kiment = kiment & MirrorPath & "|"
                                End If
                            Case 2
                                mostigennem = False
                                szabademasolni(MirrorPath)
                                If mostigennem = True Then
                                    FileCopy(MirrorPath, honnan)
                                    kiment = kiment & honnan & "|"
                                End If
                            Case 3
                                'üres
                        End Select
                        Exit Sub
                    End If
                    If FileDateTime(honnan) > FileDateTime(MirrorPath) Then
                        If mindigRegebbinel = False Then
                            mostigennem = False
                            szabademasolni(MirrorPath)
                            If mostigennem = True Then

                                Form5.Label2.Text = "(" & honnan & ")"
                                form5m = False
                                Form5.Label1.Text = "A célhelyen régebbi fájlt találtam, mint a forráshelyen. Mit tegyek?"
                                Form5.ShowDialog()
                            Else
                                Exit Sub
                            End If
                        End If
                        ' This mirrors the block above, using eredmeny1 and mindigRegebbinel for a
                        ' target that is older than the source.
                        Select Case eredmeny1
                            Case 1
                                mostigennem = False
                                szabademasolni(MirrorPath)
                                If mostigennem = True Then
                                    FileCopy(honnan, MirrorPath)
                                    kiment = kiment & MirrorPath & "|"
                                End If
                            Case 2
                                mostigennem = False
                                szabademasolni(MirrorPath)
                                If mostigennem = True Then
                                    FileCopy(MirrorPath, honnan)
                                    kiment = kiment & honnan & "|"
                                End If
                            Case 3
                                'üres
                        End Select
                        Exit Sub
                    End If
                    ' With neither timestamp strictly older, a filtered copy goes from source to
                    ' target.
                    mostigennem = False
                    szabademasolni(MirrorPath)
                    If mostigennem = True Then
                        FileCopy(honnan, MirrorPath)
                        kiment = kiment & MirrorPath & "|"
                    End If
                Else
                    ' With no target file, the copy depends only on the filter.
                    mostigennem = False
                    szabademasolni(MirrorPath)
                    If mostigennem = True Then
                        FileCopy(honnan, MirrorPath)
                        kiment = kiment & MirrorPath & "|"
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' This is a one-sided variant of masolasMindkettonel. It asks only when the source is newer
    ''' than the target. A newer target gets no dialog, falls through to the plain copy, and is
    ''' overwritten by the older source.
    ''' </summary>
    Private Sub masolasRegebbinel(ByVal honnan As String, ByVal hova As String)
        Dim newfile As String = honnan
        While InStr(newfile, Elvalaszto) <> 0
            newfile = newfile.Substring(InStr(newfile, Elvalaszto))
        End While
        MirrorPath = hova & Elvalaszto & newfile
        If My.Computer.FileSystem.FileExists(honnan) Then
            If Len(honnan) > 90 Then
                mithajt(7) = "FO|" & Math.Round(ProgressBar2.Value / ProgressBar2.Maximum * 100) & "%   " & "Másolás folyamatban: " & honnan.ToString.Substring(Len(honnan) - 90)
            Else
                mithajt(7) = "FO|" & Math.Round(ProgressBar2.Value / ProgressBar2.Maximum * 100) & "%   " & "Másolás folyamatban: " & honnan
            End If
            If My.Computer.FileSystem.FileExists(MirrorPath) Then
                _sourceTimeText = FileDateTime(honnan).ToString
                _targetTimeText = FileDateTime(MirrorPath).ToString
                _sourceTimePart = "" : _targetTimePart = ""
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
                    _sourceTimePart = "" : _targetTimePart = ""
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
                    _sourceSeconds = _sourceTimePart * 3600
                    _targetSeconds = _targetTimePart * 3600
                    _sourceTimePart = "" : _targetTimePart = ""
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
                    _sourceSeconds = _sourceSeconds + _sourceTimePart * 60 + _sourceTimeText
                    _targetSeconds = _targetSeconds + _targetTimePart * 60 + _targetTimeText
                    ' Same 5-second tolerance as in masolasMindkettonel, with the sign flipped. The
                    ' test is symmetric, so the result is the same.
                    If _sourceSeconds - _targetSeconds < 5 And _sourceSeconds - _targetSeconds > -5 Then
                        Exit Sub
                    End If
                End If
                If mindene Then
                    If FileDateTime(honnan) > FileDateTime(MirrorPath) Then
                        If mindigRegebbinel = False Then
                            Form5.Label2.Text = "(" & honnan & ")"
                            form5m = False
                            Form5.Label1.Text = "A célhelyen régebbi fájlt találtam, mint a forráshelyen. Mit tegyek?"
                            Form5.ShowDialog()
                        End If
                        Select Case eredmeny1
                            Case 1
                                FileCopy(honnan, MirrorPath)
                                kiment = kiment & MirrorPath & "|"
                            Case 2
                                FileCopy(MirrorPath, honnan)
                                kiment = kiment & honnan & "|"
                            Case 3
                                'üres
                        End Select
                        Exit Sub
                    End If
                    ' This is also reached when the target is newer than the source, and the
                    ' target is then overwritten without a prompt.
                    FileCopy(honnan, MirrorPath)
                    kiment = kiment & MirrorPath & "|"
                End If
            Else
                If mindene Then
                    FileCopy(honnan, MirrorPath)
                    kiment = kiment & MirrorPath & "|"
                End If
            End If
            If mindene = False Then
                If My.Computer.FileSystem.FileExists(MirrorPath) Then
                    If FileDateTime(honnan) > FileDateTime(MirrorPath) Then
                        If mindigRegebbinel = False Then
                            mostigennem = False
                            szabademasolni(MirrorPath)
                            If mostigennem = True Then

                                Form5.Label2.Text = "(" & honnan & ")"
                                form5m = False
                                Form5.Label1.Text = "A célhelyen régebbi fájlt találtam, mint a forráshelyen. Mit tegyek?"
                                Form5.ShowDialog()
                            Else
                                Exit Sub
                            End If
                        End If
                        Select Case eredmeny1
                            Case 1
                                mostigennem = False
                                szabademasolni(MirrorPath)
                                If mostigennem = True Then
                                    FileCopy(honnan, MirrorPath)
                                    kiment = kiment & MirrorPath & "|"
                                End If
                            Case 2
                                mostigennem = False
                                szabademasolni(MirrorPath)
                                If mostigennem = True Then
                                    FileCopy(MirrorPath, honnan)
                                    kiment = kiment & honnan & "|"
                                End If
                            Case 3
                                'üres
                        End Select
                        Exit Sub
                    End If
                    ' As at the mindene branch, a target newer than the source is overwritten here
                    ' if the filter matches.
                    mostigennem = False
                    szabademasolni(MirrorPath)
                    If mostigennem = True Then
                        FileCopy(honnan, MirrorPath)
                        kiment = kiment & MirrorPath & "|"
                    End If
                Else
                    mostigennem = False
                    szabademasolni(MirrorPath)
                    If mostigennem = True Then
                        FileCopy(honnan, MirrorPath)
                        kiment = kiment & MirrorPath & "|"
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Uploads one local file over FTP into folder almappa under its bare file name. Timestamps are
    ''' not compared.
    ''' </summary>
    Private Sub masolasf(ByVal honnan As String)
        Dim newfile As String = honnan
        While InStr(newfile, Elvalaszto) <> 0
            newfile = newfile.Substring(InStr(newfile, Elvalaszto))
        End While
        ' The remote path always uses "/" whatever Elvalaszto is.
        MirrorPath = "/" & newfile
        If My.Computer.FileSystem.FileExists(honnan) Then
            If Len(honnan) > 90 Then
                mithajt(7) = "FO|" & Math.Round(ProgressBar2.Value / ProgressBar2.Maximum * 100) & "%   " & "Másolás folyamatban: " & honnan.ToString.Substring(Len(honnan) - 90)
            Else
                mithajt(7) = "FO|" & Math.Round(ProgressBar2.Value / ProgressBar2.Maximum * 100) & "%   " & "Másolás folyamatban: " & honnan
            End If
            If mindene Then
                feltolt(honnan, "ftp://" & TextBox3.Text & ":" & TextBox4.Text & "@" & TextBox2.Text & almappa & MirrorPath)
            Else
                mostigennem = False
                ' Here the filter tests the local path honnan.
                szabademasolni(honnan)
                If mostigennem = True Then
                    feltolt(honnan, "ftp://" & TextBox3.Text & ":" & TextBox4.Text & "@" & TextBox2.Text & almappa & MirrorPath)
                Else
                    Exit Sub
                End If
            End If
        Else
            ' A missing local file stops with a message. In the folder copies,
            ' masolasMindkettonel and masolasRegebbinel skip it silently instead.
            MsgBox("Nem létezik ilyen nevű fájl", vbCritical)
        End If
    End Sub
    ''' <summary>
    ''' This is the SFTP counterpart of masolasf. It uploads through the session the caller passes
    ''' in, and it neither connects nor disconnects that session.
    ''' </summary>
    Private Sub smasolasf(ByVal honnan As String, ByRef sftp As Sftp)
        Dim newfile As String = honnan
        While InStr(newfile, Elvalaszto) <> 0
            newfile = newfile.Substring(InStr(newfile, Elvalaszto))
        End While
        MirrorPath = "/" & newfile
        If My.Computer.FileSystem.FileExists(honnan) Then
            If Len(honnan) > 90 Then
                mithajt(7) = "FO|" & Math.Round(ProgressBar2.Value / ProgressBar2.Maximum * 100) & "%   " & "Másolás folyamatban: " & honnan.ToString.Substring(Len(honnan) - 90)
            Else
                mithajt(7) = "FO|" & Math.Round(ProgressBar2.Value / ProgressBar2.Maximum * 100) & "%   " & "Másolás folyamatban: " & honnan
            End If
            If mindene Then
                ' The remote path has no host part, because the passed session already carries it.
                sftp.Upload(honnan, almappa & MirrorPath)
            Else
                mostigennem = False
                szabademasolni(honnan)
                If mostigennem = True Then
                    sftp.Upload(honnan, almappa & MirrorPath)
                Else
                    Exit Sub
                End If
            End If
        Else
            ' As in masolasf, a missing local file is reported with a message box.
            MsgBox("Nem létezik ilyen nevű fájl", vbCritical)
        End If
    End Sub
    ''' <summary>
    ''' Sets mostigennem to True when the last Len(entry) characters of a equal an entry of vege. It
    ''' checks entries 0 to ExtensionCount-1. An empty entry matches every path.
    ''' </summary>
    Private Sub szabademasolni(ByVal a As String)
        ' ElementIndex is a shared field, so it is reset on every call before the scan.
        ElementIndex = 0
        ' The loop ends only on exact equality, so ExtensionCount must be a whole number no larger
        ' than the length of vege.
        While ElementIndex <> ExtensionCount
            ' Each entry is compared with the same number of trailing characters of a. With a
            ' "D:\m\report.pdf" and vege {".txt", ".pdf"}, index 1 matches. An entry longer than a
            ' gives Substring a negative start, which throws.
            If a.Substring(Len(a) - Len(vege(ElementIndex))) = vege(ElementIndex) Then
                mostigennem = True
            End If
            ElementIndex = ElementIndex + 1
        End While
    End Sub
    ''' <summary>
    ''' Copies folder mit into hova under mit's last path part, handing each file pair to
    ''' SyncFileTwoWay.
    ''' </summary>
    Private Sub mappamasol(ByVal mit As String, ByVal hova As String)
        ' "PVA0" is appended to mithajt(4), not assigned, so earlier content in that slot stays.
        mithajt(4) = mithajt(4) & "PVA0"
        ' Clearing first keeps entries from an earlier folder out of the count and the loop. Both
        ' read _fileList after CollectFiles(mit).
        _fileList.Clear()
        CollectFiles(mit)
        mithajt(3) = "PM|" & _fileList.Count
        mithajt(6) = "UPD"
        Dim newfile As String = mit
        While InStr(newfile, Elvalaszto) <> 0
            newfile = newfile.Substring(InStr(newfile, Elvalaszto))
        End While
        ' Only the top target folder is created here. Deeper folders in CelFajl are not created by
        ' this method.
        If My.Computer.FileSystem.DirectoryExists(hova & Elvalaszto & newfile) = False Then
            MkDir(hova & Elvalaszto & newfile)
        End If
        Dim i As Integer
        ' The index runs from 1 through Count.
        For i = 1 To _fileList.Count
            ForrasFajl = _fileList(i)
            ' The text after mit keeps the relative path. For mit "C:\src\docs" and hova "E:\bak",
            ' "C:\src\docs\a\b.txt" becomes "E:\bak\docs\a\b.txt". If mit ends with a separator,
            ' newfile is empty and files land directly under hova.
            CelFajl = hova & Elvalaszto & newfile & _fileList(i).ToString.Substring(Len(mit))
            mappa(CelFajl)
            ' The target path is the first argument and the source the second. Both are also kept
            ' in the fields CelFajl and ForrasFajl.
            SyncFileTwoWay(CelFajl, ForrasFajl)
        Next i
    End Sub
    ''' <summary>
    ''' Identical to mappamasol except that each pair goes to SyncFileOneWay.
    ''' </summary>
    Private Sub mappamasolIdozitve(ByVal mit As String, ByVal hova As String)
        mithajt(4) = mithajt(4) & "PVA0"
        _fileList.Clear()
        CollectFiles(mit)
        mithajt(3) = "PM|" & _fileList.Count
        mithajt(6) = "UPD"
        Dim newfile As String = mit
        While InStr(newfile, Elvalaszto) <> 0
            newfile = newfile.Substring(InStr(newfile, Elvalaszto))
        End While
        If My.Computer.FileSystem.DirectoryExists(hova & Elvalaszto & newfile) = False Then
            MkDir(hova & Elvalaszto & newfile)
        End If
        Dim i As Integer
        For i = 1 To _fileList.Count
            ForrasFajl = _fileList(i)
            CelFajl = hova & Elvalaszto & newfile & _fileList(i).ToString.Substring(Len(mit))
            mappa(CelFajl)
            SyncFileOneWay(CelFajl, ForrasFajl)
        Next i
    End Sub
    ''' <summary>
    ''' Identical to mappamasolIdozitve except that it does not set mithajt(6) to "UPD". Swapping
    ''' the Clear and the "PVA0" append changes nothing, since they touch different state.
    ''' </summary>
    Private Sub mappamasolKerdesNelkul(ByVal mit As String, ByVal hova As String)
        _fileList.Clear()
        mithajt(4) = mithajt(4) & "PVA0"
        CollectFiles(mit)
        mithajt(3) = "PM|" & _fileList.Count
        Dim newfile As String = mit
        While InStr(newfile, Elvalaszto) <> 0
            newfile = newfile.Substring(InStr(newfile, Elvalaszto))
        End While
        If My.Computer.FileSystem.DirectoryExists(hova & Elvalaszto & newfile) = False Then
            MkDir(hova & Elvalaszto & newfile)
        End If
        Dim i As Integer
        For i = 1 To _fileList.Count
            ForrasFajl = _fileList(i)
            CelFajl = hova & Elvalaszto & newfile & _fileList(i).ToString.Substring(Len(mit))
            mappa(CelFajl)
            SyncFileOneWay(CelFajl, ForrasFajl)
        Next i
    End Sub
    ''' <summary>
    ''' Identical to mappamasol except that each pair goes to SyncFilePair.
    ''' </summary>
    Private Sub mappamasolMindkettonel(ByVal mit As String, ByVal hova As String)
        mithajt(4) = mithajt(4) & "PVA0"
        _fileList.Clear()
        CollectFiles(mit)
        mithajt(3) = "PM|" & _fileList.Count
        mithajt(6) = "UPD"
        Dim newfile As String = mit
        While InStr(newfile, Elvalaszto) <> 0
            newfile = newfile.Substring(InStr(newfile, Elvalaszto))
        End While
        If My.Computer.FileSystem.DirectoryExists(hova & Elvalaszto & newfile) = False Then
            MkDir(hova & Elvalaszto & newfile)
        End If
        Dim i As Integer
        For i = 1 To _fileList.Count
            ForrasFajl = _fileList(i)
            CelFajl = hova & Elvalaszto & newfile & _fileList(i).ToString.Substring(Len(mit))
            mappa(CelFajl)
            SyncFilePair(CelFajl, ForrasFajl)
        Next i
    End Sub
End Class
