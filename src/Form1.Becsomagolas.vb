' Packs chosen files and folders into archives by running the 7za command-line program hidden, and
' writes each archive into the folder held in filename. Form1.becsomagol reads the checked entries
' of two lists, FileItems with szink and PathItems with szinkprogram, each giving a string of
' "¤"-terminated paths, and takes the archive type from the checked format menu items. With
' CheckBox2 unchecked each path is archived whole. With it checked, an extension list is first
' built in vege from the checked elemek entries; a file is then archived only when szabademasolni
' sets mostigennem, and a folder is archived only for files with those extensions. The method
' works through shared form fields (vege, masol, masol1, masol2, talalte, FinishText, mostigennem,
' ItemOffset, CurrentLine) and ends by writing "VEGE" to mithajt(0).
Imports Jscape.Ssh
Partial Public Class Form1
    Inherits Form

    ''' <summary>
    ''' Every archive path is built as filename, then Elvalaszto, then a name, so nothing is packed
    ''' while filename is empty. The "VEGE" marker at the end is written whatever happens here.
    ''' </summary>
    Private Sub becsomagol()

        If filename <> "" Then
            ' coll, and coll3 further down, gather one "¤"-separated path string per checked
            ' entry, in list order; coll2 gathers the matching list indexes alongside coll.
            Dim coll As New Collection
            Dim coll2 As New Collection
            Dim str As String = ""
            ' i and the other Double counters are used as array indexes; Visual Basic converts
            ' them to whole-number indexes at each access.
            Dim i As Double
            ' mindene picks the packing mode used below: True archives each path as it is, False
            ' checks szabademasolni for files and filters folders by extension.
            If CheckBox2.Checked = False Then
                mindene = True
            Else
                mindene = False
                'az aktilis napig (ha változott)
                i = 0
                ' Clearing vege up to its first empty slot removes extensions left from an earlier
                ' run; every loop over vege below stops at the first empty string.
                Do While vege(i) <> ""
                    vege(i) = ""
                    i = i + 1
                Loop
                ' ElementIndex starts at 1 and the loop ends when it equals CountElements(), so
                ' entries 1 through CountElements() - 1 are read. ItemOffset counts the extra vege
                ' slots used by entries that hold several tokens.
                ElementIndex = 1
                ItemOffset = 0
                Dim k As Double = 0
                Do While (ElementIndex <> (CountElements()))
                    ' Only entries whose elemekch flag is True add extensions.
                    If (elemekch(ElementIndex) = True) Then
                        ' An entry containing ";" is split by ReadToken, which works on
                        ' CurrentLine; ReadToken is called until CurrentLine is empty, and each
                        ' token takes the next vege slot.
                        If InStr(elemek(ElementIndex), ";") <> 0 Then
                            CurrentLine = elemek(ElementIndex)
                            Do While CurrentLine <> ""
                                vege(k + ItemOffset) = ReadToken()
                                ItemOffset = ItemOffset + 1
                            Loop
                            ' Slot arithmetic for a three-token entry starting at k = 0,
                            ' ItemOffset = 0: the tokens fill slots 0, 1, 2 and leave ItemOffset
                            ' at 3. Stepping it back to 2 while k rises to 1 sends the next write
                            ' to slot 3.
                            ItemOffset = ItemOffset - 1
                            k = k + 1
                        Else
                            ' A single-extension entry is stored without its first two characters.
                            vege(k + ItemOffset) = (elemek(ElementIndex).Substring(2))
                            k = k + 1
                        End If

                    End If
                    ElementIndex = ElementIndex + 1
                Loop
                ' ExtensionCount is the number of filled slots; one three-token entry followed by
                ' one plain entry ends with k = 2 and ItemOffset = 2, so 4.
                ExtensionCount = k + ItemOffset
            End If

            'kettes
            Dim i1 As Double = 0
            Dim i2 As Double
            Dim l As Boolean = False
            i = 0
            ' Removes a later copy of an extension already seen and shifts the rest left, keeping
            ' the first occurrence and lowering ExtensionCount. This also runs when CheckBox2 is
            ' unchecked, on whatever vege still holds.
            Do While vege(i) <> ""
                l = False
                ' vege(i) is compared with each earlier slot, and the first match is enough.
                ' Example: a, b, a, c loses its second a and becomes a, b, c, with ExtensionCount
                ' one lower.
                For i2 = 0 To i - 1 Step 1
                    If (vege(i) = vege(i2)) Then
                        l = True
                        Exit For
                    End If
                Next
                If (l = True) Then
                    ExtensionCount = ExtensionCount - 1
                    i1 = i
                    ' Each later slot moves one place left until the empty terminator has moved up
                    ' as well.
                    Do While vege(i1) <> ""
                        vege(i1) = vege(i1 + 1)
                        i1 = i1 + 1
                    Loop
                    vege(i1) = ""
                    ' The entry shifted into slot i is checked next.
                    i = i - 1
                End If
                i = i + 1
            Loop
            Dim k2 As Double

            ' mindene True: every path is archived as a whole, with no extension filter and no
            ' szabademasolni check.
            If mindene = True Then
                'ahogy eddig csináltam
                'az amit csak az idő szerint kell csinálni
                If AnyFileItemChecked() = True Then
                    ' FileItems is read from index 1 up to its first empty entry; fich(k2) marks
                    ' the checked ones, and szink(k2) holds their path strings.
                    k2 = 1
                    Do While FileItems(k2) <> ""
                        If fich(k2) = True Then
                            coll.Add(szink(k2))
                            coll2.Add(k2)
                        End If
                        k2 = k2 + 1
                    Loop
                    Dim masolnev, tomamasol As String

                    For k2 = 1 To coll.Count Step 1

                        ' masol is used up from the front. Each pass takes one path, up to its
                        ' "¤", into masol1. Every path, the last one included, must be followed by
                        ' "¤", because the inner loop reads Substring(0, 1) and that fails once
                        ' masol is empty.
                        masol = coll(k2)
                        Do While Len(masol) <> 0
                            masol1 = ""

                            Do While masol.Substring(0, 1) <> "¤"
                                masol1 = masol1 + masol.Substring(0, 1)
                                masol = masol.Substring(1)
                            Loop
                            masol = masol.Substring(1)

                            ' InStrRev gives the 1-based position of the last Elvalaszto, which is
                            ' also the 0-based start of the text after it. With no separator it
                            ' returns 0 and the whole path is kept. If Elvalaszto is "\",
                            ' "C:\a\b.txt" gives "b.txt".
                            masol2 = masol1.Substring(InStrRev(masol1, Elvalaszto))
                            talalte = False
                            ' A dot in the last part of the path sets talalte, and such a path
                            ' takes the file branch unless it is an existing folder; a dot in a
                            ' parent folder name does not.
                            Do While Len(masol2) <> 0
                                If masol2.Substring(0, 1) = "." Then
                                    talalte = True
                                End If
                                masol2 = masol2.Substring(1)

                            Loop
                            If talalte = True And Not My.Computer.FileSystem.DirectoryExists(masol1) Then
                                ' Cutting up to each Elvalaszto in turn leaves only the last part
                                ' of the path.
                                masolnev = masol1
                                Do While InStr(masolnev, Elvalaszto) <> 0
                                    masolnev = masolnev.Substring(InStr(masolnev, Elvalaszto))
                                Loop
                                ' Trimming the end back to the last dot, then removing the dot,
                                ' takes off the file's extension. Because talalte means masolnev
                                ' holds a dot, that dot always lies in the name part. Example:
                                ' "report.txt" gives "<filename>\report.txt", then
                                ' "<filename>\report", and with zip chosen the archive is
                                ' "<filename>\report.zip".
                                tomamasol = filename & Elvalaszto & masolnev
                                Do While tomamasol.Substring(Len(tomamasol) - 1) <> "."
                                    tomamasol = tomamasol.Substring(0, Len(tomamasol) - 1)
                                Loop
                                tomamasol = tomamasol.Substring(0, Len(tomamasol) - 1)
                                ' The checks run in the order zip, 7z, gzip, bzip2, tar, so if
                                ' several items are checked the last one wins. If none is checked,
                                ' FinishText keeps whatever it held before.
                                If ZipMenuItem.Checked = True Then
                                    FinishText = "zip"
                                End If
                                If SevenZipMenuItem.Checked = True Then
                                    FinishText = "7z"
                                End If
                                If GzipMenuItem.Checked = True Then
                                    FinishText = "gzip"
                                End If
                                If Bzip2MenuItem.Checked = True Then
                                    FinishText = "bzip2"
                                End If
                                If TarMenuItem.Checked = True Then
                                    FinishText = "tar"
                                End If
                                tomamasol = tomamasol & "." & FinishText

                                ' An archive with the same name is deleted first, so 7za's a
                                ' command builds a new archive instead of adding to the old one.
                                If My.Computer.FileSystem.FileExists(tomamasol) Then
                                    My.Computer.FileSystem.DeleteFile(tomamasol)
                                End If
                                ' 7za runs hidden as a -t<type> "<archive>" "<source>", with both
                                ' paths quoted so spaces survive. Shell is not told to wait, so
                                ' the loop goes on while 7za is still writing.
                                Shell(Convert.ToChar(34) & "C:/Program Files/zenmevex/7za" & Convert.ToChar(34) & " a -t" & FinishText & " " & Convert.ToChar(34) & tomamasol & Convert.ToChar(34) & " " & Convert.ToChar(34) & masol1 & Convert.ToChar(34), AppWinStyle.Hide)

                            Else
                                ' Folder branch, also taken by a dotted name that is an existing
                                ' folder: the archive keeps the folder's full last name, for
                                ' example "C:\data\logs" gives "<filename>\logs.zip".
                                masolnev = masol1
                                Do While InStr(masolnev, Elvalaszto) <> 0
                                    masolnev = masolnev.Substring(InStr(masolnev, Elvalaszto))
                                Loop
                                tomamasol = filename & Elvalaszto & masolnev

                                ' Gzip and bzip2 hold a single file only, so with them a folder
                                ' is packed into a tar.
                                If ZipMenuItem.Checked = True Then
                                    FinishText = "zip"
                                End If
                                If SevenZipMenuItem.Checked = True Then
                                    FinishText = "7z"
                                End If
                                If GzipMenuItem.Checked = True Then
                                    FinishText = "tar"
                                End If
                                If Bzip2MenuItem.Checked = True Then
                                    FinishText = "tar"
                                End If
                                If TarMenuItem.Checked = True Then
                                    FinishText = "tar"
                                End If
                                tomamasol = tomamasol & "." & FinishText
                                If My.Computer.FileSystem.FileExists(tomamasol) Then
                                    My.Computer.FileSystem.DeleteFile(tomamasol)
                                End If
                                Shell(Convert.ToChar(34) & "C:/Program Files/zenmevex/7za" & Convert.ToChar(34) & " a -t" & FinishText & " " & Convert.ToChar(34) & tomamasol & Convert.ToChar(34) & " " & Convert.ToChar(34) & masol1 & Convert.ToChar(34), AppWinStyle.Hide)

                            End If
                        Loop
                    Next
                End If
                'ahogy eddig csináltam
                'ami szerint csak progrma fut le akkor kell csomagolni
                Dim coll3 As New Collection
                ' Program paths: PathItems, pich and szinkprogram take the places of FileItems,
                ' fich and szink, and each path is handled with the same steps as above.
                If AnyPathItemChecked() = True Then
                    k2 = 1
                    Do While PathItems(k2) <> ""
                        If pich(k2) = True Then
                            coll3.Add(szinkprogram(k2))
                        End If
                        k2 = k2 + 1
                    Loop
                    Dim masolnev, tomamasol As String

                    For k2 = 1 To coll3.Count Step 1

                        masol = coll3(k2)
                        Do While Len(masol) <> 0
                            masol1 = ""
                            ' The same "¤" rule applies here: each path in a szinkprogram string
                            ' must end with "¤".
                            Do While masol.Substring(0, 1) <> "¤"
                                masol1 = masol1 + masol.Substring(0, 1)
                                masol = masol.Substring(1)
                            Loop
                            masol = masol.Substring(1)

                            masol2 = masol1.Substring(InStrRev(masol1, Elvalaszto))
                            talalte = False
                            Do While Len(masol2) <> 0
                                If masol2.Substring(0, 1) = "." Then
                                    talalte = True
                                End If
                                masol2 = masol2.Substring(1)

                            Loop
                            ' The same file-or-folder test as for file items: a dot in the last
                            ' part, and not an existing folder.
                            If talalte = True And Not My.Computer.FileSystem.DirectoryExists(masol1) Then
                                masolnev = masol1
                                Do While InStr(masolnev, Elvalaszto) <> 0
                                    masolnev = masolnev.Substring(InStr(masolnev, Elvalaszto))
                                Loop
                                ' As above, the file's extension is replaced by the chosen
                                ' format's.
                                tomamasol = filename & Elvalaszto & masolnev
                                Do While tomamasol.Substring(Len(tomamasol) - 1) <> "."
                                    tomamasol = tomamasol.Substring(0, Len(tomamasol) - 1)
                                Loop
                                tomamasol = tomamasol.Substring(0, Len(tomamasol) - 1)
                                If ZipMenuItem.Checked = True Then
                                    FinishText = "zip"
                                End If
                                If SevenZipMenuItem.Checked = True Then
                                    FinishText = "7z"
                                End If
                                If GzipMenuItem.Checked = True Then
                                    FinishText = "gzip"
                                End If
                                If Bzip2MenuItem.Checked = True Then
                                    FinishText = "bzip2"
                                End If
                                If TarMenuItem.Checked = True Then
                                    FinishText = "tar"
                                End If
                                tomamasol = tomamasol & "." & FinishText

                                If My.Computer.FileSystem.FileExists(tomamasol) Then
                                    My.Computer.FileSystem.DeleteFile(tomamasol)
                                End If
                                ' As above, 7za is started without waiting for it to finish.
                                Shell(Convert.ToChar(34) & "C:/Program Files/zenmevex/7za" & Convert.ToChar(34) & " a -t" & FinishText & " " & Convert.ToChar(34) & tomamasol & Convert.ToChar(34) & " " & Convert.ToChar(34) & masol1 & Convert.ToChar(34), AppWinStyle.Hide)

                            Else
                                masolnev = masol1
                                Do While InStr(masolnev, Elvalaszto) <> 0
                                    masolnev = masolnev.Substring(InStr(masolnev, Elvalaszto))
                                Loop
                                ' The folder keeps its whole name, and gzip and bzip2 again become
                                ' tar.
                                tomamasol = filename & Elvalaszto & masolnev

                                If ZipMenuItem.Checked = True Then
                                    FinishText = "zip"
                                End If
                                If SevenZipMenuItem.Checked = True Then
                                    FinishText = "7z"
                                End If
                                If GzipMenuItem.Checked = True Then
                                    FinishText = "tar"
                                End If
                                If Bzip2MenuItem.Checked = True Then
                                    FinishText = "tar"
                                End If
                                If TarMenuItem.Checked = True Then
                                    FinishText = "tar"
                                End If
                                tomamasol = tomamasol & "." & FinishText
                                If My.Computer.FileSystem.FileExists(tomamasol) Then
                                    My.Computer.FileSystem.DeleteFile(tomamasol)
                                End If
                                Shell(Convert.ToChar(34) & "C:/Program Files/zenmevex/7za" & Convert.ToChar(34) & " a -t" & FinishText & " " & Convert.ToChar(34) & tomamasol & Convert.ToChar(34) & " " & Convert.ToChar(34) & masol1 & Convert.ToChar(34), AppWinStyle.Hide)

                            End If

                        Loop
                    Next
                End If
            Else
                ' mindene False: both lists are walked as above, but a file is archived only when
                ' szabademasolni allows it, and a folder is archived one extension at a time.
                Dim masolnev, tomamasol As String


                If AnyFileItemChecked() = True Then
                    k2 = 1
                    Do While FileItems(k2) <> ""
                        If fich(k2) = True Then
                            coll.Add(szink(k2))
                            coll2.Add(k2)
                        End If
                        k2 = k2 + 1
                    Loop
                    For k2 = 1 To coll.Count Step 1

                        ' Each coll string is split into paths at "¤" as in the mode above.
                        masol = coll(k2)
                        Do While Len(masol) <> 0
                            masol1 = ""

                            Do While masol.Substring(0, 1) <> "¤"
                                masol1 = masol1 + masol.Substring(0, 1)
                                masol = masol.Substring(1)
                            Loop
                            masol = masol.Substring(1)

                            masol2 = masol1.Substring(InStrRev(masol1, Elvalaszto))
                            talalte = False
                            Do While Len(masol2) <> 0
                                If masol2.Substring(0, 1) = "." Then
                                    talalte = True
                                End If
                                masol2 = masol2.Substring(1)

                            Loop
                            ' File branch: the archive name is built exactly as in the whole-path
                            ' mode.
                            If talalte = True And Not My.Computer.FileSystem.DirectoryExists(masol1) Then
                                masolnev = masol1
                                Do While InStr(masolnev, Elvalaszto) <> 0
                                    masolnev = masolnev.Substring(InStr(masolnev, Elvalaszto))
                                Loop
                                tomamasol = filename & Elvalaszto & masolnev
                                Do While tomamasol.Substring(Len(tomamasol) - 1) <> "."
                                    tomamasol = tomamasol.Substring(0, Len(tomamasol) - 1)
                                Loop
                                tomamasol = tomamasol.Substring(0, Len(tomamasol) - 1)
                                If ZipMenuItem.Checked = True Then
                                    FinishText = "zip"
                                End If
                                If SevenZipMenuItem.Checked = True Then
                                    FinishText = "7z"
                                End If
                                If GzipMenuItem.Checked = True Then
                                    FinishText = "gzip"
                                End If
                                If Bzip2MenuItem.Checked = True Then
                                    FinishText = "bzip2"
                                End If
                                If TarMenuItem.Checked = True Then
                                    FinishText = "tar"
                                End If
                                tomamasol = tomamasol & "." & FinishText

                                ' mostigennem is reset before the call so that a True left by an
                                ' earlier path cannot carry over. The file is archived only when
                                ' mostigennem is True after szabademasolni(masol1) returns.
                                mostigennem = False
                                szabademasolni(masol1)
                                If mostigennem = True Then
                                    If My.Computer.FileSystem.FileExists(tomamasol) Then
                                        My.Computer.FileSystem.DeleteFile(tomamasol)
                                    End If
                                    Shell(Convert.ToChar(34) & "C:/Program Files/zenmevex/7za" & Convert.ToChar(34) & " a -t" & FinishText & " " & Convert.ToChar(34) & tomamasol & Convert.ToChar(34) & " " & Convert.ToChar(34) & masol1 & Convert.ToChar(34), AppWinStyle.Hide)
                                End If
                            Else

                                masolnev = masol1
                                Do While InStr(masolnev, Elvalaszto) <> 0
                                    masolnev = masolnev.Substring(InStr(masolnev, Elvalaszto))
                                Loop
                                tomamasol = filename & Elvalaszto & masolnev

                                If ZipMenuItem.Checked = True Then
                                    FinishText = "zip"
                                End If
                                If SevenZipMenuItem.Checked = True Then
                                    FinishText = "7z"
                                End If
                                If GzipMenuItem.Checked = True Then
                                    FinishText = "tar"
                                End If
                                If Bzip2MenuItem.Checked = True Then
                                    FinishText = "tar"
                                End If
                                If TarMenuItem.Checked = True Then
                                    FinishText = "tar"
                                End If
                                tomamasol = tomamasol & "." & FinishText

                                ' The old archive is removed once, before the extension loop; each
                                ' 7za run below then adds into the same new archive.
                                If My.Computer.FileSystem.FileExists(tomamasol) Then
                                    My.Computer.FileSystem.DeleteFile(tomamasol)
                                End If
                                Dim i3 As Double
                                i3 = 0
                                Do While vege(i3) <> ""
                                    Shell(Convert.ToChar(34) & "C:/Program Files/zenmevex/7za" & Convert.ToChar(34) & " a -t" & FinishText & " " & Convert.ToChar(34) & tomamasol & Convert.ToChar(34) & " " & Convert.ToChar(34) & masol1 & "/*." & Replace(vege(i3), Convert.ToChar(34), "") & Convert.ToChar(34) & " -r", AppWinStyle.Hide, True)
                                    i3 = i3 + 1
                                Loop
                            End If
                        Loop
                    Next
                End If
                'ahogy eddig csináltam
                'ami szerint csak progrma fut le akkor kell csomagolni
                Dim coll3 As New Collection
                ' Program paths in extension mode, handled like the file items just above.
                If AnyPathItemChecked() = True Then
                    k2 = 1
                    Do While PathItems(k2) <> ""
                        If pich(k2) = True Then
                            coll3.Add(szinkprogram(k2))
                        End If
                        k2 = k2 + 1
                    Loop
                    For k2 = 1 To coll3.Count Step 1

                        masol = coll3(k2)
                        Do While Len(masol) <> 0
                            masol1 = ""
                            ' Paths are taken one at a time up to each "¤", as before.
                            Do While masol.Substring(0, 1) <> "¤"
                                masol1 = masol1 + masol.Substring(0, 1)
                                masol = masol.Substring(1)
                            Loop
                            masol = masol.Substring(1)

                            masol2 = masol1.Substring(InStrRev(masol1, Elvalaszto))
                            talalte = False
                            Do While Len(masol2) <> 0
                                If masol2.Substring(0, 1) = "." Then
                                    talalte = True
                                End If
                                masol2 = masol2.Substring(1)

                            Loop
                            ' Same file-or-folder test as in the other three loops.
                            If talalte = True And Not My.Computer.FileSystem.DirectoryExists(masol1) Then
                                masolnev = masol1
                                Do While InStr(masolnev, Elvalaszto) <> 0
                                    masolnev = masolnev.Substring(InStr(masolnev, Elvalaszto))
                                Loop
                                tomamasol = filename & Elvalaszto & masolnev
                                Do While tomamasol.Substring(Len(tomamasol) - 1) <> "."
                                    tomamasol = tomamasol.Substring(0, Len(tomamasol) - 1)
                                Loop
                                tomamasol = tomamasol.Substring(0, Len(tomamasol) - 1)
                                If ZipMenuItem.Checked = True Then
                                    FinishText = "zip"
                                End If
                                If SevenZipMenuItem.Checked = True Then
                                    FinishText = "7z"
                                End If
                                If GzipMenuItem.Checked = True Then
                                    FinishText = "gzip"
                                End If
                                If Bzip2MenuItem.Checked = True Then
                                    FinishText = "bzip2"
                                End If
                                If TarMenuItem.Checked = True Then
                                    FinishText = "tar"
                                End If
                                tomamasol = tomamasol & "." & FinishText

                                ' Same szabademasolni gate as for file items, with mostigennem
                                ' reset first.
                                mostigennem = False
                                szabademasolni(masol1)
                                If mostigennem = True Then
                                    If My.Computer.FileSystem.FileExists(tomamasol) Then
                                        My.Computer.FileSystem.DeleteFile(tomamasol)
                                    End If
                                    Shell(Convert.ToChar(34) & "C:/Program Files/zenmevex/7za" & Convert.ToChar(34) & " a -t" & FinishText & " " & Convert.ToChar(34) & tomamasol & Convert.ToChar(34) & " " & Convert.ToChar(34) & masol1 & Convert.ToChar(34), AppWinStyle.Hide)
                                End If
                            Else

                                masolnev = masol1
                                Do While InStr(masolnev, Elvalaszto) <> 0
                                    masolnev = masolnev.Substring(InStr(masolnev, Elvalaszto))
                                Loop
                                tomamasol = filename & Elvalaszto & masolnev

                                If ZipMenuItem.Checked = True Then
                                    FinishText = "zip"
                                End If
                                If SevenZipMenuItem.Checked = True Then
                                    FinishText = "7z"
                                End If
                                If GzipMenuItem.Checked = True Then
                                    FinishText = "tar"
                                End If
                                If Bzip2MenuItem.Checked = True Then
                                    FinishText = "tar"
                                End If
                                If TarMenuItem.Checked = True Then
                                    FinishText = "tar"
                                End If
                                tomamasol = tomamasol & "." & FinishText

                                ' As with file items, the archive is cleared once and then filled
                                ' by one 7za run per vege extension.
                                If My.Computer.FileSystem.FileExists(tomamasol) Then
                                    My.Computer.FileSystem.DeleteFile(tomamasol)
                                End If
                                Dim i3 As Double
                                i3 = 0
                                Do While vege(i3) <> ""
                                    ' Same command as for file items: the extension has its quotes
                                    ' removed, -r is added, and each run is waited for.
                                    Shell(Convert.ToChar(34) & "C:/Program Files/zenmevex/7za" & Convert.ToChar(34) & " a -t" & FinishText & " " & Convert.ToChar(34) & tomamasol & Convert.ToChar(34) & " " & Convert.ToChar(34) & masol1 & "/*." & Replace(vege(i3), Convert.ToChar(34), "") & Convert.ToChar(34) & " -r", AppWinStyle.Hide, True)
                                    i3 = i3 + 1
                                Loop
                            End If

                        Loop
                    Next
                End If
            End If
        End If
        ' Reached on every pass through the method, including when filename is empty and nothing
        ' was archived.
        mithajt(0) = "VEGE"
    End Sub
End Class
