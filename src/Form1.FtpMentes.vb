' Uploads the entries of the checked synchronization lists to a server over SFTP or FTP, and
' copies single local files into a mirror folder after comparing their times. Both upload
' procedures follow the same flow. When CheckBox2 is checked they rebuild the list vege, otherwise
' they set mindene; they drop duplicates from vege; then for each checked file item and path item
' they count its "¤"-terminated entries, send each entry as a file or a folder, and update the
' progress fields in mithajt. Form-wide fields carry state between these steps and into the called
' procedures: mindene, vege, ExtensionCount, hiba, masol with its helpers, and kiment, which
' collects every path the local copy procedures write. masolas and masolasKerdesNelkul skip pairs
' whose times are within five seconds; otherwise they either ask through Form5 or consult
' szabademasolni before copying. The folder helpers create remote folders and ignore any error
' from doing so.
Imports Jscape.Ssh
Imports Jscape.Sftp

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the selection lists and drops duplicates. It then works through every "¤"-terminated
    ''' entry of the checked file items and path items over one SFTP connection. Any runtime error,
    ''' including one raised inside a called procedure, jumps to hibakez, is only shown in a message
    ''' box, and the connection is closed.
    ''' </summary>
    Private Sub SynchronizeViaSftp()
        On Error GoTo hibakez
        ' TextBox2, TextBox3 and TextBox4 supply the same three values that mappasitf places as
        ' host, user name and password in its FTP address, so one set of fields serves both
        ' transports.
        Dim ssh As New SshParameters(TextBox2.Text, TextBox3.Text, TextBox4.Text)
        Dim sftpc As New Sftp(ssh)
        sftpc.LicenseKey = "YOUR_SSH_FACTORY_LICENSE_KEY"
        ' Connect comes before mappasit so that MakeDir runs on an open session; a failed Connect
        ' jumps straight to hibakez.
        sftpc.Connect()
        mappasit(sftpc)

        ' Each run appends "PVA0" to mithajt(4) and mithajt(5) and then sets mithajt(6) to "UPD",
        ' as happens after most later changes to mithajt in this file.
        mithajt(4) = mithajt(4) + "PVA0"
        mithajt(5) = mithajt(5) + "PVA0"
        mithajt(6) = "UPD"

        ' An unchecked CheckBox2 sets mindene, which the copy procedures read, and leaves vege as
        ' it is; a checked one clears mindene and rebuilds vege from the checked elemek entries.
        If CheckBox2.Checked = False Then
            mindene = True
        Else
            mindene = False
            ' vege is cleared first, as Button4_Click does, so that no entry of an earlier, longer
            ' list stays behind the new ones for the duplicate pass below.
            Dim c As Double = 0
            Do While vege(c) <> ""
                vege(c) = ""
                c += 1
            Loop
            ElementIndex = 1
            ItemOffset = 0
            Dim nm As Double = 0
            ' The loop stops when ElementIndex equals CountElements(), so entries 1 through
            ' CountElements() - 1 are read and a count of 1 reads none.
            Do Until ElementIndex = CountElements()
                If elemekch(ElementIndex) Then
                    If InStr(elemek(ElementIndex), ";") <> 0 Then

                        CurrentLine = elemek(ElementIndex)
                        ' The loop ends only once ReadToken has used up CurrentLine, each call
                        ' filling the next slot of vege.
                        Do Until CurrentLine = ""
                            vege(nm + ItemOffset) = ReadToken()
                            ItemOffset += 1
                        Loop
                        ' Slots are filled from nm + ItemOffset. An entry giving 3 tokens at slots
                        ' 0, 1 and 2 raises ItemOffset to 3; this step lowers it to 2 and nm
                        ' becomes 1, so the next entry starts at slot 3.
                        ItemOffset -= 1
                        nm += 1
                    Else

                        ' An entry without ";" fills one slot with its text minus the first two
                        ' characters, so a 4-character entry leaves its last 2.
                        vege(nm + ItemOffset) = elemek(ElementIndex).Substring(2)
                        nm += 1
                    End If
                End If
                ElementIndex += 1
            Loop

            ' ExtensionCount holds the number of slots used here.
            ExtensionCount = nm + ItemOffset

        End If
        ' The duplicate pass runs after either branch, so with CheckBox2 unchecked it works on
        ' whatever vege already holds.
        Dim o As Double = 0
        Dim p As Double
        Dim q As Boolean
        ' hiba is cleared before any entry is sent; a True value left behind by an upload ends the
        ' run at the next check.
        hiba = False
        ' vege is read up to the first empty string. Each duplicate is removed by shifting the
        ' later items left one place and blanking the old last slot, and ExtensionCount drops by one;
        ' slot o is then checked again. vege needs a slot past the last item for the shift.
        Do While vege(o) <> ""
            q = False
            For p = 0 To o - 1
                If vege(o) = vege(p) Then
                    q = True
                    Exit For
                End If
            Next p
            ' With vege holding a, b, a, c, the duplicate at slot 2 matches slot 0. The shift
            ' leaves a, b, c and an empty slot 3, ExtensionCount drops by one, and o steps back so
            ' that c, now at slot 2, is checked next.
            If q = True Then
                ExtensionCount = ExtensionCount - 1
                p = o
                Do While vege(p) <> ""
                    vege(p) = vege(p + 1)
                    p = p + 1
                Loop
                vege(p) = ""
                o = o - 1
            End If
            o = o + 1
        Loop

        ' szinkban holds the entry string of each checked file item and szinksz the item's index,
        ' in the same order, so position p in one matches position p in the other; both
        ' Collections are 1-based.
        Dim szinkban As New Collection
        Dim szinksz As New Collection
        mithajt(6) = "UPD"
        If AnyFileItemChecked() = True Then
            p = 1
            ' FileItems is read from index 1 up to its first empty string, which marks the end of
            ' the list.
            Do Until FileItems(p) = ""
                If fich(p) Then
                    szinkban.Add(szink(p))
                    szinksz.Add(p)
                End If
                p += 1
            Loop

            For p = 1 To szinkban.Count
                mithajt(4) = mithajt(4) + "PVA0"
                mithajt(5) = mithajt(5) + "PVA0"
                ' The item's name comes from FileItems through the index kept in szinksz, not from
                ' the position p in the Collection.
                mithajt(1) = "L2|Feladat: " + FileItems(szinksz.Item(p))
                mithajt(6) = "UPD"
                masol = szinkban.Item(p)
                CopyCount = 0
                ' This first pass only counts entries: "C:\x.txt¤C:\dir¤" gives CopyCount 2, so
                ' mithajt(2) becomes "PM|2". If the last entry lacks its closing ¤, Substring
                ' fails once masol runs out, and the error goes to hibakez.
                Do While Len(masol) <> 0
                    CopyCount = CopyCount + 1
                    Do While masol.Substring(0, 1) <> "¤"
                        masol = masol.Substring(1)
                    Loop
                    masol = masol.Substring(1)
                Loop
                mithajt(2) = "PM|" & CopyCount
                mithajt(6) = "UPD"
                ' masol is loaded again because the counting pass used it up.
                masol = szinkban.Item(p)
                Do While Len(masol) <> 0
                    masol1 = ""
                    ' masol1 collects the entry up to its ¤, while masol keeps the rest for the
                    ' next round.
                    Do While masol.Substring(0, 1) <> "¤"
                        masol1 = masol1 + masol.Substring(0, 1)
                        masol = masol.Substring(1)
                    Loop
                    masol = masol.Substring(1)
                    masol2 = masol1
                    talalte = False
                    ' An existing folder goes to smappamasolf, even with a dot in its path, such
                    ' as "C:\v1.2\dir". Any other entry goes to smasolasf when it holds a dot,
                    ' else to smappamasolf.
                    Do While Len(masol2) <> 0
                        If masol2.Substring(0, 1) = "." Then
                            talalte = True
                        End If
                        masol2 = masol2.Substring(1)
                    Loop
                    If talalte And Not My.Computer.FileSystem.DirectoryExists(masol1) Then
                        smasolasf(masol1, sftpc)
                    Else
                        smappamasolf(masol1, sftpc)
                    End If

                    ' The token added to mithajt(5) depends on whether ProgressBar1 has reached
                    ' its Maximum: "PVAL" while below it, "PVA0" once there.
                    If ProgressBar1.Value < ProgressBar1.Maximum Then
                        mithajt(5) = mithajt(5) + "PVAL"
                        mithajt(6) = "UPD"
                    Else
                        mithajt(5) = mithajt(5) + "PVA0"
                        mithajt(6) = "UPD"
                    End If

                    ' hiba is read after each entry, so an entry that sets it closes the
                    ' connection and skips all remaining entries and items of both lists.
                    If hiba = True Then sftpc.Disconnect() : Exit Sub
                Loop
            Next p
        End If

        mithajt(6) = "UPD"

        Dim szinkban2 As New Collection
        Dim szinksz2 As New Collection
        ' The path items go through the same steps, reading PathItems, pich and szinkprogram in
        ' place of FileItems, fich and szink.
        If AnyPathItemChecked() = True Then
            p = 1
            Do Until PathItems(p) = ""
                If pich(p) Then
                    szinksz2.Add(p)
                    szinkban2.Add(szinkprogram(p))
                End If
                p += 1
            Loop

            For p = 1 To szinkban2.Count
                mithajt(4) = mithajt(4) + "PVA0"
                mithajt(5) = mithajt(5) + "PVA0"
                mithajt(1) = "L2|Feladat: " + PathItems(szinksz2.Item(p))
                masol = szinkban2.Item(p)
                CopyCount = 0
                Do While Len(masol) <> 0
                    CopyCount = CopyCount + 1
                    Do While masol.Substring(0, 1) <> "¤"
                        masol = masol.Substring(1)
                    Loop
                    masol = masol.Substring(1)
                Loop
                mithajt(2) = "PM|" & CopyCount
                mithajt(6) = "UPD"
                masol = szinkban2.Item(p)
                Do While Len(masol) <> 0
                    masol1 = ""
                    Do While masol.Substring(0, 1) <> "¤"
                        masol1 = masol1 + masol.Substring(0, 1)
                        masol = masol.Substring(1)
                    Loop
                    masol = masol.Substring(1)
                    masol2 = masol1
                    talalte = False
                    Do While Len(masol2) <> 0
                        If masol2.Substring(0, 1) = "." Then
                            talalte = True
                        End If
                        masol2 = masol2.Substring(1)
                    Loop
                    If talalte And Not My.Computer.FileSystem.DirectoryExists(masol1) Then
                        smasolasf(masol1, sftpc)
                    Else
                        smappamasolf(masol1, sftpc)
                    End If

                    If ProgressBar1.Value < ProgressBar1.Maximum Then
                        mithajt(5) = mithajt(5) + "PVAL"
                        mithajt(6) = "UPD"
                    Else
                        mithajt(5) = mithajt(5) + "PVA0"
                        mithajt(6) = "UPD"
                    End If

                    If hiba = True Then sftpc.Disconnect() : Exit Sub
                Loop
            Next p
        End If


        mithajt(6) = "UPD"


        ' The normal path disconnects here and exits before hibakez, so the handler runs only
        ' after an error.
        sftpc.Disconnect()

        Exit Sub
hibakez:
        MsgBox(Err.Description, MsgBoxStyle.Critical)
        ' A connection that never opened gives no second error here.
        On Error GoTo -1
        ' GoTo -1 above clears the error being handled; only then does Resume Next take effect,
        ' since an error raised while a handler is still active would go to the caller instead.
        On Error Resume Next
        sftpc.Disconnect()
    End Sub
    ''' <summary>
    ''' FTP twin of SynchronizeViaSftp: the same lists and entries, each file sent by masolasf and
    ''' each folder by mappamasolf, every upload a login of its own.
    ''' </summary>
    Private Sub SynchronizeViaFtp()
        On Error GoTo hibakez
        ' mappasitf returns at once for an empty almappa and skips its own errors, so a failed
        ' folder creation does not reach hibakez here.
        mappasitf(almappa)

        mithajt(4) = mithajt(4) + "PVA0"
        mithajt(5) = mithajt(5) + "PVA0"
        mithajt(6) = "UPD"

        ' From here up to the upload loops the steps match SynchronizeViaSftp: vege is rebuilt
        ' only when CheckBox2 is checked, and the duplicate pass always runs.
        If CheckBox2.Checked = False Then
            mindene = True
        Else
            mindene = False
            ' vege is cleared first, as Button4_Click does, so that no entry of an earlier, longer
            ' list stays behind the new ones for the duplicate pass below.
            Dim c As Double = 0
            Do While vege(c) <> ""
                vege(c) = ""
                c += 1
            Loop
            ElementIndex = 1
            ItemOffset = 0
            Dim nm As Double = 0
            Do Until ElementIndex = CountElements()
                If elemekch(ElementIndex) Then
                    If InStr(elemek(ElementIndex), ";") <> 0 Then

                        CurrentLine = elemek(ElementIndex)
                        Do Until CurrentLine = ""
                            vege(nm + ItemOffset) = ReadToken()
                            ItemOffset += 1
                        Loop
                        ItemOffset -= 1
                        nm += 1
                    Else

                        vege(nm + ItemOffset) = elemek(ElementIndex).Substring(2)
                        nm += 1
                    End If
                End If
                ElementIndex += 1
            Loop

            ExtensionCount = nm + ItemOffset

        End If
        Dim o As Double = 0
        Dim p As Double
        Dim q As Boolean
        hiba = False
        Do While vege(o) <> ""
            q = False
            For p = 0 To o - 1
                If vege(o) = vege(p) Then
                    q = True
                    Exit For
                End If
            Next p
            If q = True Then
                ExtensionCount = ExtensionCount - 1
                p = o
                Do While vege(p) <> ""
                    vege(p) = vege(p + 1)
                    p = p + 1
                Loop
                vege(p) = ""
                o = o - 1
            End If
            o = o + 1
        Loop

        Dim szinkban As New Collection
        Dim szinksz As New Collection
        mithajt(6) = "UPD"
        If AnyFileItemChecked() = True Then
            p = 1
            Do Until FileItems(p) = ""
                If fich(p) Then
                    szinkban.Add(szink(p))
                    szinksz.Add(p)
                End If
                p += 1
            Loop

            For p = 1 To szinkban.Count
                mithajt(4) = mithajt(4) + "PVA0"
                mithajt(5) = mithajt(5) + "PVA0"
                mithajt(1) = "L2|Feladat: " + FileItems(szinksz.Item(p))
                mithajt(6) = "UPD"
                masol = szinkban.Item(p)
                CopyCount = 0
                Do While Len(masol) <> 0
                    CopyCount = CopyCount + 1
                    Do While masol.Substring(0, 1) <> "¤"
                        masol = masol.Substring(1)
                    Loop
                    masol = masol.Substring(1)
                Loop
                mithajt(2) = "PM|" & CopyCount
                mithajt(6) = "UPD"
                masol = szinkban.Item(p)
                Do While Len(masol) <> 0
                    masol1 = ""
                    Do While masol.Substring(0, 1) <> "¤"
                        masol1 = masol1 + masol.Substring(0, 1)
                        masol = masol.Substring(1)
                    Loop
                    masol = masol.Substring(1)
                    masol2 = masol1
                    talalte = False
                    Do While Len(masol2) <> 0
                        If masol2.Substring(0, 1) = "." Then
                            talalte = True
                        End If
                        masol2 = masol2.Substring(1)
                    Loop
                    If talalte And Not My.Computer.FileSystem.DirectoryExists(masol1) Then
                        ' masolasf and mappamasolf take only the path; the choice by dot and by
                        ' existing folder is the same as in the SFTP version.
                        masolasf(masol1)
                    Else
                        mappamasolf(masol1)
                    End If

                    If ProgressBar1.Value < ProgressBar1.Maximum Then
                        mithajt(5) = mithajt(5) + "PVAL"
                        mithajt(6) = "UPD"
                    Else
                        mithajt(5) = mithajt(5) + "PVA0"
                        mithajt(6) = "UPD"
                    End If

                    ' With no connection to close, a True hiba just ends the run and skips the
                    ' remaining entries.
                    If hiba = True Then Exit Sub
                Loop
            Next p
        End If

        mithajt(6) = "UPD"

        Dim szinkban2 As New Collection
        Dim szinksz2 As New Collection
        If AnyPathItemChecked() = True Then
            p = 1
            Do Until PathItems(p) = ""
                If pich(p) Then
                    szinksz2.Add(p)
                    szinkban2.Add(szinkprogram(p))
                End If
                p += 1
            Loop

            For p = 1 To szinkban2.Count
                mithajt(4) = mithajt(4) + "PVA0"
                mithajt(5) = mithajt(5) + "PVA0"
                mithajt(1) = "L2|Feladat: " + PathItems(szinksz2.Item(p))
                masol = szinkban2.Item(p)
                CopyCount = 0
                Do While Len(masol) <> 0
                    CopyCount = CopyCount + 1
                    Do While masol.Substring(0, 1) <> "¤"
                        masol = masol.Substring(1)
                    Loop
                    masol = masol.Substring(1)
                Loop
                mithajt(2) = "PM|" & CopyCount
                mithajt(6) = "UPD"
                masol = szinkban2.Item(p)
                Do While Len(masol) <> 0
                    masol1 = ""
                    Do While masol.Substring(0, 1) <> "¤"
                        masol1 = masol1 + masol.Substring(0, 1)
                        masol = masol.Substring(1)
                    Loop
                    masol = masol.Substring(1)
                    masol2 = masol1
                    talalte = False
                    Do While Len(masol2) <> 0
                        If masol2.Substring(0, 1) = "." Then
                            talalte = True
                        End If
                        masol2 = masol2.Substring(1)
                    Loop
                    If talalte And Not My.Computer.FileSystem.DirectoryExists(masol1) Then
                        masolasf(masol1)
                    Else
                        mappamasolf(masol1)
                    End If

                    If ProgressBar1.Value < ProgressBar1.Maximum Then
                        mithajt(5) = mithajt(5) + "PVAL"
                        mithajt(6) = "UPD"
                    Else
                        mithajt(5) = mithajt(5) + "PVA0"
                        mithajt(6) = "UPD"
                    End If

                    If hiba = True Then Exit Sub
                Loop
            Next p
        End If


        mithajt(6) = "UPD"

        Exit Sub
hibakez:
        ' No cleanup follows the message, since this procedure holds no connection of its own.
        MsgBox(Err.Description, MsgBoxStyle.Critical)
    End Sub
    ''' <summary>
    ''' Creates the local folder mit when it does not exist yet; thanks to the check, MkDir is
    ''' called only for a missing folder, and an existing one is kept with its contents.
    ''' </summary>
    Private Sub torol(ByVal mit)
        If Not My.Computer.FileSystem.DirectoryExists(mit) Then
            MkDir(mit)
        End If
    End Sub
    ''' <summary>
    ''' Copies local file honnan into folder hova under its own file name; a missing source does
    ''' nothing. When mindene is True, the copy is made directly, except that a newer target is
    ''' handled through Form5 and eredmeny. When mindene is False, every write first needs
    ''' szabademasolni's consent through mostigennem. Each file written is added to kiment, followed
    ''' by "|".
    ''' </summary>
    Private Sub masolas(ByVal honnan As String, ByVal hova As String)
        Dim fajlnev As String = honnan
        ' The loop keeps what follows the last Elvalaszto. With Elvalaszto "\", "C:\a\b.txt"
        ' becomes "a\b.txt" and then "b.txt", so MirrorPath is hova, the separator and "b.txt".
        Do While InStr(fajlnev, Elvalaszto) <> 0
            fajlnev = fajlnev.Substring(InStr(fajlnev, Elvalaszto))
        Loop
        MirrorPath = hova + Elvalaszto + fajlnev
        If My.Computer.FileSystem.FileExists(honnan) Then
            ' A path longer than 90 characters is shown by its last 90 only, so a 100-character
            ' path is shown from index 10. The percentage is ProgressBar2's share of its Maximum:
            ' 30 of 120 gives 25.
            If Len(honnan) > 90 Then
                mithajt(7) = "FO|" & Math.Round(ProgressBar2.Value / ProgressBar2.Maximum * 100) & "%   Másolás folyamatban: " & honnan.ToString.Substring(Len(honnan) - 90)
            Else
                mithajt(7) = "FO|" & Math.Round(ProgressBar2.Value / ProgressBar2.Maximum * 100) & "%   Másolás folyamatban: " & honnan
            End If

            If My.Computer.FileSystem.FileExists(MirrorPath) Then
                ' The times are compared as text. The part before the first space must match; then
                ' the hours and minutes before each ":" and the rest as seconds give seconds of
                ' the day, so 14:03:10 is 50590. This needs ToString to give a date, one space,
                ' then hours:minutes:seconds with nothing after; any other form makes a loop or
                ' CDbl raise an error.
                _sourceTimeText = FileDateTime(honnan).ToString
                _targetTimeText = FileDateTime(MirrorPath).ToString
                _sourceTimePart = ""
                _targetTimePart = ""

                Do While _sourceTimeText.Substring(0, 1) <> " "
                    _sourceTimePart = _sourceTimePart + _sourceTimeText.Substring(0, 1)
                    _sourceTimeText = _sourceTimeText.Substring(1)
                Loop
                _sourceTimeText = _sourceTimeText.Substring(1)
                Do While _targetTimeText.Substring(0, 1) <> " "
                    _targetTimePart = _targetTimePart + _targetTimeText.Substring(0, 1)
                    _targetTimeText = _targetTimeText.Substring(1)
                Loop
                _targetTimeText = _targetTimeText.Substring(1)
                If _sourceTimePart = _targetTimePart Then
                    _sourceTimePart = ""
                    _targetTimePart = ""
                    Do While _sourceTimeText.Substring(0, 1) <> ":"
                        _sourceTimePart = _sourceTimePart + _sourceTimeText.Substring(0, 1)
                        _sourceTimeText = _sourceTimeText.Substring(1)
                    Loop
                    _sourceTimeText = _sourceTimeText.Substring(1)
                    Do While _targetTimeText.Substring(0, 1) <> ":"
                        _targetTimePart = _targetTimePart + _targetTimeText.Substring(0, 1)
                        _targetTimeText = _targetTimeText.Substring(1)
                    Loop
                    _targetTimeText = _targetTimeText.Substring(1)
                    _sourceSeconds = CDbl(_sourceTimePart) * 3600
                    _targetSeconds = CDbl(_targetTimePart) * 3600
                    _sourceTimePart = ""
                    _targetTimePart = ""
                    Do While _sourceTimeText.Substring(0, 1) <> ":"
                        _sourceTimePart = _sourceTimePart + _sourceTimeText.Substring(0, 1)
                        _sourceTimeText = _sourceTimeText.Substring(1)
                    Loop
                    _sourceTimeText = _sourceTimeText.Substring(1)
                    Do While _targetTimeText.Substring(0, 1) <> ":"
                        _targetTimePart = _targetTimePart + _targetTimeText.Substring(0, 1)
                        _targetTimeText = _targetTimeText.Substring(1)
                    Loop
                    _targetTimeText = _targetTimeText.Substring(1)
                    _sourceSeconds = _sourceSeconds + (CDbl(_sourceTimePart) * 60) + CDbl(_sourceTimeText)
                    _targetSeconds = _targetSeconds + (CDbl(_targetTimePart) * 60) + CDbl(_targetTimeText)
                    ' Only a gap below 5 seconds either way skips the file: 14:03:10 against
                    ' 14:03:14 returns here, while against 14:03:15 it goes on. Different date
                    ' parts never take this exit.
                    If _targetSeconds - _sourceSeconds < 5 And _targetSeconds - _sourceSeconds > -5 Then
                        Exit Sub
                    End If
                End If

                ' With mindene set, a target newer than the source goes through Form5, or through
                ' the last eredmeny; any other existing target is overwritten.
                If mindene Then
                    If FileDateTime(honnan) < FileDateTime(MirrorPath) Then
                        If mindigUjabbnal = False Then

                            Form5.Label2.Text = "(" & honnan & ")"
                            form5m = True
                            Form5.Label1.Text = "A célhelyen újabb fájlt találtam, mint a forráshelyen. Mit tegyek?"
                            Form5.ShowDialog()
                        End If
                        ' Case 1 copies the source over the target, case 2 copies the newer target
                        ' back over the source, and case 3 leaves both files alone. When
                        ' mindigUjabbnal is True the dialog is skipped and the last eredmeny is reused
                        ' for every file.
                        Select Case eredmeny
                            Case 1
                                FileCopy(honnan, MirrorPath)
                                kiment = kiment & MirrorPath & "|"
                            Case 2
                                FileCopy(MirrorPath, honnan)
                                kiment = kiment & honnan & "|"
                            Case 3
                                Exit Sub
                        End Select
                        Exit Sub
                    Else
                        FileCopy(honnan, MirrorPath)
                        kiment = kiment + MirrorPath + "|"
                    End If
                End If

            Else
                ' A missing target is created only when mindene is set; otherwise the block below
                ' asks szabademasolni first.
                If mindene Then
                    FileCopy(honnan, MirrorPath)
                    kiment = kiment + MirrorPath + "|"
                End If
            End If

            ' Without mindene, each write waits on szabademasolni. mostigennem is cleared before
            ' every call, so only a True set during that call lets FileCopy run.
            If mindene = False Then
                If My.Computer.FileSystem.FileExists(MirrorPath) Then
                    If FileDateTime(honnan) < FileDateTime(MirrorPath) Then

                        ' Here szabademasolni is asked before the dialog is shown, and a False
                        ' result ends the call with nothing copied. When mindigUjabbnal is True,
                        ' both steps are skipped and the last eredmeny is applied.
                        If mindigUjabbnal = False Then
                            mostigennem = False
                            szabademasolni(MirrorPath)

                            If mostigennem = True Then
                                Form5.Label2.Text = "(" & honnan & ")"
                                form5m = True
                                Form5.Label1.Text = "A célhelyen újabb fájlt találtam, mint a forráshelyen. Mit tegyek?"
                                Form5.ShowDialog()
                            Else
                                Exit Sub
                            End If
                        End If
                        ' Cases 1 and 2 ask szabademasolni about MirrorPath again before copying;
                        ' case 2 writes the newer target over honnan and records honnan in kiment.
                        Select Case eredmeny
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
                                Exit Sub
                        End Select
                        Exit Sub
                    Else
                        mostigennem = False
                        szabademasolni(MirrorPath)
                        If mostigennem = True Then
                            FileCopy(honnan, MirrorPath)
                            kiment = kiment + MirrorPath + "|"
                        End If

                    End If
                Else
                    mostigennem = False
                    szabademasolni(MirrorPath)
                    If mostigennem = True Then
                        FileCopy(honnan, MirrorPath)
                        kiment = kiment + MirrorPath + "|"
                    End If
                End If
            End If

        End If
    End Sub
    ''' <summary>
    ''' Works like masolas, with the same status text and five-second rule, but a newer target
    ''' raises no question: with mindene the source is copied over it, and without mindene only
    ''' szabademasolni decides.
    ''' </summary>
    Private Sub masolasKerdesNelkul(ByVal honnan As String, ByVal hova As String)
        Dim fajlnev As String = honnan
        Do While InStr(fajlnev, Elvalaszto) <> 0
            fajlnev = fajlnev.Substring(InStr(fajlnev, Elvalaszto))
        Loop
        MirrorPath = hova + Elvalaszto + fajlnev

        If My.Computer.FileSystem.FileExists(honnan) Then
            If Len(honnan) > 90 Then
                mithajt(7) = "FO|" & Math.Round(ProgressBar2.Value / ProgressBar2.Maximum * 100) & "%   Másolás folyamatban: " & honnan.ToString.Substring(Len(honnan) - 90)
            Else
                mithajt(7) = "FO|" & Math.Round(ProgressBar2.Value / ProgressBar2.Maximum * 100) & "%   Másolás folyamatban: " & honnan
            End If

            If My.Computer.FileSystem.FileExists(MirrorPath) Then
                _sourceTimeText = FileDateTime(honnan).ToString
                _targetTimeText = FileDateTime(MirrorPath).ToString
                _sourceTimePart = ""
                _targetTimePart = ""

                Do While _sourceTimeText.Substring(0, 1) <> " "
                    _sourceTimePart = _sourceTimePart + _sourceTimeText.Substring(0, 1)
                    _sourceTimeText = _sourceTimeText.Substring(1)
                Loop
                _sourceTimeText = _sourceTimeText.Substring(1)
                Do While _targetTimeText.Substring(0, 1) <> " "
                    _targetTimePart = _targetTimePart + _targetTimeText.Substring(0, 1)
                    _targetTimeText = _targetTimeText.Substring(1)
                Loop
                _targetTimeText = _targetTimeText.Substring(1)
                If _sourceTimePart = _targetTimePart Then
                    _sourceTimePart = ""
                    _targetTimePart = ""
                    Do While _sourceTimeText.Substring(0, 1) <> ":"
                        _sourceTimePart = _sourceTimePart + _sourceTimeText.Substring(0, 1)
                        _sourceTimeText = _sourceTimeText.Substring(1)
                    Loop
                    _sourceTimeText = _sourceTimeText.Substring(1)
                    Do While _targetTimeText.Substring(0, 1) <> ":"
                        _targetTimePart = _targetTimePart + _targetTimeText.Substring(0, 1)
                        _targetTimeText = _targetTimeText.Substring(1)
                    Loop
                    _targetTimeText = _targetTimeText.Substring(1)
                    _sourceSeconds = CDbl(_sourceTimePart) * 3600
                    _targetSeconds = CDbl(_targetTimePart) * 3600
                    _sourceTimePart = ""
                    _targetTimePart = ""
                    Do While _sourceTimeText.Substring(0, 1) <> ":"
                        _sourceTimePart = _sourceTimePart + _sourceTimeText.Substring(0, 1)
                        _sourceTimeText = _sourceTimeText.Substring(1)
                    Loop
                    _sourceTimeText = _sourceTimeText.Substring(1)
                    Do While _targetTimeText.Substring(0, 1) <> ":"
                        _targetTimePart = _targetTimePart + _targetTimeText.Substring(0, 1)
                        _targetTimeText = _targetTimeText.Substring(1)
                    Loop
                    _targetTimeText = _targetTimeText.Substring(1)
                    _sourceSeconds = _sourceSeconds + (CDbl(_sourceTimePart) * 60) + CDbl(_sourceTimeText)
                    _targetSeconds = _targetSeconds + (CDbl(_targetTimePart) * 60) + CDbl(_targetTimeText)
                    If _targetSeconds - _sourceSeconds < 5 And _targetSeconds - _sourceSeconds > -5 Then
                        Exit Sub
                    End If
                End If

                ' mindene copies at once whether or not the target is newer; eredmeny and Form5
                ' play no part here.
                If mindene Then
                    FileCopy(honnan, MirrorPath)
                    kiment = kiment + MirrorPath + "|"
                Else
                    mostigennem = False
                    szabademasolni(MirrorPath)
                    If mostigennem = True Then
                        FileCopy(honnan, MirrorPath)
                        kiment = kiment + MirrorPath + "|"
                    End If
                End If
            Else
                If mindene Then
                    FileCopy(honnan, MirrorPath)
                    kiment = kiment + MirrorPath + "|"
                End If
                If mindene = False Then
                    mostigennem = False
                    szabademasolni(MirrorPath)
                    If mostigennem = True Then
                        FileCopy(honnan, MirrorPath)
                        kiment = kiment + MirrorPath + "|"
                    End If
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Makes sure the target folder almappa exists on the server; one that is already there is
    ''' left as it is.
    ''' </summary>
    Private Sub mappasit(ByRef sftp As Sftp)
        ' Any MakeDir error is skipped and the caller carries on; an empty almappa is never sent.
        On Error Resume Next
        If almappa <> "" Then sftp.MakeDir(almappa)
    End Sub
    ''' <summary>
    ''' Makes the folder mit on the server; one that is already there is left as it is.
    ''' </summary>
    Private Sub smappasit(ByVal mit As String, ByRef sftp As Sftp)
        ' mit goes to MakeDir as given, with no empty check, and any error is skipped.
        On Error Resume Next
        sftp.MakeDir(mit)
    End Sub
    ''' <summary>
    ''' FTP twin of mappasit: makes the folder mit (a path from the server root, e.g. almappa) on
    ''' the server, since an FTP upload makes none; one that is already there is left as it is.
    ''' </summary>
    Private Sub mappasitf(ByVal mit As String)
        On Error Resume Next
        If mit = "" Then Exit Sub
        Dim keres As System.Net.FtpWebRequest = System.Net.WebRequest.Create("ftp://" & TextBox3.Text & ":" & TextBox4.Text & "@" & TextBox2.Text & mit)
        keres.Method = System.Net.WebRequestMethods.Ftp.MakeDirectory
        ' GetResponse sends the MakeDirectory command and Close frees the response; a server
        ' refusal, such as for a folder that already exists, raises an error that Resume Next
        ' skips.
        keres.GetResponse().Close()
    End Sub

End Class
