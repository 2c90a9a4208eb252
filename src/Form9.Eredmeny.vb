' Builds a two-sided comparison of folder contents and resets the form's picture boxes. mappa and
' mappa1 each scan one folder and add every found file as a path relative to that folder, plus a
' two-character tag: "@J" from mappa and "@B" from mappa1. The entry goes to ListBox3 when the
' relative path holds no Elvalaszto and to ListBox5 otherwise. WriteResults then walks both lists
' and treats two neighbouring entries whose paths match, ignoring case, as one file present on
' both sides; it asks datum which copy is newer and writes one row per decision into Entries from
' row 1. datum hands its verdict back only through the shared field _newerSide, so it is read
' right after each call, and the lists must be filled before WriteResults runs.
Imports System.Collections.ObjectModel

Partial Public Class Form9
    Inherits Form

    ''' <summary>
    ''' Puts the same semmi resource image into P1, P2 and ClickImage3 through ClickImage25, 25
    ''' picture controls in all.
    ''' </summary>
    Private Sub ResetPictureImages()
        P1.Image = My.Resources.semmi
        P2.Image = My.Resources.semmi
        ClickImage3.Image = My.Resources.semmi
        ClickImage4.Image = My.Resources.semmi
        ClickImage5.Image = My.Resources.semmi
        ClickImage6.Image = My.Resources.semmi
        ClickImage7.Image = My.Resources.semmi
        ClickImage8.Image = My.Resources.semmi
        ClickImage9.Image = My.Resources.semmi
        ClickImage10.Image = My.Resources.semmi
        ClickImage11.Image = My.Resources.semmi
        ClickImage12.Image = My.Resources.semmi
        ClickImage13.Image = My.Resources.semmi
        ClickImage14.Image = My.Resources.semmi
        ClickImage15.Image = My.Resources.semmi
        ClickImage16.Image = My.Resources.semmi
        ClickImage17.Image = My.Resources.semmi
        ClickImage18.Image = My.Resources.semmi
        ClickImage19.Image = My.Resources.semmi
        ClickImage20.Image = My.Resources.semmi
        ClickImage21.Image = My.Resources.semmi
        ClickImage22.Image = My.Resources.semmi
        ClickImage23.Image = My.Resources.semmi
        ClickImage24.Image = My.Resources.semmi
        ClickImage25.Image = My.Resources.semmi
    End Sub

    ''' <summary>
    ''' Rebuilds the Entries table from ListBox3 and then ListBox5. The row counter j keeps counting
    ''' across both lists, so rows from ListBox5 follow those from ListBox3. Column 1 holds a path
    ''' for the J side, column 3 a path for the B side, and column 2 a marker letter.
    ''' </summary>
    Private Sub WriteResults()
        Dim irany As Boolean
        Dim j As Double
        Dim nev1 As String
        Dim nev2 As String
        ' Old rows are cleared from row 1 upward until the first row whose column 2 is empty; rows
        ' are always written one after another from row 1, so that empty marker ends the previous
        ' result.
        _currentIndex = 1
        Do While Entries(2, _currentIndex) <> ""
            Entries(1, _currentIndex) = ""
            Entries(2, _currentIndex) = ""
            Entries(3, _currentIndex) = ""
            _currentIndex = _currentIndex + 1
        Loop
        j = 1
        nev2 = ""
        _currentIndex = 0
        Do While _currentIndex < ListBox3.Items.Count
            irany = False
            ' Each item ends in "@J" or "@B", so dropping the last two characters gives the
            ' relative path. Lowercasing makes "Doc.txt@J" and "doc.txt@B" compare equal as
            ' "doc.txt".
            nev1 = ListBox3.Items(_currentIndex).ToString.ToLower.Substring(0, Len(ListBox3.Items(_currentIndex)) - 2)
            If _currentIndex < ListBox3.Items.Count - 1 Then nev2 = ListBox3.Items(_currentIndex + 1).ToString.ToLower.Substring(0, Len(ListBox3.Items(_currentIndex + 1)) - 2)
            ' The last item has no neighbour, so nev2 is emptied and the item is handled as
            ' one-sided.
            If _currentIndex = ListBox3.Items.Count - 1 Then nev2 = ""
            ' Only adjacent entries are compared, so a file on both sides is recognised as a pair
            ' only when its two entries sit next to each other in the list.
            If nev1 = nev2 Then
                irany = True
                ' The original-case paths are passed. datum reads the first against the ListBox1
                ' folder and the second against the ListBox2 folder, whichever tag each item
                ' carries.
                datum(ListBox3.Items(_currentIndex).ToString.Substring(0, Len(ListBox3.Items(_currentIndex)) - 2), ListBox3.Items(_currentIndex + 1).ToString.Substring(0, Len(ListBox3.Items(_currentIndex + 1)) - 2))
            End If
            If Not irany Then
                ' The last character is the side tag: a "J" item fills column 1 and leaves column
                ' 3 empty, and a "B" item does the reverse.
                If ListBox3.Items(_currentIndex).ToString.Substring(Len(ListBox3.Items(_currentIndex)) - 1) = "J" Then
                    Entries(1, j) = ListBox3.Items(_currentIndex).ToString.Substring(0, Len(ListBox3.Items(_currentIndex)) - 2)
                    Entries(2, j) = "J"
                    Entries(3, j) = ""
                    j = j + 1
                End If
                If ListBox3.Items(_currentIndex).ToString.Substring(Len(ListBox3.Items(_currentIndex)) - 1) = "B" Then
                    Entries(1, j) = ""
                    Entries(2, j) = "B"
                    Entries(3, j) = ListBox3.Items(_currentIndex).ToString.Substring(0, Len(ListBox3.Items(_currentIndex)) - 2)
                    j = j + 1
                End If
            Else
                ' datum leaves its verdict in _newerSide. "E" means the two times are within 20
                ' seconds of each other, and such a pair adds no row at all.
                Select Case _newerSide
                    ' With "B" the row carries marker "J", the neighbour's path in column 1 and
                    ' the current path in column 3; with "J" the marker is "B" and the two columns
                    ' are swapped.
                    Case "B"
                        Entries(1, j) = ListBox3.Items(_currentIndex + 1).ToString.Substring(0, Len(ListBox3.Items(_currentIndex + 1)) - 2)
                        Entries(2, j) = "J"
                        Entries(3, j) = ListBox3.Items(_currentIndex).ToString.Substring(0, Len(ListBox3.Items(_currentIndex)) - 2)
                        j = j + 1
                    Case "J"
                        Entries(1, j) = ListBox3.Items(_currentIndex).ToString.Substring(0, Len(ListBox3.Items(_currentIndex)) - 2)
                        Entries(2, j) = "B"
                        Entries(3, j) = ListBox3.Items(_currentIndex + 1).ToString.Substring(0, Len(ListBox3.Items(_currentIndex + 1)) - 2)
                        j = j + 1
                End Select
                ' The neighbour was used as the second half of the pair, so it is skipped along
                ' with the usual step at the end of the loop; a pair advances the index by 2.
                _currentIndex = _currentIndex + 1
            End If
            _currentIndex = _currentIndex + 1
        Loop
        _currentIndex = 0
        ' The same pass runs over ListBox5, with j continuing where ListBox3 stopped, so its rows
        ' are appended rather than starting again at row 1.
        Do While _currentIndex < ListBox5.Items.Count
            irany = False
            nev1 = ListBox5.Items(_currentIndex).ToString.ToLower.Substring(0, Len(ListBox5.Items(_currentIndex)) - 2)
            If _currentIndex < ListBox5.Items.Count - 1 Then nev2 = ListBox5.Items(_currentIndex + 1).ToString.ToLower.Substring(0, Len(ListBox5.Items(_currentIndex + 1)) - 2)
            If _currentIndex = ListBox5.Items.Count - 1 Then nev2 = ""
            If nev1 = nev2 Then
                irany = True
                datum(ListBox5.Items(_currentIndex).ToString.Substring(0, Len(ListBox5.Items(_currentIndex)) - 2), ListBox5.Items(_currentIndex + 1).ToString.Substring(0, Len(ListBox5.Items(_currentIndex + 1)) - 2))
            End If
            If Not irany Then
                If ListBox5.Items(_currentIndex).ToString.Substring(Len(ListBox5.Items(_currentIndex)) - 1) = "J" Then
                    Entries(1, j) = ListBox5.Items(_currentIndex).ToString.Substring(0, Len(ListBox5.Items(_currentIndex)) - 2)
                    Entries(2, j) = "J"
                    Entries(3, j) = ""
                    j = j + 1
                End If
                If ListBox5.Items(_currentIndex).ToString.Substring(Len(ListBox5.Items(_currentIndex)) - 1) = "B" Then
                    Entries(1, j) = ""
                    Entries(2, j) = "B"
                    Entries(3, j) = ListBox5.Items(_currentIndex).ToString.Substring(0, Len(ListBox5.Items(_currentIndex)) - 2)
                    j = j + 1
                End If
            Else
                Select Case _newerSide
                    Case "B"
                        Entries(1, j) = ListBox5.Items(_currentIndex + 1).ToString.Substring(0, Len(ListBox5.Items(_currentIndex + 1)) - 2)
                        Entries(2, j) = "J"
                        Entries(3, j) = ListBox5.Items(_currentIndex).ToString.Substring(0, Len(ListBox5.Items(_currentIndex)) - 2)
                        j = j + 1
                    Case "J"
                        Entries(1, j) = ListBox5.Items(_currentIndex).ToString.Substring(0, Len(ListBox5.Items(_currentIndex)) - 2)
                        Entries(2, j) = "B"
                        Entries(3, j) = ListBox5.Items(_currentIndex + 1).ToString.Substring(0, Len(ListBox5.Items(_currentIndex + 1)) - 2)
                        j = j + 1
                End Select
                _currentIndex = _currentIndex + 1
            End If
            _currentIndex = _currentIndex + 1
        Loop
    End Sub

    ''' <summary>
    ''' Decides which of two files with the same relative path is newer. balFajl is read from the
    ''' folder selected in ListBox1, jobbFajl from the one selected in ListBox2. The result is "B"
    ''' when the first is newer, "J" when the second is, and "E" when they are within 20 seconds.
    ''' </summary>
    Private Sub datum(ByVal balFajl, ByVal jobbFajl)
        ' FileDateTime gives each file's last-write time as text. Below, the part before the first
        ' space is taken as the date and the rest as the time.
        _stateText = FileDateTime(ListBox1.SelectedItem & Elvalaszto & balFajl).ToString
        _stateText1 = FileDateTime(ListBox2.SelectedItem & Elvalaszto & jobbFajl).ToString
        _sourceSide1 = ""
        _sourceSide2 = ""
        ' Characters move one by one into _sourceSide1 until the first space. The following
        ' Substring(1) drops the space itself, leaving only the time in _stateText.
        Do While _stateText.Substring(0, 1) <> " "
            _sourceSide1 = _sourceSide1 & _stateText.Substring(0, 1)
            _stateText = _stateText.Substring(1)
        Loop
        _stateText = _stateText.Substring(1)
        Do While _stateText1.Substring(0, 1) <> " "
            _sourceSide2 = _sourceSide2 & _stateText1.Substring(0, 1)
            _stateText1 = _stateText1.Substring(1)
        Loop
        _stateText1 = _stateText1.Substring(1)
        ' Files from different days are decided by comparing the date pieces (year, month, day)
        ' one after the other as text, not as numbers; each piece is read into emptied fields.
        If _sourceSide1 <> _sourceSide2 Then
            _stateText = _sourceSide1
            _stateText1 = _sourceSide2
            _sourceSide1 = ""
            _sourceSide2 = ""
            ' Each piece is read up to the next "." and the dot is then cut off, so the three
            ' blocks read three dot-separated pieces in turn. The first piece that differs
            ' decides; for example "05" against "11" gives "J".
            Do While _stateText.Substring(0, 1) <> "."
                _sourceSide1 = _sourceSide1 & _stateText.Substring(0, 1)
                _stateText = _stateText.Substring(1)
            Loop
            _stateText = _stateText.Substring(1)
            Do While _stateText1.Substring(0, 1) <> "."
                _sourceSide2 = _sourceSide2 & _stateText1.Substring(0, 1)
                _stateText1 = _stateText1.Substring(1)
            Loop
            _stateText1 = _stateText1.Substring(1)
            If _sourceSide1 > _sourceSide2 Then
                _newerSide = "B"
                Exit Sub
            End If
            If _sourceSide1 < _sourceSide2 Then
                _newerSide = "J"
                Exit Sub
            End If
            If _sourceSide1 = _sourceSide2 Then
                _sourceSide1 = ""
                _sourceSide2 = ""
                Do While _stateText.Substring(0, 1) <> "."
                    _sourceSide1 = _sourceSide1 & _stateText.Substring(0, 1)
                    _stateText = _stateText.Substring(1)
                Loop
                _stateText = _stateText.Substring(1)
                Do While _stateText1.Substring(0, 1) <> "."
                    _sourceSide2 = _sourceSide2 & _stateText1.Substring(0, 1)
                    _stateText1 = _stateText1.Substring(1)
                Loop
                _stateText1 = _stateText1.Substring(1)
                If _sourceSide1 > _sourceSide2 Then
                    _newerSide = "B"
                    Exit Sub
                End If
                If _sourceSide1 < _sourceSide2 Then
                    _newerSide = "J"
                    Exit Sub
                End If
                ' If all three pieces compare equal, no branch sets _newerSide, and it keeps the
                ' value from the previous call.
                If _sourceSide1 = _sourceSide2 Then
                    _sourceSide1 = ""
                    _sourceSide2 = ""
                    Do While _stateText.Substring(0, 1) <> "."
                        _sourceSide1 = _sourceSide1 & _stateText.Substring(0, 1)
                        _stateText = _stateText.Substring(1)
                    Loop
                    _stateText = _stateText.Substring(1)
                    Do While _stateText1.Substring(0, 1) <> "."
                        _sourceSide2 = _sourceSide2 & _stateText1.Substring(0, 1)
                        _stateText1 = _stateText1.Substring(1)
                    Loop
                    _stateText1 = _stateText1.Substring(1)
                    If _sourceSide1 > _sourceSide2 Then
                        _newerSide = "B"
                        Exit Sub
                    End If
                    If _sourceSide1 < _sourceSide2 Then
                        _newerSide = "J"
                        Exit Sub
                    End If
                End If
            End If
        Else
            ' Same date: each time is turned into seconds from its hours, minutes and remaining
            ' seconds text.
            _sourceSide1 = ""
            _sourceSide2 = ""
            Do While _stateText.Substring(0, 1) <> ":"
                _sourceSide1 = _sourceSide1 & _stateText.Substring(0, 1)
                _stateText = _stateText.Substring(1)
            Loop
            _stateText = _stateText.Substring(1)
            Do While _stateText1.Substring(0, 1) <> ":"
                _sourceSide2 = _sourceSide2 & _stateText1.Substring(0, 1)
                _stateText1 = _stateText1.Substring(1)
            Loop
            _stateText1 = _stateText1.Substring(1)
            ' _sourceSide1 is text here and is converted by the late-bound multiplication; for
            ' example "13" becomes 46800.
            _seconds1 = _sourceSide1 * 3600
            _seconds2 = _sourceSide2 * 3600
            _sourceSide1 = ""
            _sourceSide2 = ""
            Do While _stateText.Substring(0, 1) <> ":"
                _sourceSide1 = _sourceSide1 & _stateText.Substring(0, 1)
                _stateText = _stateText.Substring(1)
            Loop
            _stateText = _stateText.Substring(1)
            Do While _stateText1.Substring(0, 1) <> ":"
                _sourceSide2 = _sourceSide2 & _stateText1.Substring(0, 1)
                _stateText1 = _stateText1.Substring(1)
            Loop
            _stateText1 = _stateText1.Substring(1)
            ' After the second ":" only the seconds remain in _stateText, which is converted as it
            ' is added. For example "13:45:10" gives 46800 + 2700 + 10 = 49510.
            _seconds1 = _seconds1 + (CDbl(_sourceSide1) * 60) + _stateText
            _seconds2 = _seconds2 + (CDbl(_sourceSide2) * 60) + _stateText1
            ' Both bounds are strict. 49510 against 49525 differs by 15 and gives "E", while a
            ' difference of exactly 20 falls through and the later time wins: 49510 against 49530
            ' gives "J".
            If _seconds2 - _seconds1 < 20 And _seconds2 - _seconds1 > -20 Then
                _newerSide = "E"
            Else
                If _seconds1 > _seconds2 Then _newerSide = "B"
                If _seconds2 > _seconds1 Then _newerSide = "J"
            End If
        End If
    End Sub

    Private Sub mappa(ByVal directory As String)
        Dim nic, ktar, filehit, allitas As String
        Dim i, j As Double
        filehit = False
        ' When mindene is True every file in the tree is taken regardless of extension. The sub
        ' then leaves early, because the recursive GetFiles already covered all subfolders.
        If mindene = True Then
            filehit = True
            Items = Nothing
            Items = My.Computer.FileSystem.GetFiles(directory, FileIO.SearchOption.SearchAllSubDirectories)
            For i = 0 To Items.Count - 1
                ' Substring(Len(directory) + 1) strips the folder and the separator after it. A
                ' relative path that still holds Elvalaszto lies in a subfolder and goes to
                ' ListBox5; otherwise it goes to ListBox3.
                If InStr(Items(i).Substring(Len(directory) + 1), Elvalaszto) > 0 Then
                    ListBox5.Items.Add(Items(i).Substring(Len(directory) + 1) & "@J")
                Else
                    ListBox3.Items.Add(Items(i).Substring(Len(directory) + 1) & "@J")
                End If
            Next
            Exit Sub
        Else
            filehit = False
            If filehit = False Then
                ' Only files with an extension in vege(0) to vege(_extensionCount - 1) are listed.
                For j = 0 To _extensionCount - 1
                    ' Dir with a pattern starts a new listing, and Dir() with no argument returns
                    ' the next match until it returns an empty string. Dir keeps a single listing
                    ' state, so each pattern is finished before the next one starts. An extension
                    ' listed twice in vege lists its files twice.
                    nic = Dir(directory & Elvalaszto & "*." & vege(j))
                    Do While nic <> ""
                        If InStr(nic, Elvalaszto) > 0 Then
                            ListBox5.Items.Add(nic & "@J")
                        Else
                            ListBox3.Items.Add(nic & "@J")
                        End If
                        nic = Dir()
                    Loop
                Next j
            Else
                nic = Dir(directory & Elvalaszto)
                Do While nic <> ""
                    If InStr(nic, Elvalaszto) > 0 Then
                        ListBox5.Items.Add(nic & "@J")
                    Else
                        ListBox3.Items.Add(nic & "@J")
                    End If
                    nic = Dir()
                Loop
            End If
        End If
        Dim alldir As ReadOnlyCollection(Of String)
        ' From here any runtime error jumps to label 10 and ends the sub quietly, keeping the
        ' entries added so far.
        On Error GoTo 10
        ' GetDirectories returns every folder below directory at any depth. The loop then visits
        ' each of them once and lists the files directly inside it.
        alldir = My.Computer.FileSystem.GetDirectories(directory, FileIO.SearchOption.SearchAllSubDirectories)
        ' If _extensionCount is 0, the inner loop never reads alldir(i), nothing is raised and this
        ' loop runs all its passes without adding anything.
        For i = 0 To 1000000
            If filehit = False Then
                For j = 0 To _extensionCount - 1
                    ' Indexing alldir past its last folder raises an error, which the On Error
                    ' handler turns into the exit at label 10; that, not the upper bound of the
                    ' loop, is what ends the scan.
                    ktar = alldir(i)
                    nic = Dir(ktar & Elvalaszto & "*." & vege(j))
                    Do While nic <> ""
                        allitas = ktar & Elvalaszto & nic
                        ' The path is built from the subfolder and the file name, so the relative
                        ' path of every file found here contains Elvalaszto and lands in ListBox5.
                        If InStr(allitas.Substring(Len(directory) + 1), Elvalaszto) > 0 Then
                            ListBox5.Items.Add(allitas.Substring(Len(directory) + 1) & "@J")
                        Else
                            ListBox3.Items.Add(allitas.Substring(Len(directory) + 1) & "@J")
                        End If
                        nic = Dir()
                    Loop
                Next j
            Else
                ktar = alldir(i) & Elvalaszto
                nic = Dir(ktar)
                Do While nic <> ""
                    allitas = ktar & nic
                    If InStr(allitas.Substring(Len(directory) + 1), Elvalaszto) > 0 Then
                        ListBox5.Items.Add(allitas.Substring(Len(directory) + 1) & "@J")
                    Else
                        ListBox3.Items.Add(allitas.Substring(Len(directory) + 1) & "@J")
                    End If
                    nic = Dir()
                Loop
            End If
        Next
10:     Exit Sub
    End Sub

    Private Sub mappa1(ByVal directory As String)
        Dim nic, ktar, filehit, allitas As String
        Dim i, j As Double
        filehit = False
        If mindene = True Then
            filehit = True
            Items = Nothing
            Items = My.Computer.FileSystem.GetFiles(directory, FileIO.SearchOption.SearchAllSubDirectories)
            For i = 0 To Items.Count - 1
                If InStr(Items(i).Substring(Len(directory) + 1), Elvalaszto) > 0 Then
                    ListBox5.Items.Add(Items(i).Substring(Len(directory) + 1) & "@B")
                Else
                    ListBox3.Items.Add(Items(i).Substring(Len(directory) + 1) & "@B")
                End If
            Next
            Exit Sub
        Else
            filehit = False
            If filehit = False Then
                For j = 0 To _extensionCount - 1
                    nic = Dir(directory & Elvalaszto & "*." & vege(j))
                    Do While nic <> ""
                        If InStr(nic, Elvalaszto) > 0 Then
                            ListBox5.Items.Add(nic & "@B")
                        Else
                            ListBox3.Items.Add(nic & "@B")
                        End If
                        nic = Dir()
                    Loop
                Next j
            Else
                nic = Dir(directory & Elvalaszto)
                Do While nic <> ""
                    If InStr(nic, Elvalaszto) > 0 Then
                        ListBox5.Items.Add(nic & "@B")
                    Else
                        ListBox3.Items.Add(nic & "@B")
                    End If
                    nic = Dir()
                Loop
            End If
        End If
        Dim alldir As ReadOnlyCollection(Of String)
        On Error GoTo 10
        ' As in mappa, the loop below ends when alldir(i) runs past the last folder and the error
        ' handler exits at label 10.
        alldir = My.Computer.FileSystem.GetDirectories(directory, FileIO.SearchOption.SearchAllSubDirectories)
        For i = 0 To 1000000
            If filehit = False Then
                For j = 0 To _extensionCount - 1
                    ktar = alldir(i)
                    nic = Dir(ktar & Elvalaszto & "*." & vege(j))
                    Do While nic <> ""
                        allitas = ktar & Elvalaszto & nic
                        If InStr(allitas.Substring(Len(directory) + 1), Elvalaszto) > 0 Then
                            ListBox5.Items.Add(allitas.Substring(Len(directory) + 1) & "@B")
                        Else
                            ListBox3.Items.Add(allitas.Substring(Len(directory) + 1) & "@B")
                        End If
                        nic = Dir()
                    Loop
                Next j
            Else
                ktar = alldir(i) & Elvalaszto
                nic = Dir(ktar)
                Do While nic <> ""
                    allitas = ktar & nic
                    If InStr(allitas.Substring(Len(directory) + 1), Elvalaszto) > 0 Then
                        ListBox5.Items.Add(allitas.Substring(Len(directory) + 1) & "@B")
                    Else
                        ListBox3.Items.Add(allitas.Substring(Len(directory) + 1) & "@B")
                    End If
                    nic = Dir()
                Loop
            End If
        Next
10:     Exit Sub
    End Sub

End Class
