Imports System.Collections.ObjectModel

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the target list vege, removes repeated entries, runs the checked file tasks and then
    ''' the checked program tasks, and always ends by writing the result file. Nothing is copied
    ''' when filename is empty.
    ''' </summary>
    Private Sub SyncAllFiles()
        ' kiment is emptied before the filename check, so a run that copies nothing still ends
        ' with WriteOutputFile writing just a line break.
        kiment = ""
        ' Every copy call below passes this same filename as its second argument. When it is
        ' empty, the method goes straight to WriteOutputFile.
        If filename <> "" Then
            ' With CheckBox2 unchecked, vege is not rebuilt here, so the duplicate pass below
            ' works on whatever vege already holds.
            If Not CheckBox2.Checked Then
                ' mindene records which branch ran: True when vege is kept as it is, False when
                ' vege is rebuilt from the checked elements.
                mindene = True
            Else
                mindene = False
                ' elemek and elemekch are read from index 1. Index 0 is never visited.
                ElementIndex = 1
                ' ItemOffset counts the extra vege slots taken by multi-token elements beyond one
                ' slot each. It starts at 0 so the first entry lands in vege(0).
                ItemOffset = 0
                ' pos is a Double used as an array index. It only ever holds whole numbers, so
                ' converting it to an integer index gives the exact slot.
                Dim pos As Double
                pos = 0
                ' CountElements returns the index of the first empty entry, so every element
                ' before the first gap is scanned. If elemek(1) is empty, the body never runs.
                While ElementIndex <> CountElements()
                    ' elemekch holds a checked flag for the elemek entry at the same index. An
                    ' unchecked element takes no slot in vege and leaves pos and ItemOffset
                    ' unchanged.
                    If elemekch(ElementIndex) = True Then
                        ' InStr returns the position of the ';' or 0, so any ';' at all makes this
                        ' true.
                        If InStr(elemek(ElementIndex), ";") Then
                            ' CurrentLine is the shared input that ReadToken consumes. It must be
                            ' loaded before the loop, and each ReadToken call shortens it until it
                            ' is empty.
                            CurrentLine = elemek(ElementIndex)
                            While CurrentLine <> ""
                                ' The slot is pos + ItemOffset. For example, with elemek(1) =
                                ' "xxa;xxb;" and elemek(2) = "xxz", tokens go to slots 0 and 1,
                                ' ItemOffset ends at 1 and pos at 1, so "z" lands in slot 2.
                                vege(pos + ItemOffset) = ReadToken()
                                ItemOffset = ItemOffset + 1
                            End While
                            ' Each token already advanced ItemOffset, and pos + 1 also counts one
                            ' slot for this element, so one is taken back. For example,
                            ' "xxa;xxb;xxc;" adds 3 tokens: offset +3 - 1 = +2, plus pos +1, which
                            ' is 3 slots.
                            ItemOffset = ItemOffset - 1
                            pos = pos + 1
                        Else
                            ' A single entry loses its first two characters, the same as each
                            ' token in ReadToken.
                            vege(pos + ItemOffset) = elemek(ElementIndex).Substring(2)
                            ' A single entry takes exactly one slot, so only pos moves. An entry
                            ' of exactly two characters stores an empty string, and the scan below
                            ' stops at the first empty string it meets.
                            pos = pos + 1
                        End If
                    End If
                    ' The index advances whether or not the element was checked, so every entry
                    ' before the first gap is examined once.
                    ElementIndex = ElementIndex + 1
                End While
                ' Equals the number of vege slots filled from index 0 upward.
                ExtensionCount = pos + ItemOffset
            End If
            ' i and j are Doubles, and the For loop below steps j by 1. Both only hold whole
            ' numbers, so they index vege exactly.
            Dim i, j As Double
            i = 0
            ' vege must end with an empty entry. The scan, and the shift that reaches vege(j + 1),
            ' stop only on "".
            While vege(i) <> ""
                Dim duplicate As Boolean
                duplicate = False
                ' Only earlier slots are compared, so the first copy of a value is kept and later
                ' copies are dropped. For i = 0 the range 0 To -1 is empty, so vege(0) is never
                ' treated as a duplicate.
                For j = 0 To i - 1
                    If vege(i) = vege(j) Then
                        duplicate = True
                        Exit For
                    End If
                Next
                ' Removes the later copy by shifting the rest left one place, and checks slot i
                ' again for the entry shifted into it. ExtensionCount drops by one so it still equals
                ' the entry count.
                If duplicate = True Then
                    ExtensionCount = ExtensionCount - 1
                    ' The shift starts at the duplicate's slot. For example, vege = a, b, a, c,
                    ' "": at i = 2 the shift gives a, b, c, "", "". i returns to 2 and "c" is
                    ' checked, and ExtensionCount falls by one.
                    j = i
                    While vege(j) <> ""
                        vege(j) = vege(j + 1)
                        j = j + 1
                    End While
                    vege(j) = ""
                    i = i - 1
                End If
                ' After a removal, i was lowered by one first, so this step leaves i on the same
                ' slot. Otherwise it moves on to the next slot.
                i = i + 1
            End While
            ' fileTasks holds the task strings and fileTaskIds the FileItems index of each, added
            ' in the same order. Both are new on every call, so nothing from an earlier run
            ' carries over.
            Dim fileTasks As Collection
            Dim fileTaskIds As Collection
            fileTasks = New Collection
            fileTaskIds = New Collection
            ' When no file item is checked, the whole file-task block is skipped, but mithajt(6)
            ' below is still set.
            If AnyFileItemChecked() = True Then
                i = 1
                ' Scanning stops at the first empty name, so checked items after a gap are not
                ' collected. fileTaskIds keeps each index so the task label can be looked up.
                While FileItems(i) <> ""
                    ' fich is the checked flag and szink the task string for the FileItems entry
                    ' with the same index, starting at 1.
                    If fich(i) = True Then
                        fileTasks.Add(szink(i))
                        fileTaskIds.Add(i)
                    End If
                    i = i + 1
                End While
                ' A Collection is 1-based, hence 1 To Count.
                For i = 1 To fileTasks.Count
                    ' mithajt(4) and mithajt(5) are only appended to in these methods, so they
                    ' grow across tasks and across calls. mithajt(1) and mithajt(2) are
                    ' overwritten for each task.
                    mithajt(4) = mithajt(4) & "PVA0"
                    mithajt(5) = mithajt(5) & "PVA0"
                    ' fileTaskIds maps the collection position back to the FileItems index. For
                    ' example, with fich(2) and fich(5) checked, the second task is labelled with
                    ' FileItems(5).
                    mithajt(1) = "L2|Feladat: " & FileItems(fileTaskIds(i))
                    ' masol is a shared field. The counting pass below empties it, which is why it
                    ' is loaded again before the copying pass.
                    masol = fileTasks(i)
                    CopyCount = 0
                    ' Each item in a task string must end with "¤", including the last, or
                    ' Substring(0, 1) fails on an empty string. For example, "a.txt¤dir¤" gives
                    ' CopyCount 2.
                    While Len(masol) <> 0
                        CopyCount = CopyCount + 1
                        ' The counting pass drops characters up to the next "¤". The line after it
                        ' drops the "¤" itself, so each outer pass removes exactly one item.
                        While Not masol.Substring(0, 1) = "¤"
                            masol = masol.Substring(1)
                        End While
                        masol = masol.Substring(1)
                    End While
                    ' The item count is stored before any copying starts.
                    mithajt(2) = "PM|" & CopyCount
                    ' The task string is reloaded because the counting loop left masol empty.
                    masol = fileTasks(i)
                    While Len(masol) <> 0
                        ' masol1 collects the current item's characters up to its "¤". It is reset
                        ' for each item so earlier items do not leak into it.
                        masol1 = ""
                        While Not masol.Substring(0, 1) = "¤"
                            masol1 = masol1 + masol.Substring(0, 1)
                            masol = masol.Substring(1)
                        End While
                        masol = masol.Substring(1)
                        ' The '.' scan consumes masol2, which leaves masol1 intact for the
                        ' DirectoryExists check and the copy call.
                        masol2 = masol1
                        ' talalte is set if a '.' appears anywhere in the item, not only in a
                        ' final extension. For example, "C:\a.b\c" also sets it.
                        talalte = False
                        ' An existing folder goes to mappamasol, even with a '.' in its path. Any
                        ' other item goes to masolas when it holds a '.', else to mappamasol.
                        While Len(masol2) <> 0
                            If masol2.Substring(0, 1) = "." Then
                                talalte = True
                            End If
                            masol2 = masol2.Substring(1)
                        End While
                        ' And evaluates both sides, so DirectoryExists runs for every item, even
                        ' when no '.' was found. For example, "data.txt" that is not a folder goes
                        ' to masolas, while "backup" goes to mappamasol.
                        If talalte = True And Not My.Computer.FileSystem.DirectoryExists(masol1) Then
                            ' Each item is copied as soon as it is parsed, so an exception here
                            ' leaves the later items of this task and all later tasks uncopied,
                            ' and WriteOutputFile does not run.
                            masolas(masol1, filename)
                        Else
                            mappamasol(masol1, filename)
                        End If
                        ' "PVAL" is appended only while the bar is below its Maximum, otherwise
                        ' "PVA0".
                        If ProgressBar1.Value < ProgressBar1.Maximum Then
                            mithajt(5) = mithajt(5) & "PVAL"
                        Else
                            mithajt(5) = mithajt(5) & "PVA0"
                        End If
                    End While
                Next
            End If
            ' Set once after the file tasks and again for each program task.
            mithajt(6) = "UPD"
            ' lk holds the szinkprogram task strings and ml the PathItems index of each, built in
            ' step just like fileTasks and fileTaskIds.
            Dim lk As Collection
            Dim ml As Collection
            lk = New Collection
            ml = New Collection
            ' PathItems, pich and szinkprogram play the same roles for program tasks that
            ' FileItems, fich and szink play for file tasks, and their scan also stops at the
            ' first empty name.
            If AnyPathItemChecked() = True Then
                i = 1
                While PathItems(i) <> ""
                    If pich(i) = True Then
                        ml.Add(i)
                        lk.Add(szinkprogram(i))
                    End If
                    i = i + 1
                End While
                For i = 1 To lk.Count
                    mithajt(4) = mithajt(4) & "PVA0"
                    mithajt(5) = mithajt(5) & "PVA0"
                    ' ml(i) gives the original PathItems index, so the label matches the task even
                    ' when unchecked entries lie between checked ones.
                    mithajt(1) = "L2|Feladat: " & PathItems(ml(i))
                    masol = lk(i)
                    CopyCount = 0
                    ' The task string follows the same "¤"-terminated format as file tasks. For
                    ' example, "x.exe¤lib¤" counts 2 items.
                    While Len(masol) <> 0
                        CopyCount = CopyCount + 1
                        While Not masol.Substring(0, 1) = "¤"
                            masol = masol.Substring(1)
                        End While
                        masol = masol.Substring(1)
                    End While
                    mithajt(2) = "PM|" & CopyCount
                    ' Unlike the file-task loop, here mithajt(6) is set again for each program
                    ' task, after its item count is stored.
                    mithajt(6) = "UPD"
                    masol = lk(i)
                    While Len(masol) <> 0
                        masol1 = ""
                        While Not masol.Substring(0, 1) = "¤"
                            masol1 = masol1 + masol.Substring(0, 1)
                            masol = masol.Substring(1)
                        End While
                        masol = masol.Substring(1)
                        masol2 = masol1
                        talalte = False
                        While Len(masol2) <> 0
                            If masol2.Substring(0, 1) = "." Then
                                talalte = True
                            End If
                            masol2 = masol2.Substring(1)
                        End While
                        ' Items are routed the same way as for file tasks, so a program task can
                        ' hold both single files and folders.
                        If talalte = True And Not My.Computer.FileSystem.DirectoryExists(masol1) Then
                            masolas(masol1, filename)
                        Else
                            mappamasol(masol1, filename)
                        End If
                        If ProgressBar1.Value < ProgressBar1.Maximum Then
                            mithajt(5) = mithajt(5) & "PVAL"
                        Else
                            mithajt(5) = mithajt(5) & "PVA0"
                        End If
                    End While
                Next
            End If
        End If
        ' Reached on every path through the method, including when filename was empty.
        WriteOutputFile()
    End Sub

    ''' <summary>
    ''' Same steps as SyncAllFiles, but items go to masolasKerdesNelkul and mappamasolKerdesNelkul.
    ''' </summary>
    Private Sub SyncAllFilesEx()
        ' Only the two copy routines differ from SyncAllFiles. Any change to list building,
        ' duplicate removal or "¤" parsing must be made in all four sync methods to keep them
        ' alike.
        kiment = ""
        If filename <> "" Then
            If Not CheckBox2.Checked Then
                mindene = True
            Else
                mindene = False
                ElementIndex = 1
                ItemOffset = 0
                Dim pos As Double
                pos = 0
                While ElementIndex <> CountElements()
                    If elemekch(ElementIndex) = True Then
                        If InStr(elemek(ElementIndex), ";") Then
                            CurrentLine = elemek(ElementIndex)
                            While CurrentLine <> ""
                                vege(pos + ItemOffset) = ReadToken()
                                ItemOffset = ItemOffset + 1
                            End While
                            ItemOffset = ItemOffset - 1
                            pos = pos + 1
                        Else
                            vege(pos + ItemOffset) = elemek(ElementIndex).Substring(2)
                            pos = pos + 1
                        End If
                    End If
                    ElementIndex = ElementIndex + 1
                End While
                ExtensionCount = pos + ItemOffset
            End If
            Dim i, j As Double
            i = 0
            ' vege is shared with the other sync methods. With CheckBox2 unchecked, the duplicates
            ' removed here stay removed for the next run.
            While vege(i) <> ""
                Dim duplicate As Boolean
                duplicate = False
                For j = 0 To i - 1
                    If vege(i) = vege(j) Then
                        duplicate = True
                        Exit For
                    End If
                Next
                If duplicate = True Then
                    ExtensionCount = ExtensionCount - 1
                    j = i
                    While vege(j) <> ""
                        vege(j) = vege(j + 1)
                        j = j + 1
                    End While
                    vege(j) = ""
                    i = i - 1
                End If
                i = i + 1
            End While
            Dim fileTasks As Collection
            Dim fileTaskIds As Collection
            fileTasks = New Collection
            fileTaskIds = New Collection
            If AnyFileItemChecked() = True Then
                i = 1
                While FileItems(i) <> ""
                    If fich(i) = True Then
                        fileTasks.Add(szink(i))
                        fileTaskIds.Add(i)
                    End If
                    i = i + 1
                End While
                For i = 1 To fileTasks.Count
                    mithajt(4) = mithajt(4) & "PVA0"
                    mithajt(5) = mithajt(5) & "PVA0"
                    mithajt(1) = "L2|Feladat: " & FileItems(fileTaskIds(i))
                    masol = fileTasks(i)
                    CopyCount = 0
                    While Len(masol) <> 0
                        CopyCount = CopyCount + 1
                        While Not masol.Substring(0, 1) = "¤"
                            masol = masol.Substring(1)
                        End While
                        masol = masol.Substring(1)
                    End While
                    mithajt(2) = "PM|" & CopyCount
                    masol = fileTasks(i)
                    While Len(masol) <> 0
                        masol1 = ""
                        While Not masol.Substring(0, 1) = "¤"
                            masol1 = masol1 + masol.Substring(0, 1)
                            masol = masol.Substring(1)
                        End While
                        masol = masol.Substring(1)
                        masol2 = masol1
                        talalte = False
                        While Len(masol2) <> 0
                            If masol2.Substring(0, 1) = "." Then
                                talalte = True
                            End If
                            masol2 = masol2.Substring(1)
                        End While
                        If talalte = True And Not My.Computer.FileSystem.DirectoryExists(masol1) Then
                            ' masolasKerdesNelkul gets the same two arguments that masolas gets in
                            ' SyncAllFiles: the item path and the shared filename.
                            masolasKerdesNelkul(masol1, filename)
                        Else
                            ' Folders and items without a '.' go to mappamasolKerdesNelkul with
                            ' the same arguments.
                            mappamasolKerdesNelkul(masol1, filename)
                        End If
                        If ProgressBar1.Value < ProgressBar1.Maximum Then
                            mithajt(5) = mithajt(5) & "PVAL"
                        Else
                            mithajt(5) = mithajt(5) & "PVA0"
                        End If
                    End While
                Next
            End If
            ' Set at the same point as in SyncAllFiles, between the file tasks and the program
            ' tasks.
            mithajt(6) = "UPD"
            Dim lk As Collection
            Dim ml As Collection
            lk = New Collection
            ml = New Collection
            If AnyPathItemChecked() = True Then
                i = 1
                While PathItems(i) <> ""
                    If pich(i) = True Then
                        ml.Add(i)
                        lk.Add(szinkprogram(i))
                    End If
                    i = i + 1
                End While
                For i = 1 To lk.Count
                    mithajt(4) = mithajt(4) & "PVA0"
                    mithajt(5) = mithajt(5) & "PVA0"
                    mithajt(1) = "L2|Feladat: " & PathItems(ml(i))
                    masol = lk(i)
                    CopyCount = 0
                    While Len(masol) <> 0
                        CopyCount = CopyCount + 1
                        While Not masol.Substring(0, 1) = "¤"
                            masol = masol.Substring(1)
                        End While
                        masol = masol.Substring(1)
                    End While
                    mithajt(2) = "PM|" & CopyCount
                    mithajt(6) = "UPD"
                    masol = lk(i)
                    While Len(masol) <> 0
                        masol1 = ""
                        While Not masol.Substring(0, 1) = "¤"
                            masol1 = masol1 + masol.Substring(0, 1)
                            masol = masol.Substring(1)
                        End While
                        masol = masol.Substring(1)
                        masol2 = masol1
                        talalte = False
                        While Len(masol2) <> 0
                            If masol2.Substring(0, 1) = "." Then
                                talalte = True
                            End If
                            masol2 = masol2.Substring(1)
                        End While
                        If talalte = True And Not My.Computer.FileSystem.DirectoryExists(masol1) Then
                            ' Program-task items use the same routines as the file-task items of
                            ' this method.
                            masolasKerdesNelkul(masol1, filename)
                        Else
                            mappamasolKerdesNelkul(masol1, filename)
                        End If
                        If ProgressBar1.Value < ProgressBar1.Maximum Then
                            mithajt(5) = mithajt(5) & "PVAL"
                        Else
                            mithajt(5) = mithajt(5) & "PVA0"
                        End If
                    End While
                Next
            End If
        End If
        WriteOutputFile()
    End Sub


    ''' <summary>
    ''' Same steps as SyncAllFiles, but items go to masolasRegebbinel and mappamasolRegebbinel.
    ''' </summary>
    Private Sub SyncAllFilesOlder()
        ' All four sync methods share the same fields (vege, masol, masol1, CopyCount, mithajt,
        ' ItemOffset), so two of them must not run at the same time.
        kiment = ""
        If filename <> "" Then
            If Not CheckBox2.Checked Then
                mindene = True
            Else
                mindene = False
                ElementIndex = 1
                ItemOffset = 0
                Dim pos As Double
                pos = 0
                While ElementIndex <> CountElements()
                    If elemekch(ElementIndex) = True Then
                        If InStr(elemek(ElementIndex), ";") Then
                            CurrentLine = elemek(ElementIndex)
                            While CurrentLine <> ""
                                vege(pos + ItemOffset) = ReadToken()
                                ItemOffset = ItemOffset + 1
                            End While
                            ItemOffset = ItemOffset - 1
                            pos = pos + 1
                        Else
                            vege(pos + ItemOffset) = elemek(ElementIndex).Substring(2)
                            pos = pos + 1
                        End If
                    End If
                    ElementIndex = ElementIndex + 1
                End While
                ' As in the other sync methods, ExtensionCount is set only when vege is rebuilt.
                ' With CheckBox2 unchecked, it keeps its earlier value until a duplicate is
                ' removed.
                ExtensionCount = pos + ItemOffset
            End If
            Dim i, j As Double
            i = 0
            While vege(i) <> ""
                Dim duplicate As Boolean
                duplicate = False
                For j = 0 To i - 1
                    If vege(i) = vege(j) Then
                        duplicate = True
                        Exit For
                    End If
                Next
                If duplicate = True Then
                    ExtensionCount = ExtensionCount - 1
                    j = i
                    While vege(j) <> ""
                        vege(j) = vege(j + 1)
                        j = j + 1
                    End While
                    vege(j) = ""
                    i = i - 1
                End If
                i = i + 1
            End While
            Dim fileTasks As Collection
            Dim fileTaskIds As Collection
            fileTasks = New Collection
            fileTaskIds = New Collection
            If AnyFileItemChecked() = True Then
                i = 1
                While FileItems(i) <> ""
                    If fich(i) = True Then
                        fileTasks.Add(szink(i))
                        fileTaskIds.Add(i)
                    End If
                    i = i + 1
                End While
                For i = 1 To fileTasks.Count
                    mithajt(4) = mithajt(4) & "PVA0"
                    mithajt(5) = mithajt(5) & "PVA0"
                    mithajt(1) = "L2|Feladat: " & FileItems(fileTaskIds(i))
                    masol = fileTasks(i)
                    CopyCount = 0
                    While Len(masol) <> 0
                        CopyCount = CopyCount + 1
                        While Not masol.Substring(0, 1) = "¤"
                            masol = masol.Substring(1)
                        End While
                        masol = masol.Substring(1)
                    End While
                    mithajt(2) = "PM|" & CopyCount
                    masol = fileTasks(i)
                    While Len(masol) <> 0
                        masol1 = ""
                        While Not masol.Substring(0, 1) = "¤"
                            masol1 = masol1 + masol.Substring(0, 1)
                            masol = masol.Substring(1)
                        End While
                        masol = masol.Substring(1)
                        masol2 = masol1
                        talalte = False
                        While Len(masol2) <> 0
                            If masol2.Substring(0, 1) = "." Then
                                talalte = True
                            End If
                            masol2 = masol2.Substring(1)
                        End While
                        If talalte = True And Not My.Computer.FileSystem.DirectoryExists(masol1) Then
                            ' masolasRegebbinel takes the place of masolas and receives the item
                            ' path and the shared filename.
                            masolasRegebbinel(masol1, filename)
                        Else
                            ' mappamasolRegebbinel handles existing folders and items without a
                            ' '.'.
                            mappamasolRegebbinel(masol1, filename)
                        End If
                        If ProgressBar1.Value < ProgressBar1.Maximum Then
                            mithajt(5) = mithajt(5) & "PVAL"
                        Else
                            mithajt(5) = mithajt(5) & "PVA0"
                        End If
                    End While
                Next
            End If
            mithajt(6) = "UPD"
            Dim lk As Collection
            Dim ml As Collection
            lk = New Collection
            ml = New Collection
            If AnyPathItemChecked() = True Then
                i = 1
                While PathItems(i) <> ""
                    If pich(i) = True Then
                        ml.Add(i)
                        lk.Add(szinkprogram(i))
                    End If
                    i = i + 1
                End While
                For i = 1 To lk.Count
                    mithajt(4) = mithajt(4) & "PVA0"
                    mithajt(5) = mithajt(5) & "PVA0"
                    mithajt(1) = "L2|Feladat: " & PathItems(ml(i))
                    masol = lk(i)
                    CopyCount = 0
                    While Len(masol) <> 0
                        CopyCount = CopyCount + 1
                        While Not masol.Substring(0, 1) = "¤"
                            masol = masol.Substring(1)
                        End While
                        masol = masol.Substring(1)
                    End While
                    mithajt(2) = "PM|" & CopyCount
                    mithajt(6) = "UPD"
                    masol = lk(i)
                    While Len(masol) <> 0
                        masol1 = ""
                        While Not masol.Substring(0, 1) = "¤"
                            masol1 = masol1 + masol.Substring(0, 1)
                            masol = masol.Substring(1)
                        End While
                        masol = masol.Substring(1)
                        masol2 = masol1
                        talalte = False
                        While Len(masol2) <> 0
                            If masol2.Substring(0, 1) = "." Then
                                talalte = True
                            End If
                            masol2 = masol2.Substring(1)
                        End While
                        If talalte = True And Not My.Computer.FileSystem.DirectoryExists(masol1) Then
                            ' Program-task items go to the same pair of routines as this method's
                            ' file-task items.
                            masolasRegebbinel(masol1, filename)
                        Else
                            mappamasolRegebbinel(masol1, filename)
                        End If
                        If ProgressBar1.Value < ProgressBar1.Maximum Then
                            mithajt(5) = mithajt(5) & "PVAL"
                        Else
                            mithajt(5) = mithajt(5) & "PVA0"
                        End If
                    End While
                Next
            End If
        End If
        WriteOutputFile()
    End Sub


    ''' <summary>
    ''' Same steps as SyncAllFiles, but items go to masolasMindkettonel and mappamasolMindkettonel.
    ''' </summary>
    Private Sub SyncAllFilesCombined()
        ' This follows the same steps in the same order as the other three sync methods. Only the
        ' copy routines named below change.
        kiment = ""
        If filename <> "" Then
            If Not CheckBox2.Checked Then
                mindene = True
            Else
                mindene = False
                ElementIndex = 1
                ItemOffset = 0
                Dim pos As Double
                pos = 0
                While ElementIndex <> CountElements()
                    If elemekch(ElementIndex) = True Then
                        If InStr(elemek(ElementIndex), ";") Then
                            CurrentLine = elemek(ElementIndex)
                            While CurrentLine <> ""
                                vege(pos + ItemOffset) = ReadToken()
                                ItemOffset = ItemOffset + 1
                            End While
                            ItemOffset = ItemOffset - 1
                            pos = pos + 1
                        Else
                            vege(pos + ItemOffset) = elemek(ElementIndex).Substring(2)
                            pos = pos + 1
                        End If
                    End If
                    ElementIndex = ElementIndex + 1
                End While
                ExtensionCount = pos + ItemOffset
            End If
            Dim i, j As Double
            i = 0
            While vege(i) <> ""
                Dim duplicate As Boolean
                duplicate = False
                For j = 0 To i - 1
                    If vege(i) = vege(j) Then
                        duplicate = True
                        Exit For
                    End If
                Next
                If duplicate = True Then
                    ExtensionCount = ExtensionCount - 1
                    j = i
                    While vege(j) <> ""
                        vege(j) = vege(j + 1)
                        j = j + 1
                    End While
                    vege(j) = ""
                    i = i - 1
                End If
                i = i + 1
            End While
            Dim fileTasks As Collection
            Dim fileTaskIds As Collection
            fileTasks = New Collection
            fileTaskIds = New Collection
            If AnyFileItemChecked() = True Then
                i = 1
                While FileItems(i) <> ""
                    If fich(i) = True Then
                        fileTasks.Add(szink(i))
                        fileTaskIds.Add(i)
                    End If
                    i = i + 1
                End While
                For i = 1 To fileTasks.Count
                    mithajt(4) = mithajt(4) & "PVA0"
                    mithajt(5) = mithajt(5) & "PVA0"
                    mithajt(1) = "L2|Feladat: " & FileItems(fileTaskIds(i))
                    masol = fileTasks(i)
                    CopyCount = 0
                    While Len(masol) <> 0
                        CopyCount = CopyCount + 1
                        While Not masol.Substring(0, 1) = "¤"
                            masol = masol.Substring(1)
                        End While
                        masol = masol.Substring(1)
                    End While
                    mithajt(2) = "PM|" & CopyCount
                    masol = fileTasks(i)
                    While Len(masol) <> 0
                        masol1 = ""
                        While Not masol.Substring(0, 1) = "¤"
                            masol1 = masol1 + masol.Substring(0, 1)
                            masol = masol.Substring(1)
                        End While
                        masol = masol.Substring(1)
                        masol2 = masol1
                        talalte = False
                        While Len(masol2) <> 0
                            If masol2.Substring(0, 1) = "." Then
                                talalte = True
                            End If
                            masol2 = masol2.Substring(1)
                        End While
                        If talalte = True And Not My.Computer.FileSystem.DirectoryExists(masol1) Then
                            ' masolasMindkettonel takes the place of masolas, with the same
                            ' arguments.
                            masolasMindkettonel(masol1, filename)
                        Else
                            ' mappamasolMindkettonel takes the place of mappamasol for folders and
                            ' items without a '.'.
                            mappamasolMindkettonel(masol1, filename)
                        End If
                        If ProgressBar1.Value < ProgressBar1.Maximum Then
                            mithajt(5) = mithajt(5) & "PVAL"
                        Else
                            mithajt(5) = mithajt(5) & "PVA0"
                        End If
                    End While
                Next
            End If
            mithajt(6) = "UPD"
            Dim lk As Collection
            Dim ml As Collection
            lk = New Collection
            ml = New Collection
            If AnyPathItemChecked() = True Then
                i = 1
                While PathItems(i) <> ""
                    If pich(i) = True Then
                        ml.Add(i)
                        lk.Add(szinkprogram(i))
                    End If
                    i = i + 1
                End While
                For i = 1 To lk.Count
                    mithajt(4) = mithajt(4) & "PVA0"
                    mithajt(5) = mithajt(5) & "PVA0"
                    mithajt(1) = "L2|Feladat: " & PathItems(ml(i))
                    masol = lk(i)
                    CopyCount = 0
                    While Len(masol) <> 0
                        CopyCount = CopyCount + 1
                        While Not masol.Substring(0, 1) = "¤"
                            masol = masol.Substring(1)
                        End While
                        masol = masol.Substring(1)
                    End While
                    mithajt(2) = "PM|" & CopyCount
                    mithajt(6) = "UPD"
                    masol = lk(i)
                    While Len(masol) <> 0
                        masol1 = ""
                        While Not masol.Substring(0, 1) = "¤"
                            masol1 = masol1 + masol.Substring(0, 1)
                            masol = masol.Substring(1)
                        End While
                        masol = masol.Substring(1)
                        masol2 = masol1
                        talalte = False
                        While Len(masol2) <> 0
                            If masol2.Substring(0, 1) = "." Then
                                talalte = True
                            End If
                            masol2 = masol2.Substring(1)
                        End While
                        If talalte = True And Not My.Computer.FileSystem.DirectoryExists(masol1) Then
                            ' Program-task items use the same two routines as the file-task items
                            ' above.
                            masolasMindkettonel(masol1, filename)
                        Else
                            mappamasolMindkettonel(masol1, filename)
                        End If
                        If ProgressBar1.Value < ProgressBar1.Maximum Then
                            mithajt(5) = mithajt(5) & "PVAL"
                        Else
                            mithajt(5) = mithajt(5) & "PVA0"
                        End If
                    End While
                Next
            End If
        End If
        ' As in the other sync methods, the output file is written after all tasks, so its text
        ' reflects the whole run.
        WriteOutputFile()
    End Sub


    ''' <summary>
    ''' Reassigns the shared filename field, so any later sync sees this fixed path as its target.
    ''' OpenMode.Output replaces any earlier content.
    ''' </summary>
    Private Sub WriteOutputFile()
        ' The path uses forward slashes, which Windows file APIs accept. Its folder must already
        ' exist, since FileOpen creates the file but not the folder.
        filename = "C:/Program Files/zenmevex/files.txt"
        ' FreeFile is called just before opening, so the number is not taken in between.
        filenum = FreeFile()
        ' Output mode creates the file if it is missing and empties it otherwise, so only the
        ' latest run's text remains.
        FileOpen(filenum, filename, OpenMode.Output)
        ' kiment was cleared at the start of the sync, so only this run's text is written,
        ' followed by a line break.
        PrintLine(filenum, kiment)
        ' Closing releases the file number so a later FreeFile can hand it out again, and it
        ' flushes the written line.
        FileClose(filenum)
    End Sub

    ''' <summary>
    ''' Takes the text before the next ';' from CurrentLine, removes it together with the ';', and
    ''' returns it without its first two characters. Every token, the last included, must end with
    ''' ';' and be at least two characters long, or Substring fails. For example, "xxab;yyc;" yields
    ''' "ab", leaving "yyc;".
    ''' </summary>
    Private Function ReadToken()
        ' ParsedToken is a shared field, reset here so each call returns only the current token.
        ParsedToken = ""
        ' Characters are moved one at a time from CurrentLine to ParsedToken until the ';' is
        ' reached. A string with no further ';' runs out and Substring(0, 1) throws.
        While CurrentLine.Substring(0, 1) <> ";"
            ParsedToken = ParsedToken & CurrentLine.Substring(0, 1)
            CurrentLine = CurrentLine.Substring(1)
        End While
        CurrentLine = CurrentLine.Substring(1)
        ' The first two characters are dropped from every token. A token shorter than two
        ' characters makes Substring throw.
        ParsedToken = ParsedToken.Substring(2)
        ' The function has no As clause, so its result is typed Object. The caller stores it
        ' straight into vege.
        Return ParsedToken
    End Function

    ''' <summary>
    ''' Returns the first index from 1 whose elemek entry is empty. elemek needs an empty entry
    ''' after its last one, or the index runs past the array.
    ''' </summary>
    Public Function CountElements()
        ' count is a Double and, like ReadToken, the function returns Object. The callers compare
        ' it with ElementIndex.
        Dim count As Double
        ' Counting starts at 1, matching the sync loops that read elemek from index 1. Index 0 is
        ' never examined.
        count = 1
        While elemek(count) <> ""
            count = count + 1
        End While
        ' For example, with elemek(1) = "a", elemek(2) = "b" and elemek(3) = "", the function
        ' returns 3, so the sync loop visits indexes 1 and 2.
        Return count
    End Function

End Class
